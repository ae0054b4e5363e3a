Imports System.IO

''' <summary>
''' データベースユーティリティ: compacts the data file in use the Jet way: JRO's JetEngine writes a
''' compacted copy, which then replaces the data file.
''' </summary>
Public Class DatabaseUtilityForm

    Private Sub DatabaseUtilityForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CurrentLabel.Text = "接続中のデータファイル：" & MainForm.Instance.DataFileLabel
    End Sub

    Private Sub CompactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompactButton.Click
        Dim folder As String = MainForm.Instance.DatabaseFolder.Replace("\"c, Path.DirectorySeparatorChar)
        Dim compactedFile As String = Path.Combine(folder, "Compact.mdb")
        Dim compacted As Boolean = True

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Jet compacts into a new file (a copy left by a failed run goes first), which then takes the data file's place.
            File.Delete(compactedFile)
            Dim engine As New JRO.JetEngine
            engine.CompactDatabase(MainForm.Instance.DbConnection, MainForm.Instance.DbConnection.Replace(MainForm.Instance.DataFileLabel, Path.GetFileName(compactedFile)))
            File.Copy(compactedFile, Path.Combine(folder, MainForm.Instance.DataFileLabel), True)
            File.Delete(compactedFile)
        Catch ex As Exception
            compacted = False
        End Try
        Me.Cursor = Cursors.Default
        If compacted Then
            MsgBox("データファイルの最適化が完了しました。", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("データファイルの最適化に失敗しました。", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

End Class
