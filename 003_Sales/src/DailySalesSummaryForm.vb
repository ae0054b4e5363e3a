''' <summary>
''' 日別売上集計表: the invoices of a date range (of one customer when a code is given) totalled
''' per day. Printed with Report_SUM_02.
''' </summary>
Public Class DailySalesSummaryForm
    Inherits SummaryListForm

    Public Sub New()
        Me.Name = "frm_S11_DayUriSum_1"
        Me.Text = "日別売上集計表"
    End Sub

    ''' <summary>The open window, set on Load; MainForm reaches it as Current and as Instance.</summary>
    Public Shared Property Current As DailySalesSummaryForm

    Public Shared ReadOnly Property Instance As DailySalesSummaryForm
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
        lsv_Detail.Columns.Add("日付", 130, HorizontalAlignment.Center)
        lsv_Detail.Columns.Add("伝票数", 80, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("税抜金額", 140, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("消費税", 120, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("合計金額", 140, HorizontalAlignment.Right)
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成: one row a day with invoices, oldest first.
    ''' </summary>
    Protected Overrides Sub LoadList()
        Dim rows As List(Of DataRow) = SelectInvoices(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text)
        Dim item As ListViewItem

        lsv_Detail.BeginUpdate()
        lsv_Detail.Items.Clear()
        For Each salesDay In rows.GroupBy(Function(row) CDate(row("日付")).Date)
            item = New ListViewItem(Format(salesDay.Key, "yyyy/MM/dd"))
            item.SubItems.Add(Format(salesDay.Count(), "#,##0"))
            item.SubItems.Add(Format(salesDay.Sum(Function(row) ColumnAmount(row("小計"))), "#,##0"))
            item.SubItems.Add(Format(salesDay.Sum(Function(row) ColumnAmount(row("消費税"))), "#,##0"))
            item.SubItems.Add(Format(salesDay.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0"))
            lsv_Detail.Items.Add(item)
        Next
        lsv_Detail.EndUpdate()

        _totals = New String() {"合計", _
            Format(rows.Count, "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("小計"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("消費税"))), "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0")}
        lbl_Footer.Text = "  日数：" & Format(lsv_Detail.Items.Count, "#,##0") & "　伝票数：" & _totals(1) & _
            "　税抜金額：" & _totals(2) & "　消費税：" & _totals(3) & "　合計金額：" & _totals(4)
        ShowToolbar()
    End Sub

    ''' <summary>
    ''' 一覧の印刷 (Report_SUM_02).
    ''' </summary>
    Public Overloads Sub PrintReport()
        PrintReport("Report_SUM_02.rpr")
    End Sub

End Class
