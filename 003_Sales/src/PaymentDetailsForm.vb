''' <summary>
''' 入金確認表: the invoices of a date range (of one customer when a code is given) with their paid
''' flag 入金フラグ (1 済, else 未), all, unpaid or paid ones. MainForm opens the selected invoice
''' (SubItems(2) is its number). Printed with Report_SUM_04.
''' </summary>
Public Class PaymentDetailsForm

    ''' <summary>The open window, set on Load; MainForm reaches it as Current and as Instance.</summary>
    Public Shared Property Current As PaymentDetailsForm

    Public Shared ReadOnly Property Instance As PaymentDetailsForm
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
        lsv_Detail.Columns.Add("入金", 60, HorizontalAlignment.Center)
        lsv_Detail.Columns.Add("請求日", 120, HorizontalAlignment.Center)
        lsv_Detail.Columns.Add("請求番号", 100, HorizontalAlignment.Right)
        lsv_Detail.Columns.Add("得意先コード", 120, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("得意先名", 220, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("件名", 200, HorizontalAlignment.Left)
        lsv_Detail.Columns.Add("請求金額", 140, HorizontalAlignment.Right)
    End Sub

    ''' <summary>
    ''' Sets the search to this month's invoices, paid or not, and shows them.
    ''' </summary>
    Public Sub SetControl()
        cmb_Nyukin.SelectedIndex = 0
        txt_Date_From.Value = New Date(Today.Year, Today.Month, 1)
        txt_Date_To.Value = txt_Date_From.Value.AddMonths(1).AddDays(-1)
        LoadList()
    End Sub

    Private Sub btn_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search.Click
        LoadList()
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成: one row an invoice, oldest first; cmb_Nyukin 1 keeps the unpaid, 2 the paid.
    ''' </summary>
    Private Sub LoadList()
        Dim rows As List(Of DataRow) = SelectInvoices(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text)
        Dim item As ListViewItem
        Dim paid As Boolean
        Dim unpaidTotal As Decimal = 0

        If cmb_Nyukin.SelectedIndex > 0 Then
            rows = rows.FindAll(Function(row) (ColumnAmount(row("入金フラグ")) = 1) = (cmb_Nyukin.SelectedIndex = 2))
        End If

        lsv_Detail.BeginUpdate()
        lsv_Detail.Items.Clear()
        For Each row As DataRow In rows
            paid = ColumnAmount(row("入金フラグ")) = 1
            If Not paid Then unpaidTotal += ColumnAmount(row("合計金額"))
            item = New ListViewItem(If(paid, "済", "未"))
            item.SubItems.Add(Format(row("日付"), "yyyy/MM/dd"))
            ' Format "0" leaves out separators, so MainForm reads the number back with CInt.
            item.SubItems.Add(Format(row("伝票番号"), "0"))
            item.SubItems.Add(Format(ColumnAmount(row("得意先コード")), "000000"))
            item.SubItems.Add(ColumnText(row("得意先名")))
            item.SubItems.Add(ColumnText(row("件名")))
            item.SubItems.Add(Format(ColumnAmount(row("合計金額")), "#,##0"))
            lsv_Detail.Items.Add(item)
        Next
        lsv_Detail.EndUpdate()

        _totals = New String() {"合計", "", Format(rows.Count, "#,##0") & "件", "", "", _
            "未入金 " & Format(unpaidTotal, "#,##0"), _
            Format(rows.Sum(Function(row) ColumnAmount(row("合計金額"))), "#,##0")}
        lbl_Footer.Text = "  件数：" & _totals(2) & "　請求金額：" & _totals(6) & "　未入金額：" & Format(unpaidTotal, "#,##0")
        ShowToolbarState(True, False, lsv_Detail.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' 得意先の選択 (the search key while the customer code box has focus).
    ''' </summary>
    Public Sub txt_TokuisakiCode_Enter()
        SelectCustomer(Me, txt_TokuisakiCode)
    End Sub

    Private Sub txt_TokuisakiCode_FocusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TokuisakiCode.GotFocus, txt_TokuisakiCode.LostFocus
        MainForm.Instance.ToolStripStatusLabel_L1.Text = If(txt_TokuisakiCode.Focused, "確認する得意先コードを入力してください。[検索]で得意先一覧から選べます。", "")
    End Sub

    ''' <summary>
    ''' 一覧の印刷 (Report_SUM_04).
    ''' </summary>
    Public Sub PrintReport()
        If lsv_Detail.Items.Count = 0 Then Exit Sub
        PrintList("Report_SUM_04.rpr", ConditionText(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text) & _
            If(cmb_Nyukin.SelectedIndex > 0, "　入金：" & cmb_Nyukin.Text, ""), lsv_Detail, _totals)
    End Sub

    Private Sub Form_ActivatedOrSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, lsv_Detail.SelectedIndexChanged
        ShowToolbarState(True, lsv_Detail.SelectedItems.Count > 0, lsv_Detail.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' Opens the invoice (to change its paid flag) through the main window's 編集 (OpenSelectedSlip).
    ''' </summary>
    Private Sub lsv_Detail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Detail.DoubleClick
        MainForm.Instance.Tool_Edit.PerformClick()
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ShowToolbarState(False, False, False)
    End Sub

End Class
