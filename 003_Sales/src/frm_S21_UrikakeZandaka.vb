''' <summary>
''' 売掛残高一覧: per customer, the unpaid invoices (入金フラグ not 1) and their total, the balance
''' still to be received. A dialog (MainForm's MenuBalanceList_Click).
''' </summary>
Public Class frm_S21_UrikakeZandaka

    Private Sub frm_S21_UrikakeZandaka_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SelectInvoices with Date.MinValue and Date.MaxValue and an empty code covers every date
        ' and customer. The empty code fails Long.TryParse, so no customer filter is added. A null
        ' 入金フラグ counts as 0 and so as unpaid.
        Dim rows As List(Of DataRow) = SelectInvoices(Date.MinValue, Date.MaxValue, "").FindAll(Function(row) ColumnAmount(row("入金フラグ")) <> 1)
        Dim item As ListViewItem

        lsv_Detail.Columns.Add("得意先コード", 110, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("得意先名", 300, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("未入金件数", 100, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("売掛残高", 140, HorizontalAlignment.Right)

        ' A null customer code counts as 0 and is shown as 000000. Groups are listed in ascending
        ' code order.
        For Each customer In rows.GroupBy(Function(row) ColumnAmount(row("得意先コード"))).OrderBy(Function(group) group.Key)
            item = New ListViewItem(Format(customer.Key, "000000"))
            ' The name comes from the group's last row, which is its newest invoice because
            ' SelectInvoices sorts by date.
            item.SubItems.Add(ColumnText(customer.Last()("得意先名")))
            item.SubItems.Add(Format(customer.Count(), "#,##0"))
            item.SubItems.Add(Format(customer.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0"))
            lsv_Detail.Items.Add(item)
        Next

        lbl_Footer.Text = "  得意先数：" & Format(lsv_Detail.Items.Count, "#,##0") & "　未入金件数：" & Format(rows.Count, "#,##0") & _
            "　売掛残高合計：" & Format(rows.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0")
    End Sub

End Class
