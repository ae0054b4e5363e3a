' Routes the main window's menu and toolbar commands to its MDI child windows, identifying each
' child only by its Name string. The open handlers search MdiChildren for a name and activate a
' match rather than build a second copy. A new window is set up in a fixed order: MdiParent, grid
' setup, SetControl, Show, then a Normal-to-Maximized switch and a Home keystroke. The editing
' commands (search, save, line edits, open, delete) switch on ActiveMdiChild.Name and reach that
' window either by casting ActiveMdiChild or through the form type's Current member. Every path
' here that creates a DeliveryNoteForm first counts the open ones and refuses a sixth, and an
' existing slip is keyed by its DenpyoKbn and number so that opening it twice reuses its editor.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '******************************************************************
    '
    '　機能：得意先単位の見積書を作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenCustomerDetails(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Tokuisaki.Click

        ' A window is created only when no open child carries the name tested in the loop below.
        ' When one does, it is activated and the method returns before any setup call, so the
        ' existing window is not rebuilt.
        Dim fm As CustomerDetailsForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            ' The match is on the form's Name property, so this string must equal the Name that
            ' CustomerDetailsForm gives itself. A match is activated (Focus does not activate an MDI
            ' child under Mono) and no second window is built.
            If MdiChildren(i).Name = "frm_M02_TokuisakiDetails" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New CustomerDetailsForm
        ' Assigning MdiParent makes the form a child of this window, which is what lets the name
        ' search above find it later through MdiChildren.
        fm.MdiParent = Me	'MDI親設定
        ' Here Param_Master_Flag is a control with Visible. The slip editor's mode, 1 or 2,
        ' is DeliveryNoteForm.SyoriKubun.
        fm.Param_Master_Flag.Visible = False
        ' GridView and SetControl both run before Show, so the grid layout and control setup are
        ' in place before the window first appears.
        fm.GridView()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        ' Setting Normal first and then Maximized forces a real change of state even if the form's
        ' own starting state is already Maximized, so the child ends up filling the client area.
        fm.WindowState = FormWindowState.Maximized

        ' SendKeys.Send queues a Home keystroke for the application; it reaches whichever control
        ' has focus once the new window is showing.
        SendKeys.Send("{Home}")

    End Sub

    '******************************************************************
    '
    '　機能：商品単位の見積書を作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenItemDetails(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Items.Click

        ' Item list window, opened or reused by the same steps as the customer list but keyed on
        ' its own name string.
        Dim fm As ItemDetailsForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_M03_ItemDetails" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New ItemDetailsForm
        fm.MdiParent = Me	'MDI親設定
        ' Param_Master_Flag is hidden here as in the customer list, before the grid is built.
        fm.Param_Master_Flag.Visible = False
        fm.GridView()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        fm.WindowState = FormWindowState.Maximized

        SendKeys.Send("{Home}")

    End Sub

    '******************************************************************
    '
    '　機能：入金詳細画面を作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenReceiptDetails(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Nyukin.Click

        ' Receipt list window; this form has no Param_Master_Flag step, so setup goes straight
        ' from MdiParent to GridView.
        Dim fm As PaymentDetailsForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_41_NyukinDetail" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New PaymentDetailsForm
        ' As in the other openers, the parent is set before grid and control setup so the window
        ' joins MdiChildren and can be found by name next time.
        fm.MdiParent = Me	'MDI親設定
        fm.GridView()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        fm.WindowState = FormWindowState.Maximized

        SendKeys.Send("{Home}")

    End Sub


    '******************************************************************
    '
    '　機能：得意先（単体）の売上一覧・履歴作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenCustomerSalesSummary(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Sum_TokuisakiUriSum_1.Click

        ' Single-customer sales summary window, opened or reused by name with the same setup order
        ' as the receipt list.
        Dim fm As CustomerSalesSumForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_S01_TokuisakiUriSum_1" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New CustomerSalesSumForm
        fm.MdiParent = Me	'MDI親設定
        fm.GridView()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        fm.WindowState = FormWindowState.Maximized

        SendKeys.Send("{Home}")

    End Sub

    '******************************************************************
    '
    '　機能：日単位の売上一覧・履歴(明細)売上作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenDailySalesSummary(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Sum_DayUriSum_1.Click

        ' Daily sales summary window, located by its own name string the same way as the other
        ' list windows.
        Dim fm As DailySalesSummaryForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_S11_DayUriSum_1" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New DailySalesSummaryForm
        fm.MdiParent = Me	'MDI親設定
        ' This form's grid is built by InitializeGrid_DayDetail rather than GridView; it still
        ' runs before SetControl and Show, keeping the same order as the other openers.
        fm.InitializeGrid_DayDetail()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        fm.WindowState = FormWindowState.Maximized

        SendKeys.Send("{Home}")
    End Sub

    '******************************************************************
    '
    '　機能：日伝票単位の売上一覧・履歴(伝票)作成
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenDailySlipSalesSummary(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_View_Sum_DayDenpyoUriSum_1.Click

        ' Daily slip summary window; its setup mirrors the daily sales summary, including
        ' InitializeGrid_DayDetail in place of GridView.
        Dim fm As DailySlipSalesSummaryForm
        Dim i As Integer

        '開いてるウィンドウを検索
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_S12_DayDenpyoUriSum_1" Then
                MdiChildren(i).Activate()
                Exit Sub
            End If
        Next

        'ウィンドウオープン
        fm = New DailySlipSalesSummaryForm
        fm.MdiParent = Me	'MDI親設定
        ' Grid setup must precede SetControl here as well, matching the order used for every list
        ' window in this file.
        fm.InitializeGrid_DayDetail()
        fm.SetControl()
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        fm.WindowState = FormWindowState.Maximized

        SendKeys.Send("{Home}")

    End Sub

    '******************************************************************
    '
    '　機能：表内最大化
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub SearchActiveChild(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Search.Click

        ' With no child open, the key does nothing. Windows not listed here ignore the key.
        If Me.ActiveMdiChild Is Nothing Then Exit Sub
        ' Each case acts on the window through the form type's Current member rather than through
        ' ActiveMdiChild, so Current has to refer to the same window that is active for the key to
        ' reach it. Names not listed fall through with no action.
        Select Case Me.ActiveMdiChild.Name

            'アクティブフォームが見積書ならば・・・
            Case "frm_01_DenpyoDetails"

                ' Select Case on a True value runs the first Case whose Boolean expression
                ' evaluates to True. With a single Case, this behaves as an If on whether the
                ' focused control is txt_TokuisakiCode.
                Dim boolActiveControl As Boolean = True

                Select Case boolActiveControl

                    ' When the customer code box has focus, the key opens customer selection and
                    ' returns, so the search panel is left as it is.
                    Case DenpyoDetailsForm.Current.ActiveControl.Name = "txt_TokuisakiCode"
                        DenpyoDetailsForm.Current.SelectCustomer()
                        Exit Sub
                End Select

                ' From any other control the key toggles SearchBorder. Any state other than
                ' ToMaximize becomes ToMaximize, so two presses starting from ToOriginal bring it
                ' back to ToOriginal.
                If DenpyoDetailsForm.Current.SearchBorder.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then
                    DenpyoDetailsForm.Current.SearchBorder.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal
                Else
                    DenpyoDetailsForm.Current.SearchBorder.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
                End If

            Case "frm_20_DenpyoInput"

                ' In the slip editor the key looks up whatever the focused field holds: the
                ' customer code, the destination code, or an item in the detail grid. Any other
                ' control does nothing.
                Select Case DeliveryNoteForm.Current.ActiveControl.Name

                    Case "txt_TokuisakiCode"
                        DeliveryNoteForm.Current.LookUpCustomer()
                    Case "txt_NouhinsakiCode"
                        DeliveryNoteForm.Current.LookUpDestination()
                    Case "Details_List1"
                        ' The item lookup runs only when column 2 of Details_List1 is current; in
                        ' other columns the key is ignored.
                        If DeliveryNoteForm.Current.Details_List1.CurrentColumn = 2 Then
                            DeliveryNoteForm.Current.LookUpItem()
                        End If

                End Select

            Case "frm_M03_ItemDetails"

                ' The item list has no field-specific lookup, so the key only toggles
                ' ResizeBorderContainer1 between ToMaximize and ToOriginal.
                If ItemDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then

                    ItemDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal

                Else
                    ItemDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize

                End If

            Case "frm_M032_ItemDetail_SetInfo"

                ' The set-info window offers no panel toggle; the key works only inside
                ' Details_List1.
                Select Case ItemDetailSetInfoForm.Current.ActiveControl.Name

                    Case "Details_List1"
                        ' Here the item column is column 1, one to the left of the slip editor's
                        ' column 2.
                        If ItemDetailSetInfoForm.Current.Details_List1.CurrentColumn = 1 Then
                            ItemDetailSetInfoForm.Current.LookUpItem()
                        End If

                End Select


            Case "frm_M02_TokuisakiDetails"

                ' The customer list, like the item list, only toggles its ResizeBorderContainer1.
                If CustomerDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then

                    CustomerDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal

                Else
                    CustomerDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize

                End If

            Case "frm_41_NyukinDetail"

                ' The payment list, the customer sales summary and the two daily summaries share
                ' one rule. With txt_TokuisakiCode focused, its txt_TokuisakiCode_Enter method
                ' runs and the method returns; from any other control the panel toggles.
                Select Case PaymentDetailsForm.Current.ActiveControl.Name

                    Case "txt_TokuisakiCode"
                        PaymentDetailsForm.Current.txt_TokuisakiCode_Enter()
                        Exit Sub
                    Case Else
                        If PaymentDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then
                            PaymentDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal
                        Else
                            PaymentDetailsForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
                        End If

                End Select

            Case "frm_S01_TokuisakiUriSum_1"

                ' Same focus test and toggle as the payment branch above, applied to the customer
                ' sales summary.
                Select Case CustomerSalesSumForm.Current.ActiveControl.Name

                    Case "txt_TokuisakiCode"
                        CustomerSalesSumForm.Current.txt_TokuisakiCode_Enter()
                        Exit Sub
                    Case Else
                        If CustomerSalesSumForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then
                            CustomerSalesSumForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal
                        Else
                            CustomerSalesSumForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
                        End If

                End Select

            Case "frm_S11_DayUriSum_1"

                ' Same rule for the daily sales summary window.
                Select Case DailySalesSummaryForm.Current.ActiveControl.Name

                    Case "txt_TokuisakiCode"
                        DailySalesSummaryForm.Current.txt_TokuisakiCode_Enter()
                        Exit Sub
                    Case Else
                        If DailySalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then
                            DailySalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal
                        Else
                            DailySalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
                        End If

                End Select

            Case "frm_S12_DayDenpyoUriSum_1"

                ' Same rule for the daily slip summary window.
                Select Case DailySlipSalesSummaryForm.Current.ActiveControl.Name

                    Case "txt_TokuisakiCode"
                        DailySlipSalesSummaryForm.Current.txt_TokuisakiCode_Enter()
                        Exit Sub
                    Case Else
                        If DailySlipSalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize Then
                            DailySlipSalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToOriginal
                        Else
                            DailySlipSalesSummaryForm.Current.ResizeBorderContainer1.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
                        End If

                End Select


        End Select

    End Sub

    '******************************************************************
    '
    '　機能：得意先検索画面をモーダルで表示
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub ShowCustomerDetailDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCustomerMenuItem.Click

        ' Focusing a matching child does not end the method: the dialog below opens whether or not
        ' a match was found.
        Dim i As Integer
        For i = 0 To MdiChildren.Length - 1 Step 1
            If MdiChildren(i).Name = "frm_M021_TokuisakiDetail" Then
                MdiChildren(i).Focus()

            End If
        Next

        'ウィンドウオープン
        Dim fm As New CustomerDetailDialog
        ' MyValue and Owner are set before ShowDialog, so they are already in place when the
        ' dialog loads. Owner keeps the dialog tied to this window while it is shown.
        fm.MyValue = 1
        fm.Owner = Me
        ' ShowDialog blocks until the dialog closes; execution then continues to the Dispose
        ' below.
        fm.ShowDialog()
        ' Disposed here: Mono's finalizer of an owned form detaches it from this window on the
        ' finalizer thread, which ends the program.
        fm.Dispose()

    End Sub

    '******************************************************************
    '
    '　機能：自社情報画面表示
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub ShowCompanyInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Company.Click
        'ウィンドウオープン
        Dim fm As New CompanyInfoDialog
        ' The title appends this form's _companyName inside angle brackets; for example, a value
        ' of Sample gives the title 自社情報 <Sample>.
        fm.Text = "自社情報 <" & _companyName & ">"
        fm.ShowDialog()
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
        ' released here once ShowDialog returns.
        fm.Dispose()
    End Sub


    '******************************************************************
    '
    '　機能：保守画面表示
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub ShowDatabaseUtility(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_DB_Util.Click

        Dim frm As New DatabaseUtilityForm

        ' Shown modally, so this call does not return until the utility window is closed.
        frm.ShowDialog()

    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub SaveActiveChild(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Save.Click

        ' Only the slip editor and the item set-info window respond to Save; any other child name
        ' falls through the Select with no action.
        Select Case Me.ActiveMdiChild.Name

            Case "frm_20_DenpyoInput"
                ' Totals are recalculated on the grid before SaveSlip runs; keep this
                ' order.
                CType(Me.ActiveMdiChild, DeliveryNoteForm).Details_List1.GetTotalKingaku()
                CType(Me.ActiveMdiChild, DeliveryNoteForm).SaveSlip()


            Case "frm_M032_ItemDetail_SetInfo"
                ' The set-info window saves through its own insert_Item method, with no total
                ' recalculation step like the slip editor's.
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).insert_Item()

        End Select

    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub InsertLineUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Grid_SpaceInsert_Up.Click

        ' Insert-above command, routed the same way. Other windows ignore it.
        Select Case Me.ActiveMdiChild.Name


            Case "frm_M032_ItemDetail_SetInfo"
                ' The set-info form handles line insertion itself, whereas the slip editor passes
                ' the command on to its Details_List1 grid control.
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).LineInsertUp()

            Case "frm_20_DenpyoInput"
                CType(Me.ActiveMdiChild, DeliveryNoteForm).Details_List1.LineInsertUp()

        End Select

    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub InsertLineDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Grid_SpaceInsert_Down.Click
        ' Calls LineInsertDown on the item set-info window, or inserts a line below in the slip
        ' editor. Other windows ignore the command.
        Select Case Me.ActiveMdiChild.Name

            ' Same split as insert-above: the form method in one case, the grid method in the
            ' other.
            Case "frm_M032_ItemDetail_SetInfo"
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).LineInsertDown()

            Case "frm_20_DenpyoInput"
                CType(Me.ActiveMdiChild, DeliveryNoteForm).Details_List1.LineInsertDown()

        End Select
    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub DeleteLine(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Grid_Delete.Click
        ' Calls LineDelete on the item set-info window, or deletes the line in the slip editor.
        ' Other windows ignore it.
        Select Case Me.ActiveMdiChild.Name

            ' Deletion follows the same split between the form's own method and the slip editor's
            ' grid.
            Case "frm_M032_ItemDetail_SetInfo"
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).LineDelete()

            Case "frm_20_DenpyoInput"
                CType(Me.ActiveMdiChild, DeliveryNoteForm).Details_List1.LineDelete()

        End Select
    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub ClearLine(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Grid_Clear.Click
        ' Calls LineClear on the item set-info window, or clears the line in the slip editor.
        ' Other windows ignore it.
        Select Case Me.ActiveMdiChild.Name

            ' Clearing follows the same split, so these four line commands can be changed
            ' together.
            Case "frm_M032_ItemDetail_SetInfo"
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).LineClear()

            Case "frm_20_DenpyoInput"
                CType(Me.ActiveMdiChild, DeliveryNoteForm).Details_List1.LineClear()

        End Select
    End Sub

    '******************************************************************
    '
    '　機能：選択した伝票を編集画面で開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub OpenSelectedSlip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Edit.Click

        ' DenpyoKbn and DenpyoNo hold the key of the slip to open, and Param_Denpyo counts the
        ' open editors. All three start at zero, and a single call runs only one branch.
        Dim DenpyoKbn As Integer = 0
        Dim DenpyoNo As Integer = 0
        Dim Param_Denpyo As Integer = 0
        Dim fm As DeliveryNoteForm
        Dim i As Integer

        Select Case Me.ActiveMdiChild.Name

            Case "frm_01_DenpyoDetails"

                ' Nothing selected means nothing to open; the SelectedItems(0) reads below depend
                ' on this check.
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                ' Column 5 of the selected row holds the slip number and column 4 its kind text;
                ' CInt turns text such as "123" into 123.
                DenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)

                ' The kind text maps to code 1, 2 or 3, the same codes held in
                ' DeliveryNoteForm.DenpyoKbn. The code is used for the reuse check and for
                ' choosing the title below.
                Select Case CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString
                    Case "見積"
                        DenpyoKbn = 1
                    Case "納品"
                        DenpyoKbn = 2
                    Case "請求"
                        DenpyoKbn = 3
                End Select

                '開いてるウィンドウを検索
                For i = 0 To MdiChildren.Length - 1 Step 1
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        If DenpyoNo = Val(CType(MdiChildren(i), DeliveryNoteForm).txt_DenpyoNo.Text) And DenpyoKbn = CType(MdiChildren(i), DeliveryNoteForm).DenpyoKbn Then
                            MdiChildren(i).Activate()
                            Exit Sub
                        End If
                    End If
                Next

                ' The count includes every frm_20_DenpyoInput child, new or existing and of any
                ' kind. With four open a fifth may open; with five, the message below is shown and
                ' nothing opens.
                For i = 0 To MdiChildren.Length - 1 Step 1
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        Param_Denpyo = Param_Denpyo + 1
                    End If
                Next

                If Param_Denpyo >= 5 Then

                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbCrLf _
                           & vbCrLf & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub

                End If

                'ウィンドウオープン
                fm = New DeliveryNoteForm
                ' SyoriKubun 2 marks an editor opened on an existing slip, against 1 for a
                ' new one in NewEstimateSlip. Kind, flag and number are all set before the title
                ' is built and before Show.
                fm.DenpyoKbn = DenpyoKbn
                fm.SyoriKubun = 2
                fm.DenpyoNo = DenpyoNo

                ' Each of the three kind codes gets its own title prefix. DenpyoNoText is read
                ' after DenpyoNo has been assigned.
                Select Case DenpyoKbn
                    Case 1
                        fm.Text = "見積書 - 編集 - " & fm.DenpyoNoText
                    Case 2
                        fm.Text = "納品書 - 編集 - " & fm.DenpyoNoText
                    Case 3
                        fm.Text = "請求書 - 編集 - " & fm.DenpyoNoText
                End Select

                fm.MdiParent = Me	'MDI親設定
                ' The number box is disabled, so the editor stays on the slip it was opened for;
                ' the reuse check above reads this same box to find the editor again.
                fm.txt_DenpyoNo.Enabled = False
                fm.Show()

                'ウィンドウ最大化
                fm.WindowState = FormWindowState.Normal
                fm.WindowState = FormWindowState.Maximized

            ' Customer and item lists open their selection through their own OpenSelected method;
            ' no slip editor is involved.
            Case "frm_M02_TokuisakiDetails"
                CType(Me.ActiveMdiChild, CustomerDetailsForm).OpenSelected()

            Case "frm_M03_ItemDetails"
                CType(Me.ActiveMdiChild, ItemDetailsForm).OpenSelected()

            Case "frm_41_NyukinDetail"

                ' An empty selection ends the command before column 2 of the first selected row is
                ' read.
                If CType(Me.ActiveMdiChild, PaymentDetailsForm).lsv_Detail.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                ' Payment rows give the slip number in column 2. The kind is fixed at 3 here
                ' instead of being read from the row.
                DenpyoNo = CInt(CType(Me.ActiveMdiChild, PaymentDetailsForm).lsv_Detail.SelectedItems(0).SubItems(2).Text.ToString)
                DenpyoKbn = 3

                '開いてるウィンドウを検索
                For i = 0 To MdiChildren.Length - 1 Step 1
                    ' Same reuse test as the slip-list branch, so an invoice already open under
                    ' this number is activated instead of duplicated.
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        If DenpyoNo = Val(CType(MdiChildren(i), DeliveryNoteForm).txt_DenpyoNo.Text) And DenpyoKbn = CType(MdiChildren(i), DeliveryNoteForm).DenpyoKbn Then
                            MdiChildren(i).Activate()
                            Exit Sub
                        End If
                    End If
                Next

                For i = 0 To MdiChildren.Length - 1 Step 1
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        Param_Denpyo = Param_Denpyo + 1
                    End If
                Next

                ' The five-editor cap is enforced again here, so this entry point cannot exceed it
                ' either.
                If Param_Denpyo >= 5 Then

                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbCrLf _
                           & vbCrLf & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub

                End If

                'ウィンドウオープン
                fm = New DeliveryNoteForm
                fm.DenpyoKbn = DenpyoKbn
                fm.SyoriKubun = 2
                fm.DenpyoNo = DenpyoNo
                ' Because the kind is always 3 in this branch, the title uses the invoice prefix
                ' directly, without a Select.
                fm.Text = "請求書 - 編集 - " & fm.DenpyoNoText
                fm.MdiParent = Me	'MDI親設定
                fm.txt_DenpyoNo.Enabled = False
                fm.Show()

                'ウィンドウ最大化
                fm.WindowState = FormWindowState.Normal
                fm.WindowState = FormWindowState.Maximized

            Case "frm_S12_DayDenpyoUriSum_1"

                If CType(Me.ActiveMdiChild, DailySlipSalesSummaryForm).lsv_Detail.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                ' Daily slip summary rows give the number in column 1. The kind is again fixed at
                ' 3, and the remaining steps repeat the payment branch.
                DenpyoNo = CInt(CType(Me.ActiveMdiChild, DailySlipSalesSummaryForm).lsv_Detail.SelectedItems(0).SubItems(1).Text.ToString)
                DenpyoKbn = 3

                '開いてるウィンドウを検索
                For i = 0 To MdiChildren.Length - 1 Step 1
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        If DenpyoNo = Val(CType(MdiChildren(i), DeliveryNoteForm).txt_DenpyoNo.Text) And DenpyoKbn = CType(MdiChildren(i), DeliveryNoteForm).DenpyoKbn Then
                            MdiChildren(i).Activate()
                            Exit Sub
                        End If
                    End If
                Next

                For i = 0 To MdiChildren.Length - 1 Step 1
                    If MdiChildren(i).Name = "frm_20_DenpyoInput" Then
                        Param_Denpyo = Param_Denpyo + 1
                    End If
                Next

                ' The five-editor cap uses the same count as in the other two branches.
                If Param_Denpyo >= 5 Then

                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbCrLf _
                           & vbCrLf & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub

                End If

                'ウィンドウオープン
                fm = New DeliveryNoteForm
                fm.DenpyoKbn = DenpyoKbn
                fm.SyoriKubun = 2
                fm.DenpyoNo = DenpyoNo
                fm.Text = "請求書 - 編集 - " & fm.DenpyoNoText
                fm.MdiParent = Me	'MDI親設定
                fm.txt_DenpyoNo.Enabled = False
                fm.Show()

                'ウィンドウ最大化
                fm.WindowState = FormWindowState.Normal
                ' The Normal-then-Maximized switch is repeated after Show, as in every opener in
                ' this file.
                fm.WindowState = FormWindowState.Maximized

        End Select

    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************

    Private Sub DeleteSelectedEntry(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Delete.Click

        Dim DenpyoKbn As Integer = 0
        Dim DenpyoNo As Integer = 0

        ' Delete is routed by the active child's name. Each window performs its own deletion, and
        ' this method supplies a kind and number only for slips.
        Select Case Me.ActiveMdiChild.Name

            Case "frm_01_DenpyoDetails"

                ' On the slip list, FocusedListName decides whether the customer list or the slip
                ' list is the target.
                Select Case CType(Me.ActiveMdiChild, DenpyoDetailsForm).FocusedListName

                    Case "LV_Tokuisaki"
                        CType(Me.ActiveMdiChild, DenpyoDetailsForm).DeleteCustomer()
                        Exit Sub

                    Case "LV_Details"
                        If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count = 0 Then
                            Exit Sub
                        End If


                        ' The kind comes from three separate text tests on column 4, and the
                        ' number is read from column 5 only inside a matching test. Kind text
                        ' other than the three leaves both values at 0 when DeleteSlip is called.
                        If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "見積" Then
                            DenpyoKbn = 1
                            DenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        End If

                        If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "納品" Then
                            DenpyoKbn = 2
                            DenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        End If

                        If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "請求" Then
                            DenpyoKbn = 3
                            DenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        End If

                        CType(Me.ActiveMdiChild, DenpyoDetailsForm).DeleteSlip(DenpyoKbn, DenpyoNo)

                End Select

            Case "frm_20_DenpyoInput"
                ' When the number box is empty, ShowInSlipList receives kind 0 and number 0
                ' rather than the editor's own kind.
                If Not CType(Me.ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text = "" Then
                    ' The kind comes from the editor's DenpyoKbn field and the number from its
                    ' text box: the same pair that OpenSelectedSlip compares to find an open
                    ' editor.
                    DenpyoKbn = CType(Me.ActiveMdiChild, DeliveryNoteForm).DenpyoKbn
                    DenpyoNo = CInt(CType(Me.ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text)
                End If

                CType(Me.ActiveMdiChild, DeliveryNoteForm).ShowInSlipList(DenpyoKbn, DenpyoNo)

            Case "frm_M02_TokuisakiDetails"
                ' The customer and item lists delete their own selection; no kind or number is
                ' passed from here.
                CType(Me.ActiveMdiChild, CustomerDetailsForm).DeleteSelected()

            Case "frm_M03_ItemDetails"
                CType(Me.ActiveMdiChild, ItemDetailsForm).DeleteSelected()

            Case "frm_M032_ItemDetail_SetInfo"
                ' The set-info window deletes through DeleteSet, which takes no arguments from
                ' this method.
                CType(Me.ActiveMdiChild, ItemDetailSetInfoForm).DeleteSet()
        End Select

    End Sub

    '******************************************************************
    '
    '　機能：表示非表示アクティブウインドウ開く
    '　引数：sender,e
    '　戻値：なし
    '
    '******************************************************************
    Private Sub NewEstimateSlip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_New_Mitumori.Click

        ' Param_Denpyo counts open editors with the same name test as OpenSelectedSlip, so the
        ' five-window cap covers new and existing slips alike.
        Dim Param_Denpyo As Integer = 0
        Dim fm As DeliveryNoteForm
        Dim i As Integer

        For i = 0 To MdiChildren.Length - 1 Step 1
            Select Case MdiChildren(i).Name
                Case "frm_20_DenpyoInput"
                    Param_Denpyo = Param_Denpyo + 1
            End Select
        Next

        ' Five or more open editors blocks the new one, so a sixth is never created from this
        ' command.
        If Param_Denpyo >= 5 Then

            MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbCrLf _
                   & vbCrLf & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End If

        'ウィンドウオープン

        fm = New DeliveryNoteForm

        ' A slip created by this command is always an estimate (kind 1) with SyoriKubun 1,
        ' and the editor gives it the next number.
        fm.Text = "見積書 - 新規作成"
        ' No DenpyoNo is set and the number box stays enabled, unlike the edit path. Val reads the
        ' empty box as 0 in OpenSelectedSlip's reuse check.
        fm.DenpyoKbn = 1
        fm.SyoriKubun = 1

        fm.MdiParent = Me	'MDI親設定
        ' The parent is assigned before Show, so the new editor counts toward the cap the next
        ' time any slip command runs.
        fm.Show()

        'ウィンドウ最大化
        fm.WindowState = FormWindowState.Normal
        ' The editor is maximized the same way as the list windows, by going to Normal first and
        ' then to Maximized.
        fm.WindowState = FormWindowState.Maximized

    End Sub

End Class
