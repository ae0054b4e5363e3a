''' <summary>
''' 日別売上明細表: the invoices of a date range (of one customer when a code is given), one row an
''' invoice, by day. MainForm opens the selected one (SubItems(1) is its number) as an invoice.
''' Printed with Report_SUM_03.
''' </summary>
Public Class DailySlipSalesSummaryForm
    Inherits SummaryListForm

    Public Sub New()
        Me.Name = "frm_S12_DayDenpyoUriSum_1"
        Me.Text = "日別売上明細表"
    End Sub

    ''' <summary>The open window, set on Load; MainForm reaches it as Current and as Instance.</summary>
    Public Shared Property Current As DailySlipSalesSummaryForm

    Public Shared ReadOnly Property Instance As DailySlipSalesSummaryForm
        Get
            Return Current
        End Get
    End Property

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Current = Me
    End Sub

    ''' <summary>
    ''' 一覧ヘッダーのセット.
    ''' </summary>
    Public Sub InitializeGrid_DayDetail()
        lsv_Detail.Columns.Clear()
        lsv_Detail.Columns.Add("日付", 120, HorizontalAlignment.Center)
        lsv_Detail.Columns.Add("伝票番号", 100, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("得意先名", 200, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("件名", 180, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("税抜金額", 140, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("消費税", 120, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("合計金額", 140, HorizontalAlignment.Right)
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成: one row an invoice, oldest first.
    ''' </summary>
    Protected Overrides Sub LoadList()
        Dim rows As List(Of DataRow) = SelectInvoices(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text)
        Dim item As ListViewItem

        lsv_Detail.BeginUpdate()
        lsv_Detail.Items.Clear()
        For Each row As DataRow In rows
            item = New ListViewItem(Format(row("日付"), "yyyy/MM/dd"))
            ' Format "0" leaves out separators, so MainForm reads the number back with CInt.
            item.SubItems.Add(Format(row("伝票番号"), "0"))
            item.SubItems.Add(ColumnText(row("得意先名")))
            item.SubItems.Add(ColumnText(row("件名")))
            item.SubItems.Add(Format(ColumnAmount(row("小計")), "#,##0"))
            item.SubItems.Add(Format(ColumnAmount(row("消費税")), "#,##0"))
            item.SubItems.Add(Format(ColumnAmount(row("合計金額")), "#,##0"))
            lsv_Detail.Items.Add(item)
        Next
        lsv_Detail.EndUpdate()

        _totals = New String() {"合計", Format(rows.Count, "#,##0") & "件", "", "", _
            Format(rows.Sum(Function(row) ColumnAmount(row("小計"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("消費税"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0")}
        lbl_Footer.Text = "  伝票数：" & Format(rows.Count, "#,##0") & _
            "　税抜金額：" & _totals(4) & "　消費税：" & _totals(5) & "　合計金額：" & _totals(6)
        ShowToolbar()
    End Sub

    ''' <summary>
    ''' 一覧の印刷 (Report_SUM_03).
    ''' </summary>
    Public Overloads Sub PrintReport()
        PrintReport("Report_SUM_03.rpr")
    End Sub

    ''' <summary>
    ''' 編集 too while an invoice is selected.
    ''' </summary>
    Protected Overrides Sub ShowToolbar()
        ShowToolbarState(True, lsv_Detail.SelectedItems.Count > 0, lsv_Detail.Items.Count > 0)
    End Sub

    Private Sub lsv_Detail_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Detail.SelectedIndexChanged
        ShowToolbar()
    End Sub

    ''' <summary>
    ''' Opens the invoice through the main window's 編集 (OpenSelectedSlip).
    ''' </summary>
    Private Sub lsv_Detail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Detail.DoubleClick
        MainForm.Instance.Tool_Edit.PerformClick()
    End Sub

End Class
