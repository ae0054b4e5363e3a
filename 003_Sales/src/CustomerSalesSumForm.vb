''' <summary>
''' 得意先別売上集計表: the invoices of a date range (of one customer when a code is given) totalled
''' per customer code. Printed with Report_SUM_01.
''' </summary>
Public Class CustomerSalesSumForm

    ''' <summary>The open window, set on Load; MainForm reaches it as Current and as Instance.</summary>
    Public Shared Property Current As CustomerSalesSumForm

    Public Shared ReadOnly Property Instance As CustomerSalesSumForm
        Get
            Return Current
        End Get
    End Property

    ''' <summary>
    ''' 選択された得意先コード (written by the customer picker)
    ''' </summary>
    Public SelectedCustomerCode As String = ""

    ''' <summary>
    ''' 合計行 (one text a list column), printed in 合計部
    ''' </summary>
    Private _totals As String()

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
    ''' Sets the search to this month and shows its totals.
    ''' </summary>
    Public Sub SetControl()
        txt_Date_From.Value = New Date(Today.Year, Today.Month, 1)
        txt_Date_To.Value = txt_Date_From.Value.AddMonths(1).AddDays(-1)
        LoadList()
    End Sub

    Private Sub btn_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search.Click
        LoadList()
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成: one row a customer code, in code order, named as on its latest invoice.
    ''' </summary>
    Private Sub LoadList()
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
        ShowToolbarState(True, False, lsv_Detail.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' 得意先の選択 (the search key while the customer code box has focus).
    ''' </summary>
    Public Sub txt_TokuisakiCode_Enter()
        SelectCustomer(Me, txt_TokuisakiCode)
    End Sub

    Private Sub txt_TokuisakiCode_FocusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TokuisakiCode.GotFocus, txt_TokuisakiCode.LostFocus
        MainForm.Instance.StatusLabel01.Text = If(txt_TokuisakiCode.Focused, "集計する得意先コードを入力してください。[検索]で得意先一覧から選べます。", "")
    End Sub

    ''' <summary>
    ''' 一覧の印刷 (Report_SUM_01).
    ''' </summary>
    Public Sub PrintReport()
        If lsv_Detail.Items.Count = 0 Then Exit Sub
        PrintList("Report_SUM_01.rpr", ConditionText(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text), lsv_Detail, _totals)
    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ShowToolbarState(True, False, lsv_Detail.Items.Count > 0)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ShowToolbarState(False, False, False)
    End Sub

End Class
