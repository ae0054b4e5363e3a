''' <summary>
''' Integer enumeration: None is zero and the other four members carry one to four.
''' </summary>
Friend Enum Kind As Integer
    None = 0
    Fourth = 4
    First = 1
    Second = 2
    Third = 3
End Enum
