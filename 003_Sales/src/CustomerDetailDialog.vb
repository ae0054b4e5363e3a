Imports Utilities

''' <summary>
''' New or edited customer: one TM_得意先 row.
''' </summary>
Public Class CustomerDetailDialog

    ''' <summary>
    ''' 1 new customer, 2 edit the customer SEQ.
    ''' </summary>
    Public MyValue As Integer

    ''' <summary>
    ''' Customer code (TM_得意先.SEQ) to edit.
    ''' </summary>
    Public SEQ As Long

    ' TM_得意先 columns, in the order of Fields.
    Private ReadOnly Columns() As String = {"得意先名", "得意先名カナ", "敬称", "代表者名", "郵便番号", "住所1", "住所2", "TEL", "FAX", "担当者1"}

    ''' <summary>
    ''' Index i pairs with Columns(i). HonorificComboBox's Text is saved like the text boxes.
    ''' </summary>
    Private Function Fields() As Control()
        Return New Control() {NameTextBox, KanaTextBox, HonorificComboBox, RepresentativeTextBox, PostalCodeTextBox, _
                              Address1TextBox, Address2TextBox, TelTextBox, FaxTextBox, StaffTextBox}
    End Function

    Private Function NextSeq() As Long
        ' MAX of an empty table is Null; GetLongScalar gives 0 for it.
        Return DataHelpers.GetLongScalar(MainForm.Instance.DbConnection, "SELECT MAX(SEQ) FROM TM_得意先") + 1
    End Function

    Private Sub CustomerDetailDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim table As New DataTable
        If MyValue = 2 Then
            DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT * FROM TM_得意先 WHERE SEQ = ?", New Object() {SEQ})
        End If
        ' A customer that is no longer found, or a MyValue other than 2, falls back to new mode.
        ' For example, editing a deleted SEQ 50 becomes a new customer with MAX(SEQ)+1.
        If table.Rows.Count = 0 Then
            MyValue = 1
            SEQ = NextSeq()
        Else
            For i As Integer = 0 To Columns.Length - 1
                Fields(i).Text = table.Rows(0)(Columns(i)).ToString
            Next
        End If
        ' SEQ 42 shows as "000042".
        CodeTextBox.Text = Format(SEQ, "000000")
        Me.Text = IIf(MyValue = 1, "得意先 - 新規", "得意先 - 編集")
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Dim values As New ArrayList
        Dim sql As String

        ' Trim makes a name of spaces only count as empty.
        If NameTextBox.Text.Trim = "" Then
            MessageBox.Show("得意先名を入力してください。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NameTextBox.Focus()
            Exit Sub
        End If

        ' A new customer takes the next code at saving time.
        If MyValue = 1 Then SEQ = NextSeq()
        ' The order of values is the 10 fields, then the date, the PC name and SEQ. The INSERT
        ' column list and the UPDATE markers both rely on it, with SEQ last for WHERE SEQ = ?.
        For Each field As Control In Fields()
            values.Add(field.Text)
        Next
        values.Add(Now)
        values.Add(My.Computer.Name)
        values.Add(SEQ)

        If MyValue = 1 Then
            ' 10 fields plus 3 give 13 markers, one for each name in the column list.
            sql = "INSERT INTO TM_得意先 (" & String.Join(", ", Columns) & ", 追加日, 追加PC名, SEQ) " & _
                  "VALUES (" & String.Join(", ", Enumerable.Repeat("?", values.Count)) & ")"
        Else
            sql = "UPDATE TM_得意先 SET " & String.Join(" = ?, ", Columns) & " = ?, 更新日 = ?, 更新PC名 = ? WHERE SEQ = ?"
        End If

        If DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, sql, values.ToArray()) = False Then
            MessageBox.Show("得意先データの保存に失敗しました。", "保存時エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The customer list is reloaded only while its MDI window is open and not disposed.
        If CustomerDetailsForm.Current IsNot Nothing AndAlso Not CustomerDetailsForm.Current.IsDisposed Then
            CustomerDetailsForm.Current.LoadCustomers()
        End If
        MainMenuForm.RefreshMenuSummary()
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
