' Stand-in for the outside component Ai.Control.ToolTip. The Sales menu window only creates one
' and sets nothing on it, so it is an empty component.
Namespace Ai.Control

    Public Class ToolTip
        Inherits System.ComponentModel.Component
    End Class

End Namespace
