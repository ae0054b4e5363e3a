''' <summary>
''' バージョン情報: the program's name and version, from the assembly.
''' </summary>
Public Class SystemInfoForm

    Private Sub SystemInfoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InfoLabel.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString() & vbCrLf & My.Application.Info.Copyright
    End Sub
End Class
