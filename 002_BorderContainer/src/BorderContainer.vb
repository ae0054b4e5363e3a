Imports System.Drawing.Design

''' <summary>
''' Holds a control together with a name and a visibility flag. The three values are independent:
''' setting CtrlName or Visible does not change Ctrl, and setting Ctrl does not change them.
''' </summary>
Public Class ControlStructure
    Public Property Ctrl() As Control
        Get
            Return _Ctrl
        End Get
        Set(ByVal Value As Control)
            _Ctrl = Value
        End Set
    End Property
    Private _Ctrl As Control
    Public Property CtrlName() As String
        Get
            Return _CtrlName
        End Get
        Set(ByVal Value As String)
            _CtrlName = Value
        End Set
    End Property
    Private _CtrlName As String
    Public Property Visible() As Boolean
        Get
            Return _Visible
        End Get
        Set(ByVal Value As Boolean)
            _Visible = Value
        End Set
    End Property
    Private _Visible As Boolean
End Class


''' <summary>
''' Typed list of ControlStructure entries. Add returns the index the item was stored at. Writes go
''' straight to InnerList, so the CollectionBase OnInsert and OnSet hooks never run.
''' </summary>
Public Class ContainerControls : Inherits CollectionBase
    Public Function Add(ByVal item As ControlStructure) As Integer
        Return InnerList.Add(item)
    End Function

    Default Public Property Item(ByVal index As Integer) As ControlStructure
        Get
            Return DirectCast(InnerList(index), ControlStructure)
        End Get

        Set(ByVal Value As ControlStructure)
            InnerList(index) = Value
        End Set
    End Property
End Class

    ''' <summary>
    ''' Each component is kept within 0 to 1 on set. For example, setting C to 1.5 stores 1, and
    ''' setting it to -0.2 stores 0. NaN fails both comparisons, so it is stored unchanged.
    ''' </summary>
    Public Class CMYK
    Private _C, _M, _Y, _K As Double

    Public Sub New()
        _C = 0.0
        _M = 0.0
        _Y = 0.0
        _K = 0.0
    End Sub


    Public Property C() As Double
        Get
            Return _C
        End Get

        Set(ByVal Value As Double)
            Me._C = Value
            If Me._C < 0 Then
                Me._C = 0
            ElseIf Me._C > 1 Then
                Me._C = 1
            End If
        End Set
    End Property

    Public Property M() As Double
        Get
            Return _M
        End Get

        Set(ByVal Value As Double)
            _M = Value
            If _M < 0 Then
                _M = 0
            ElseIf _M > 1 Then
                _M = 1
            End If
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return _Y
        End Get

        Set(ByVal Value As Double)
            _Y = Value
            If _Y < 0 Then
                _Y = 0
            ElseIf _Y > 1 Then
                _Y = 1
            End If
        End Set
    End Property

    Public Property K() As Double
        Get
            Return _K
        End Get

        Set(ByVal Value As Double)
            _K = Value
            If _K < 0 Then
                _K = 0
            ElseIf _K > 1 Then
                _K = 1
            End If
        End Set
    End Property


End Class
