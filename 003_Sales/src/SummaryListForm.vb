''' <summary>
''' The window the three sales summaries share: the date range and the customer code in a
''' collapsible search panel, the list and its footer. Each summary sets its Name and title, names
''' its columns, fills the list (LoadList) and prints it with its own template.
''' </summary>
Public Class SummaryListForm

    ''' <summary>
    ''' 選択された得意先コード (written by the customer picker)
    ''' </summary>
    Public SelectedCustomerCode As String = ""

    ''' <summary>
    ''' 合計行 (one text a list column), printed in 合計部
    ''' </summary>
    Protected _totals As String()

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
    ''' 一覧表示内容の作成.
    ''' </summary>
    Protected Overridable Sub LoadList()
    End Sub

    ''' <summary>
    ''' 得意先の選択 (the search key while the customer code box has focus).
    ''' </summary>
    Public Sub txt_TokuisakiCode_Enter()
        SelectCustomer(Me, txt_TokuisakiCode)
    End Sub

    Private Sub txt_TokuisakiCode_FocusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TokuisakiCode.GotFocus, txt_TokuisakiCode.LostFocus
        MainForm.Instance.ToolStripStatusLabel_L1.Text = If(txt_TokuisakiCode.Focused, "集計する得意先コードを入力してください。[検索]で得意先一覧から選べます。", "")
    End Sub

    ''' <summary>
    ''' 一覧の印刷 with the given template.
    ''' </summary>
    Protected Sub PrintReport(ByVal reportFile As String)
        If lsv_Detail.Items.Count = 0 Then Exit Sub
        PrintList(reportFile, ConditionText(txt_Date_From.Value, txt_Date_To.Value, txt_TokuisakiCode.Text), lsv_Detail, _totals)
    End Sub

    ''' <summary>
    ''' The main window's toolbar for this window: 印刷 when the list has rows.
    ''' </summary>
    Protected Overridable Sub ShowToolbar()
        ShowToolbarState(True, False, lsv_Detail.Items.Count > 0)
    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ShowToolbar()
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ShowToolbarState(False, False, False)
    End Sub

End Class
