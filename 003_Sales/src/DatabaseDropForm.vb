Imports System.IO

''' <summary>
''' データベース削除: deletes a data file of the Database folder after confirmation. The file
''' connected now is not listed.
''' </summary>
Public Class DatabaseDropForm

    Private Sub DatabaseDropForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CurrentLabel.Text = "接続中の" & MainForm.Instance.DataFileLabel & "は削除できません。"
        ' Files come from the Database folder under the program folder. The connected file is
        ' skipped by comparing file names only.
        For Each dataFile As String In Directory.GetFiles(Path.Combine(Application.StartupPath, "Database"), "Data????.mdb")
            If Path.GetFileName(dataFile) <> MainForm.Instance.DataFileLabel Then
                FileList.Items.Add(Path.GetFileName(dataFile))
            End If
        Next
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If FileList.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim fileName As String = FileList.SelectedItem.ToString

        ' DefaultButton2 makes No the default answer.
        If MsgBox("データファイル「" & fileName & "」を削除します。" & vbCrLf & "削除したデータは元に戻せません。よろしいですか？", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
            ' The path is rebuilt from the list text in the same folder Load searched. The item
            ' leaves the list only after File.Delete returns.
            File.Delete(Path.Combine(Application.StartupPath, "Database", fileName))
            FileList.Items.Remove(fileName)
        End If
    End Sub

End Class
