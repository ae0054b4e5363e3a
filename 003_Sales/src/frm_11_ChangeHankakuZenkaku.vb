''' <summary>
''' 全角半角変換: converts the text typed in it between half-width and full-width characters
''' (StrConv with the Japanese locale, so kana are converted as well).
''' </summary>
Public Class frm_11_ChangeHankakuZenkaku

    Private Const JapaneseLocale As Integer = 1041

    Private Sub ToZenkakuButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToZenkakuButton.Click
        SourceTextBox.Text = StrConv(SourceTextBox.Text, VbStrConv.Wide, JapaneseLocale)
    End Sub

    Private Sub ToHankakuButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToHankakuButton.Click
        SourceTextBox.Text = StrConv(SourceTextBox.Text, VbStrConv.Narrow, JapaneseLocale)
    End Sub
End Class
