Imports System.IO
Imports Utilities

''' <summary>
''' 接続データベース変更: lists the data files in the Database folder and connects the chosen
''' one: Config.ini [DB_Connection] DataSource/DefaultDB, shop code and DB name as LoadSettings
''' sets them, then MainForm.InitializeConnection.
''' </summary>
Public Class DatabaseSelectForm

    Private Sub DatabaseSelectForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CurrentLabel.Text = "接続中のデータファイル：" & MainForm.Instance.DataFileLabel
        For Each dataFile As String In Directory.GetFiles(Path.Combine(Application.StartupPath, "Database"), "Data????.mdb")
            FileList.Items.Add(Path.GetFileName(dataFile))
        Next
        FileList.SelectedItem = MainForm.Instance.DataFileLabel
    End Sub

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        If FileList.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim fileName As String = FileList.SelectedItem.ToString

        DataHelpers.WritePrivateProfileString("DB_Connection", "DataSource", Path.Combine(Application.StartupPath, "Database", fileName), MainForm.Instance.ConfigPath)
        DataHelpers.WritePrivateProfileString("DB_Connection", "DefaultDB", fileName, MainForm.Instance.ConfigPath)
        ' "Data0002.mdb" gives the shop code "0002", as in LoadSettings.
        MainForm.Instance.ShopCode = Mid(fileName, fileName.Length - 7, 4)
        MainForm.Instance.DefaultDbName = fileName
        MainForm.Instance.InitializeConnection()

        'メニュー画面の集計を接続先のデータファイルで更新
        MainMenuForm.RefreshMenuSummary()
        MsgBox("データファイル「" & fileName & "」に接続しました。", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

End Class
