' Main menu window shown as an MDI child of MainForm: its buttons forward to the matching menu
' handlers on MainForm.Instance, and it shows a summary of the company record plus slip, customer
' and item counts read from the data file. On load it registers itself as the shared Instance,
' reads the data file path and calls LoadSummary. RefreshMenuSummary reruns LoadSummary on any
' open child whose Name is frm_00_Menu. Activated and Deactivate reset MainForm's toolbar and menu
' items so that only the View, New and Company actions are enabled while this window is active.
Option Explicit On

Imports MyServices
Imports Utilities.DataHelpers
Public Class MainMenuForm

    ''' <summary>
    ''' Data file path passed to every TryFillDataTable call; LoadSummary rereads it so a refresh
    ''' uses the current setting.
    ''' </summary>
    Private sv_File As String
    Private viewMode As Integer = 0

    ''' <summary>
    ''' Shared handle to the menu window, assigned in Load; if more than one copy loads, the last
    ''' one loaded is kept.
    ''' </summary>
    Public Shared Property Instance() As Sales.MainMenuForm
        Get
            Return mScreen
        End Get
        Set(ByVal Value As Sales.MainMenuForm)
            mScreen = Value
        End Set
    End Property
    Private Shared mScreen As Sales.MainMenuForm
    ''' <summary>
    ''' Every button handler follows one pattern: move focus to the footer panel, then call the
    ''' MainForm menu handler with a new sender and empty event args, so the button runs the same
    ''' code as the menu item.
    ''' </summary>
    Private Sub CustomerSalesSummaryButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerSalesSummaryButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuCustomerSalesSummary_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub DaySalesSummaryButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaySalesSummaryButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuDailySalesSummary_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub DaySalesDetailButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaySalesDetailButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuDailySlipSalesSummary_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub DepositButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DepositButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuReceiptDetails_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub DbUtilButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbUtilButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuDatabaseUtility_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub CompanyInfoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompanyInfoButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuCompanyInfo_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewQuotationButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewQuotationButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuNewEstimateSlip_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewDeliveryButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewDeliveryButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuNewDeliveryNote_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewInvoiceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewInvoiceButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuNewInvoice_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewItemSetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewItemSetButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuNewSetItem_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewItemSingleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewItemSingleButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuNewSingleItem_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub NewCustomerButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCustomerButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuCustomerDetailDialog_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub ViewCustomerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCustomerButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuCustomerDetails_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub ViewDenpyoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDenpyoButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuShowSlipDetails_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub ViewItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewItemButton.Click
        Me.DetailFooterPanel.Focus()
        MainForm.Instance.MenuItemDetails_Click(New Object, New System.EventArgs)
    End Sub
    Private Sub QuitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitButton.Click
        Me.DetailFooterPanel.Focus()
        ' Quitting is offered only when no MDI child windows are open; with any child open the
        ' click does nothing.
        If Me.MdiChildren.Length = 0 Then
            ' On Yes, MainForm is disposed and the End statement then stops the process at once.
            If MessageBox.Show("終了しますか？", "終了確認ダイアログ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The windows are disposed first: Mono finalizes the controls still alive
                ' after closing the display at exit, and that crashes the exit.
                MainForm.Instance.Dispose()
                End
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Only View, New and Company stay enabled. The slip print button is hidden, the other print
    ''' button is shown but disabled, and the left status label shows the prompt to choose a task.
    ''' </summary>
    Private Sub frm_Default_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Search.Enabled = False
        MainForm.Instance.Tool_Save.Enabled = False
        MainForm.Instance.Tool_New.Visible = True
        MainForm.Instance.Tool_New.Enabled = True
        MainForm.Instance.Tool_Copy.Enabled = False
        MainForm.Instance.Tool_Edit.Enabled = False
        MainForm.Instance.Tool_Delete.Enabled = False
        MainForm.Instance.Tool_Print_Denpyo.Visible = False
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        MainForm.Instance.Tool_Print_Etc.Visible = True
        MainForm.Instance.Tool_Print_Etc.Enabled = False
        MainForm.Instance.Tool_Grid.Enabled = False
        MainForm.Instance.Tool_Company.Enabled = True
        MainForm.Instance.EditMenu_Search.Enabled = False
        MainForm.Instance.EditMenu_Edit.Enabled = False
        MainForm.Instance.EditMenu_Delete.Enabled = False
        MainForm.Instance.EditMenu_Grid.Enabled = False
        MainForm.Instance.FileMenu_Save.Enabled = False
        MainForm.Instance.FileMenu_Copy.Enabled = False

        MainForm.Instance.ToolStripStatusLabel_L1.Text = "処理を選択してください。"
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
    End Sub
    ''' <summary>
    ''' Leaves the toolbar in the same state as Activated but clears the status text. Visibility of
    ''' Tool_Print_Denpyo and Tool_Print_Etc is left as it is.
    ''' </summary>
    Private Sub frm_Default_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Search.Enabled = False
        MainForm.Instance.Tool_Save.Enabled = False
        MainForm.Instance.Tool_New.Visible = True
        MainForm.Instance.Tool_New.Enabled = True
        MainForm.Instance.Tool_Copy.Enabled = False
        MainForm.Instance.Tool_Edit.Enabled = False
        MainForm.Instance.Tool_Delete.Enabled = False
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        MainForm.Instance.Tool_Print_Etc.Enabled = False
        MainForm.Instance.Tool_Grid.Enabled = False
        MainForm.Instance.Tool_Company.Enabled = True
        MainForm.Instance.EditMenu_Search.Enabled = False
        MainForm.Instance.EditMenu_Edit.Enabled = False
        MainForm.Instance.EditMenu_Delete.Enabled = False
        MainForm.Instance.EditMenu_Grid.Enabled = False
        MainForm.Instance.FileMenu_Save.Enabled = False
        MainForm.Instance.FileMenu_Copy.Enabled = False
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
    End Sub
    ''' <summary>
    ''' Runs four queries in order on one reused DataTable and fills the five labels, then lays out
    ''' the count labels to the right of the name labels. The company query result is read through
    ''' Rows(0) directly, so the table must hold a row with SEQ=1.
    ''' </summary>
    Public Sub LoadSummary()
        Dim sql As String = ""
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim i, pos As Integer
        Dim countText As String = ""

        dt = New DataTable
        dt2 = New DataTable
        i = 0
        pos = 0
        'アイコンイメージセット（id=0）
        Me.DenpyoIconBox.Image = Me.IconImageList.Images.Item(0)
        sv_File = AppInfo.KpM_Reg.Cmn_Key.Kp_File_Name
        '自社
        sql = "SELECT * FROM TM_自社 WHERE SEQ=1"
        ' Only the rows are cleared between queries; the same table object is refilled each time.
        dt.Rows.Clear()
        Call TryFillDataTable(dt, sv_File, sql)
        ' Labels are blanked first so that a reload leaves no stale text; the director label stays
        ' empty when that column is null or empty.
        Me.CompanyNameLabel.Text = ""
        Me.DirectorNameLabel.Text = ""
        Me.DenpyoCountLabel.Text = ""
        Me.TokuisakiCountLabel.Text = ""
        Me.ItemCountLabel.Text = ""
        ' A null company name and a name that trims to empty both show the placeholder.
        If IsDBNull(dt.Rows(0).Item("自社名")) Then
            Me.CompanyNameLabel.Text = "<自社名未登録>"
        Else
            If Trim(dt.Rows(0).Item("自社名")) = "" Then
                Me.CompanyNameLabel.Text = "<自社名未登録>"
            Else
                Me.CompanyNameLabel.Text = dt.Rows(0).Item("自社名")
            End If
        End If
        ' The shop code is appended even to the placeholder, e.g. name ABC and shop code 01 give
        ' ABC(01).
        Me.CompanyNameLabel.Text = Me.CompanyNameLabel.Text & "(" & MainForm.Instance.ShopCode & ")"

        ' IIf maps a null column to an empty string, so the director label is set only for a
        ' non-empty name.
        If IIf(IsDBNull(dt.Rows(0).Item("代表者名")), "", dt.Rows(0).Item("代表者名")) <> "" Then
            Me.DirectorNameLabel.Text = "代表者：" & IIf(IsDBNull(dt.Rows(0).Item("代表者名")), "", dt.Rows(0).Item("代表者名"))
        End If

        '伝票数
        sql = "SELECT  "
        sql = sql & "TT_伝票H.伝票種, "
        sql = sql & "COUNT(TT_伝票H.伝票番号) AS 伝票数 "
        sql = sql & "FROM TT_伝票H "
        sql = sql & "GROUP BY TT_伝票H.伝票種 "
        dt.Rows.Clear()
        Call TryFillDataTable(dt, sv_File, sql)
        countText = ""
        ' Text is built in the order the grouped rows come back, and slip types other than 1, 2
        ' and 3 are skipped. Example: rows (1, 1234) and (3, 5) give 見積書：1,234  請求書：5. Cases 2 and
        ' 3 start with two spaces as a separator, so with no type-1 row the text begins with
        ' spaces.
        For i = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(i).Item("伝票種")
                Case 1 '見積書
                    countText = countText & "見積書：" & Format(dt.Rows(i).Item("伝票数"), "#,##0")
                Case 2 '納品書
                    countText = countText & "  納品書：" & Format(dt.Rows(i).Item("伝票数"), "#,##0")
                Case 3 '請求書
                    countText = countText & "  請求書：" & Format(dt.Rows(i).Item("伝票数"), "#,##0")
            End Select
        Next
        Me.DenpyoCountLabel.Text = countText
        '得意先数
        sql = "SELECT  "
        sql = sql & "COUNT(TM_得意先.SEQ) AS 得意先数 "
        sql = sql & "FROM TM_得意先 "
        dt.Rows.Clear()
        Call TryFillDataTable(dt, sv_File, sql)
        ' COUNT without GROUP BY returns one row even for an empty table, so Rows(0) exists here;
        ' zero customers shows as 0, and 12345 as 12,345.
        countText = "得意先登録数：" & Format(dt.Rows(0).Item("得意先数"), "#,##0")
        Me.TokuisakiCountLabel.Text = countText
        '商品数
        sql = "SELECT  "
        sql = sql & "COUNT(TM_商品.商品コード) AS 商品数 "
        sql = sql & "FROM TM_商品 "
        dt.Rows.Clear()
        Call TryFillDataTable(dt, sv_File, sql)
        countText = "商品登録数：" & Format(dt.Rows(0).Item("商品数"), "#,##0")
        Me.ItemCountLabel.Text = countText

        ' The slip count label starts 10 pixels right of whichever name label ends further right.
        ' Example: company label Left 20, Width 200 (ends 220) and director label ending at 170
        ' put the slip counts at 230; with a slip label width of 300 the customer and item labels
        ' both get Left 540.
        pos = Me.CompanyNameLabel.Left + Me.CompanyNameLabel.Width
        If pos < Me.DirectorNameLabel.Left + Me.DirectorNameLabel.Width Then
            pos = Me.DirectorNameLabel.Left + Me.DirectorNameLabel.Width
        End If
        pos = pos + 10
        Me.DenpyoCountLabel.Left = pos
        pos = Me.DenpyoCountLabel.Left + Me.DenpyoCountLabel.Width
        pos = pos + 10
        Me.TokuisakiCountLabel.Left = pos
        Me.ItemCountLabel.Left = pos
    End Sub

    ''' <summary>
    ''' Reloads the menu window's summary (company name, customer and item counts) after a change.
    ''' </summary>
    Friend Shared Sub RefreshMenuSummary()
        ' Forms are matched by Name, not by type, so only children named frm_00_Menu are
        ' refreshed; if none is open nothing happens.
        For Each child As Form In MainForm.Instance.MdiChildren
            If child.Name = "frm_00_Menu" Then CType(child, MainMenuForm).LoadSummary()
        Next
    End Sub

    ''' <summary>
    ''' Instance is stored before the summary is loaded, so the shared handle is set even if a
    ''' summary query fails.
    ''' </summary>
    Private Sub frm_Default_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Instance = Me
        sv_File = AppInfo.KpM_Reg.Cmn_Key.Kp_File_Name
        Call LoadSummary()
    End Sub

    Private Sub DaySalesDetailButton_ClickButtonArea(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DaySalesDetailButton.ClickButtonArea
    End Sub


End Class
