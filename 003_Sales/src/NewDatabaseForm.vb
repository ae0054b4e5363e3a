''' <summary>
''' 新規データベース作成: makes the next free DataNNNN.mdb from the template through
''' MainForm.CreateNewDataFile, which also writes it to Config.ini and reconnects.
''' </summary>
Public Class NewDatabaseForm

    Private Sub CreateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateButton.Click
        MainForm.Instance.CreateNewDataFile(sender, e)
        'メニュー画面の集計を新しいデータファイルで更新
        MainMenuForm.RefreshMenuSummary()
        MsgBox("データファイル「" & MainForm.Instance.DefaultDbName & "」を作成し、接続しました。", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

End Class
