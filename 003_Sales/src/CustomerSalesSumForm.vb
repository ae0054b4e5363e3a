''' <summary>
''' 得意先別売上集計表: the invoices of a date range (of one customer when a code is given) totalled
''' per customer code. Printed with Report_SUM_01.
''' </summary>
Public Class CustomerSalesSumForm
    Inherits SummaryListForm

    Public Sub New()
        Me.Name = "frm_S01_TokuisakiUriSum_1"
        Me.Text = "得意先別売上集計表"
    End Sub

    ''' <summary>The open window, set on Load; MainForm reaches it as Current and as Instance.</summary>
    Public Shared Property Current As CustomerSalesSumForm

    Public Shared ReadOnly Property Instance As CustomerSalesSumForm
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
    Public Sub GridView()
        lsv_Detail.Columns.Clear()
        lsv_Detail.Columns.Add("得意先コード", 120, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("得意先名", 320, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("伝票数", 80, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("税抜金額", 140, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("消費税", 120, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("合計金額", 140, HorizontalAlignment.Right)
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成: one row a customer code, in code order, named as on its latest invoice.
    ''' </summary>
    Protected Overrides Sub LoadList()
        Dim rows As List(Of DataRow) = SelectInvoices(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text)
        Dim item As ListViewItem

        lsv_Detail.BeginUpdate()
        lsv_Detail.Items.Clear()
        For Each customer In rows.GroupBy(Function(row) ColumnAmount(row("得意先コード"))).OrderBy(Function(group) group.Key)
            item = New ListViewItem(Format(customer.Key, "000000"))
            item.SubItems.Add(ColumnText(customer.Last()("得意先名")))
            item.SubItems.Add(Format(customer.Count(), "#,##0"))
            item.SubItems.Add(Format(customer.Sum(Function(row) ColumnAmount(row("小計"))), "#,##0"))
            item.SubItems.Add(Format(customer.Sum(Function(row) ColumnAmount(row("消費税"))), "#,##0"))
            item.SubItems.Add(Format(customer.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0"))
            lsv_Detail.Items.Add(item)
        Next
        lsv_Detail.EndUpdate()

        _totals = New String() {"合計", "", _
            Format(rows.Count, "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("小計"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("消費税"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0")}
        lbl_Footer.Text = "  得意先数：" & Format(lsv_Detail.Items.Count, "#,##0") & "　伝票数：" & _totals(2) & _
            "　税抜金額：" & _totals(3) & "　消費税：" & _totals(4) & "　合計金額：" & _totals(5)
        ShowToolbar()
    End Sub

    ''' <summary>
    ''' 一覧の印刷 (Report_SUM_01).
    ''' </summary>
    Public Overloads Sub PrintReport()
        PrintReport("Report_SUM_01.rpr")
    End Sub

End Class
