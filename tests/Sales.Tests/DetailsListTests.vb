''' <summary>Jobs L1-L3: the detail-line control hosted on a form, as the slip editor hosts it.</summary>
Public Class DetailsListTests
    Private Shared Function Hosted(listType As Integer) As Details_List.Details_List
        Dim host As New Form()
        Dim list As New Details_List.Details_List()
        list.ListType = listType
        host.Controls.Add(list)
        Return list
    End Function

    <Fact>
    Public Sub LineEntry_ListTypesHaveTheirRowCountsAndCellsReadBack()
        Dim list = Hosted(0)
        Assert.Equal(50, list.MaxRows)
        list(3, 2) = "りんご"
        list(4, 2) = "3"
        Assert.Equal("りんご", list.DetailArray(2)(3))
        Assert.Equal(25, Hosted(1).MaxRows)
    End Sub
End Class
