Imports Utilities

''' <summary>
''' データベースユーティリティ: compacts the data file in use. The compaction is sent as VACUUM
''' through the data stand-in, which passes it to SQLite unchanged.
''' </summary>
Public Class DatabaseUtilityForm

    Private Sub DatabaseUtilityForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CurrentLabel.Text = "接続中のデータファイル：" & MainForm.Instance.DataFileLabel
    End Sub

    Private Sub CompactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompactButton.Click
        Dim compacted As Boolean

        Me.Cursor = Cursors.WaitCursor
        compacted = DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, "VACUUM")
        Me.Cursor = Cursors.Default
        If compacted Then
            MsgBox("データファイルの最適化が完了しました。", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("データファイルの最適化に失敗しました。", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

End Class
