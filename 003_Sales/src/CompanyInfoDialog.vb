Imports Utilities

''' <summary>
''' Company information 自社情報: the TM_自社 row SEQ=1.
''' </summary>
Public Class CompanyInfoDialog

    ' TM_自社 columns, in the order of Fields; from FirstNumber on they are numbers.
    Private ReadOnly Columns() As String = {"自社名", "代表者名", "郵便番号", "住所1", "住所2", "TEL", "FAX", "振込先", _
                                            "見積表題", "納品表題", "請求表題", _
                                            "開始伝票番号_見積", "開始伝票番号_納品", "開始伝票番号_請求", "小数点以下桁数"}
    ''' <summary>
    ''' Index 11 is 開始伝票番号_見積 in Columns, so the last four columns, 11 to 14, go through the integer
    ''' check in OkButton_Click.
    ''' </summary>
    Private Const FirstNumber As Integer = 11

    ''' <summary>
    ''' A new array is built on each call. Index i must pair with Columns(i), so both arrays have to
    ''' keep the same length and order.
    ''' </summary>
    Private Function Fields() As Control()
        Return New Control() {CompanyNameTextBox, RepresentativeTextBox, PostalCodeTextBox, Address1TextBox, Address2TextBox, _
                              TelTextBox, FaxTextBox, BankTextBox, EstimateTitleTextBox, DeliveryTitleTextBox, InvoiceTitleTextBox, _
                              EstimateStartTextBox, DeliveryStartTextBox, InvoiceStartTextBox, DecimalsTextBox}
    End Function

    Private Sub CompanyInfoDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim table As New DataTable
        DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT * FROM TM_自社 WHERE SEQ = 1")
        ' With no SEQ 1 row, the boxes keep their designer text.
        If table.Rows.Count = 0 Then Exit Sub
        For i As Integer = 0 To Columns.Length - 1
            Fields(i).Text = table.Rows(0)(Columns(i)).ToString
        Next
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Dim values As New ArrayList
        Dim number As Integer

        ' Checking stops at the first bad number field and nothing is written. For example "-1",
        ' "1.5" or "abc" in DecimalsTextBox is rejected and that box gets focus.
        For i As Integer = 0 To Columns.Length - 1
            If i < FirstNumber Then
                values.Add(Fields(i).Text)
            ElseIf Integer.TryParse(Fields(i).Text, number) AndAlso number >= 0 Then
                values.Add(number)
            Else
                MessageBox.Show("数字で入力してください。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Fields(i).Focus()
                Exit Sub
            End If
        Next

        ' The join gives "自社名 = ?, 代表者名 = ?, … 小数点以下桁数 = ?": 15 markers, which values fills in
        ' Columns order.
        If DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, _
                "UPDATE TM_自社 SET " & String.Join(" = ?, ", Columns) & " = ? WHERE SEQ = 1", values.ToArray()) = False Then
            MessageBox.Show("自社情報の保存に失敗しました。", "保存時エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The menu summary is refreshed only after the update succeeds.
        MainMenuForm.RefreshMenuSummary()
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
