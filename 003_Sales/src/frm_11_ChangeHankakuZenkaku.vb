''' <summary>
''' 全角半角変換: converts the text typed in it between half-width and full-width characters
''' (StrConv with the Japanese locale, so kana are converted as well).
''' </summary>
Public Class frm_11_ChangeHankakuZenkaku
    Inherits System.Windows.Forms.Form

    Private Const JapaneseLocale As Integer = 1041
    Friend ReadOnly SourceTextBox As New TextBox
    Friend WithEvents ToZenkakuButton As New Button
    Friend WithEvents ToHankakuButton As New Button
    Private WithEvents CloseButton As New Button

    Public Sub New()
        Me.Name = "frm_11_ChangeHankakuZenkaku"
        Me.Text = "全角半角変換"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 160)
        SourceTextBox.Multiline = True
        SourceTextBox.SetBounds(12, 12, 396, 100)
        ToZenkakuButton.SetBounds(12, 124, 120, 24)
        ToZenkakuButton.Text = "半角→全角"
        ToHankakuButton.SetBounds(140, 124, 120, 24)
        ToHankakuButton.Text = "全角→半角"
        CloseButton.SetBounds(332, 124, 76, 24)
        CloseButton.Text = "閉じる"
        CloseButton.DialogResult = DialogResult.Cancel
        Me.CancelButton = CloseButton
        Me.Controls.AddRange(New Control() {SourceTextBox, ToZenkakuButton, ToHankakuButton, CloseButton})
    End Sub

    Private Sub ToZenkakuButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToZenkakuButton.Click
        SourceTextBox.Text = StrConv(SourceTextBox.Text, VbStrConv.Wide, JapaneseLocale)
    End Sub

    Private Sub ToHankakuButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToHankakuButton.Click
        SourceTextBox.Text = StrConv(SourceTextBox.Text, VbStrConv.Narrow, JapaneseLocale)
    End Sub
End Class
