''' <summary>
''' バージョン情報: the program's name and version, from the assembly.
''' </summary>
Public Class SystemInfoForm
    Inherits System.Windows.Forms.Form

    Private ReadOnly InfoLabel As New Label
    Private WithEvents OkButton As New Button

    Public Sub New()
        Me.Name = "frm_SystemInfo"
        Me.Text = "バージョン情報"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(320, 120)
        InfoLabel.SetBounds(12, 12, 296, 60)
        InfoLabel.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString() & vbCrLf & My.Application.Info.Copyright
        OkButton.SetBounds(232, 84, 76, 24)
        OkButton.Text = "OK"
        OkButton.DialogResult = DialogResult.OK
        Me.AcceptButton = OkButton
        Me.Controls.AddRange(New Control() {InfoLabel, OkButton})
    End Sub
End Class
