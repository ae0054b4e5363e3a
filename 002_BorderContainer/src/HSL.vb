''' <summary>
''' Holds three Double components, H, S and L, each starting at 0; every setter clamps its value
''' into the range 0 to 1, so assigning 1.5 stores 1 and assigning -0.2 stores 0, while the getters
''' return the stored value unchanged.
''' </summary>
Public Class HSL
    Private _H, _S, _L As Double

    Public Sub New()
        _H = 0F
        _S = 0F
        _L = 0F
    End Sub

    Public Property H() As Double
        Get
            Return _H
        End Get
        Set(ByVal value As Double)
            _H = value
            If _H < 0 Then _H = 0
            If _H > 1 Then _H = 1
        End Set
    End Property

    Public Property S() As Double
        Get
            Return _S
        End Get
        Set(ByVal value As Double)
            _S = value
            If _S < 0 Then _S = 0
            If _S > 1 Then _S = 1
        End Set
    End Property

    Public Property L() As Double
        Get
            Return _L
        End Get
        Set(ByVal value As Double)
            _L = value
            If _L < 0 Then _L = 0
            If _L > 1 Then _L = 1
        End Set
    End Property
End Class
