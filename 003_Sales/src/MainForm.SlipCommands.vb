' Handles the main window's menu and toolbar commands for slips and items. The slip commands
' create a DeliveryNoteForm as an MDI child and give it a DenpyoKbn of 1, 2 or 3, which the copy
' code ties to the list labels 見積, 納品 and 請求, plus SyoriKubun 1. A copy command takes its source
' type and number either from the selected row of the active DenpyoDetailsForm list or from the
' active DeliveryNoteForm, and passes them to CopyDenpyo before the new form is shown. Opening a
' slip editor is refused once five are open. Printing writes the report fields, then calls
' PrepareReport(0) and shows a modal ReportPreviewForm.
Imports System.Data.SqlClient
Imports RprtCtrl.ReportControl
Imports System.Data.OleDb
Imports MSFC02A.com.Functions

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Opens an empty delivery slip editor (DenpyoKbn 2) as an MDI child of this window, unless the
    ''' editor limit is already reached.
    ''' </summary>
    Private Sub NewDeliveryNote(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_New_Nouhin.Click
        Dim cnt As Integer = 0
        ' Counts open children by the Name "frm_20_DenpyoInput", which is the name the copy
        ' handlers cast to DeliveryNoteForm, so estimate, delivery and invoice editors all count
        ' toward one shared limit.
        For Each frmTemp As Form In Me.MdiChildren
            If frmTemp.Name = "frm_20_DenpyoInput" Then
                cnt = cnt + 1
            End If
        Next
        ' Counting runs before the new form exists, so the new form is never counted against
        ' itself. Example: with 4 editors open cnt is 4, the test fails and a fifth opens; with 5
        ' open the message shows and no form is created.
        If 5 <= cnt Then
            MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Dim frm20 As New DeliveryNoteForm
        frm20.Text = "納品書 - 新規作成"
        ' Value 2 matches the 納品 label that the copy handlers map to 2; SyoriKubun 1 is set by
        ' every slip handler in this file.
        frm20.DenpyoKbn = 2
        '新規ボタン押下
        frm20.SyoriKubun = 1
        'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
        frm20.MdiParent = Me
        '画面の再表示
        frm20.Show()
        ' Going to Normal first means the Maximized assignment is always a change of state, even
        ' when the child opens already maximized.
        frm20.WindowState = FormWindowState.Normal
        frm20.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Works exactly like NewDeliveryNote but creates an invoice editor (DenpyoKbn 3). The
    ''' five-window check is written out again here, so changing the limit means editing every copy
    ''' of it in this file.
    ''' </summary>
    Private Sub NewInvoice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_New_Seikyu.Click
        Dim cnt As Integer = 0
        For Each frmTemp As Form In Me.MdiChildren
            If frmTemp.Name = "frm_20_DenpyoInput" Then
                cnt = cnt + 1
            End If
        Next
        If 5 <= cnt Then
            MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Dim frm20 As New DeliveryNoteForm
        frm20.Text = "請求書 - 新規作成"
        frm20.DenpyoKbn = 3
        '新規ボタン押下
        frm20.SyoriKubun = 1
        'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
        frm20.MdiParent = Me
        '画面の再表示
        frm20.Show()
        frm20.WindowState = FormWindowState.Normal
        frm20.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Creates a new estimate editor (DenpyoKbn 1) filled from a source slip. The source is taken
    ''' from the selected list row or from the active editor. Any other active child matches no
    ''' case, and nothing happens.
    ''' </summary>
    Private Sub CopyAsEstimate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Copy_Mitumori.Click
        Dim intDenpyoKbn As Integer = 0
        Dim intDenpyoNo As Integer = 0

        ' Only these two child names can supply a source slip; the names decide which cast is used
        ' below.
        Select Case ActiveMdiChild.Name
            Case "frm_01_DenpyoDetails"
                'カレントページが伝票明細一覧の場合

                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count = 0 Then
                    ' With no row selected the handler returns before the limit check, so neither
                    ' the limit message nor a new form appears.
                    Exit Sub
                End If

                '選択行から複写処理に必要な情報を取得
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "見積" Then
                    intDenpyoKbn = 1 '見積伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                ' The three label tests are separate Ifs, not an ElseIf chain. When the label is
                ' none of the three, both values stay 0 and CopyDenpyo receives 0, 0.
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "納品" Then
                    intDenpyoKbn = 2 '納品伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "請求" Then
                    intDenpyoKbn = 3 '請求伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If

                ' In this branch the limit is counted after the row has been read, so a refused
                ' copy has already parsed column 5.
                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm
                ' The target type is always 1 whatever the source type is; the source type only
                ' reaches the new form through the first argument of CopyDenpyo.
                frm20.DenpyoKbn = 1
                frm20.SyoriKubun = 1
                frm20.Text = "見積書 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                ' CopyDenpyo runs after MdiParent is set and before Show, so the form already
                ' holds the copied data when it is first displayed.
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)
                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized
            ' Here the source is the editor the user is working in, not a list row.
            Case "frm_20_DenpyoInput"
                '伝票入力画面が起動されている場合　"20180619 他PO(№110)
                If CType(ActiveMdiChild, DeliveryNoteForm).IsConfirmed = True Then
                    Dim msg As String = "編集中のデータを保存し、再度実行してください。"
                    MessageBox.Show(msg, "伝票複製前確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm

                ' Read the source type and number before frm20 joins the MDI children and is
                ' shown, because showing it makes it the ActiveMdiChild. DenpyoKbn uses the
                ' same 1/2/3 scheme as the list branch, so the copy converts the source type into
                ' the type set on frm20 below.
                intDenpyoKbn = CType(ActiveMdiChild, DeliveryNoteForm).DenpyoKbn
                ' The number is parsed from the text box as it currently reads, so the text must
                ' be numeric or CInt throws.
                intDenpyoNo = CInt(CType(ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text)
                '2010/03/21 納品から見積に変更 begin
                frm20.DenpyoKbn = 1
                '2010/03/21 end
                frm20.SyoriKubun = 1
                frm20.Text = "見積書 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)

                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as CopyAsEstimate, but the new editor is a delivery slip (DenpyoKbn 2) titled as a
    ''' new delivery note.
    ''' </summary>
    Private Sub CopyAsDeliveryNote(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Copy_Nouhin.Click
        Dim intDenpyoKbn As Integer = 0
        Dim intDenpyoNo As Integer = 0

        Select Case ActiveMdiChild.Name
            Case "frm_01_DenpyoDetails"
                'カレントページが伝票明細一覧の場合

                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                '選択行から複写処理に必要な情報を取得
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "見積" Then
                    intDenpyoKbn = 1 '見積伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "納品" Then
                    intDenpyoKbn = 2 '納品伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "請求" Then
                    intDenpyoKbn = 3 '請求伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If

                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm
                ' The target type 2 is fixed. A source estimate (1) or invoice (3) is still passed
                ' to CopyDenpyo as its own type.
                frm20.DenpyoKbn = 2
                frm20.SyoriKubun = 1
                frm20.Text = "納品書 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)
                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized
            Case "frm_20_DenpyoInput"
                '伝票入力画面が起動されている場合　"20180619 他PO(№110)
                If CType(ActiveMdiChild, DeliveryNoteForm).IsConfirmed = True Then
                    Dim msg As String = "編集中のデータを保存し、再度実行してください。"
                    MessageBox.Show(msg, "伝票複製前確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm

                ' Read the source type and number before frm20 is shown and becomes the
                ' ActiveMdiChild. The source type is passed on, and the new form's DenpyoKbn
                ' decides the target type.
                intDenpyoKbn = CType(ActiveMdiChild, DeliveryNoteForm).DenpyoKbn
                intDenpyoNo = CInt(CType(ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text)
                frm20.DenpyoKbn = 2
                frm20.SyoriKubun = 1
                frm20.Text = "納品書 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                ' Both source values were read above while the old editor was still the
                ' ActiveMdiChild, so this call does not depend on which child is active.
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)

                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as the other copy handlers, but the new editor is an invoice (DenpyoKbn 3).
    ''' </summary>
    Private Sub CopyAsInvoice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Copy_Seikyu.Click
        Dim intDenpyoKbn As Integer = 0
        Dim intDenpyoNo As Integer = 0

        Select Case ActiveMdiChild.Name
            Case "frm_01_DenpyoDetails"
                'カレントページが伝票明細一覧の場合

                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count = 0 Then
                    Exit Sub
                End If

                '選択行から複写処理に必要な情報を取得
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "見積" Then
                    intDenpyoKbn = 1 '見積伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "納品" Then
                    intDenpyoKbn = 2 '納品伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "請求" Then
                    intDenpyoKbn = 3 '請求伝票
                    intDenpyoNo = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                End If

                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm

                '2010/03/21 納品から請求に変更 begin
                frm20.DenpyoKbn = 3
                '2010/03/21 end
                frm20.SyoriKubun = 1
                frm20.Text = "請求書 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)

                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized

            ' The source is the active editor. Its IsConfirmed flag, the limit and the read order
            ' are handled as in the other copy handlers.
            Case "frm_20_DenpyoInput"
                '伝票入力画面が起動されている場合　"20180619 他PO(№110)
                If CType(ActiveMdiChild, DeliveryNoteForm).IsConfirmed = True Then
                    Dim msg As String = "編集中のデータを保存し、再度実行してください。"
                    MessageBox.Show(msg, "伝票複製前確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim cnt As Integer = 0
                For Each frmTemp As Form In Me.MdiChildren
                    If frmTemp.Name = "frm_20_DenpyoInput" Then
                        cnt = cnt + 1
                    End If
                Next
                If 5 <= cnt Then
                    MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbNewLine & vbNewLine & "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                Dim frm20 As New DeliveryNoteForm

                ' These two reads must stay above frm20.Show() for the same reason given in the
                ' other copy handlers.
                intDenpyoKbn = CType(ActiveMdiChild, DeliveryNoteForm).DenpyoKbn
                intDenpyoNo = CInt(CType(ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text)
                '2010/03/21 納品から請求に変更 begin
                frm20.DenpyoKbn = 3
                '2010/03/21 end
                frm20.SyoriKubun = 1
                frm20.Text = "請求伝票 - 新規作成"

                'ﾒﾆｭｰｺﾝﾄﾛｰﾙに制御を戻す
                frm20.MdiParent = Me
                ' Receives the source editor's own DenpyoKbn, which may be 1, 2 or 3, while
                ' frm20.DenpyoKbn is already 3.
                frm20.CopyDenpyo(intDenpyoKbn, intDenpyoNo)

                '画面の再表示
                frm20.Show()
                frm20.WindowState = FormWindowState.Normal
                frm20.WindowState = FormWindowState.Maximized

        End Select
    End Sub

    ''' <summary>
    ''' Shows OptionsDialog modally with SettingMode 1. A form shown with ShowDialog is not disposed
    ''' when it closes, so the Dispose after it returns is what releases it.
    ''' </summary>
    Private Sub NewSingleItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewItemSoloMenuItem.Click
        Dim fm11 As New OptionsDialog

        fm11.SettingMode = 1
        ' Setting Owner before ShowDialog keeps the dialog in front of the main window and ties it
        ' to that window.
        fm11.Owner = Me
        fm11.ShowDialog()
        fm11.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps a single bulk item registration window. An existing one is activated instead of opening
    ''' another.
    ''' </summary>
    Private Sub NewSetItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSetMenuItem.Click
        Dim frmTemp As Form

        ' Children are matched by Name only. The first match is brought forward, and the handler
        ' returns before a second instance can be built.
        For Each frmTemp In Me.MdiChildren
            If frmTemp.Name = "frm_M032_ItemDetail_SetInfo" Then
                frmTemp.Activate()
                Exit Sub
            End If
        Next

        Dim frmItemDetailSet As New ItemDetailSetInfoForm

        ' SyoriKbn is set before MdiParent and Show, so the value is already in place when the
        ' form's Load runs during Show.
        frmItemDetailSet.SyoriKbn = 1
        frmItemDetailSet.MdiParent = Me
        frmItemDetailSet.Show()
        frmItemDetailSet.WindowState = FormWindowState.Normal
        ' Same Normal-then-Maximized step as the slip editors, so the maximize always takes
        ' effect.
        frmItemDetailSet.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The same command works in two stages. While MDI children exist it closes only the active
    ''' one. When none remain it asks whether to quit.
    ''' </summary>
    Private Sub HandleExitRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Window_Close.Click
        ' Example: with three children open, each click closes the active one if its name is
        ' handled below. The fourth click shows the exit prompt.
        If Me.MdiChildren.Length = 0 Then
            ' Only a Yes answer ends the program; No leaves the main window running.
            If MessageBox.Show("終了しますか？", "終了確認ダイアログ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The windows are disposed first: Mono finalizes the controls still alive
                ' after closing the display at exit, and that crashes the exit.
                Me.Dispose()
                End
            End If
        Else
            ' A child whose name is not listed here matches no case, so the click closes nothing.
            Select Case Me.ActiveMdiChild.Name
                Case "frm_01_DenpyoDetails"
                    'カレントページが伝票明細一覧の場合
                    CType(ActiveMdiChild, DenpyoDetailsForm).Close()

                Case "frm_20_DenpyoInput"
                    '伝票入力画面が起動されている場合
                    CType(ActiveMdiChild, DeliveryNoteForm).Close()

                ' This case has no statement, so clicking while that window is active leaves it
                ' open.
                Case "frm_41_UriageSum"
                    '売上集計が起動されている場合

                Case "frm_M02_TokuisakiDetails"
                    '得意先マスタ一覧が起動されている場合
                    CType(ActiveMdiChild, CustomerDetailsForm).Close()

                Case "frm_M03_ItemDetails"
                    '商品マスタ一覧が起動されている場合
                    CType(ActiveMdiChild, ItemDetailsForm).Close()

                Case "frm_M032_ItemDetail_SetInfo"
                    '商品一括登録が起動されている場合
                    CType(ActiveMdiChild, ItemDetailSetInfoForm).Close()

                Case "frm_S01_TokuisakiUriSum_1"
                    '得意先別売上集計が起動されている場合
                    CType(ActiveMdiChild, CustomerSalesSumForm).Close()

                Case "frm_S11_DayUriSum_1"
                    '日別売上集計が起動されている場合
                    CType(ActiveMdiChild, DailySalesSummaryForm).Close()

                Case "frm_S12_DayDenpyoUriSum_1"
                    '日別売上集計伝票別(入力年月日)が起動されている場合
                    CType(ActiveMdiChild, DailySlipSalesSummaryForm).Close()
                Case "frm_41_NyukinDetail"
                    '入金明細が起動されている場合
                    CType(ActiveMdiChild, PaymentDetailsForm).Close()
                    '2010.04.13 テキストデータインポート機能追加
                Case "frm_M91_DataImport_Text"
                    '売上伝票データ
                    CType(ActiveMdiChild, DataImportForm).Close()
                    '2010.04.13 テキストデータインポート機能追加
                Case "frm_00_Menu"
                    'カレントページが伝票入力・一覧の場合
                    CType(ActiveMdiChild, MainMenuForm).Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Prints the slip behind the active list row or the active editor. It sets the report fields,
    ''' calls PrepareReport(0) and shows the result in a modal preview.
    ''' </summary>
    Private Sub PrintDenpyo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Print_Denpyo.Click
        'プリンターの数分配列を生成
        Dim cntPrinter As Integer = 0
        ' Printers are only counted, and each installed name is written to console output. The
        ' loop doesn't pick which printer is used.
        For Each temp As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cntPrinter = cntPrinter + 1
            Console.WriteLine(temp)
        Next

        ' With no printers installed the method returns before any report field is changed.
        If cntPrinter = 0 Then
            'プリンターが存在しない場合
            MsgBox("使用可能なプリンターを取得できませんでした。" & vbNewLine & vbNewLine & "印刷処理を終了します。", MsgBoxStyle.Critical, "印刷時エラー")
            Exit Sub
        End If
        '印刷しようとしている帳票が関連帳票を印刷する帳票の場合、0を指定
        PageIndex = 0

        ' This variable only ever holds the save-request message text further down.
        Dim strReportNameTemp As String = ""
        _dateFrom = ""

        ' An active child with any other name matches no case. Execution then continues to
        ' PrepareReport with DocumentType, SlipNumber and the report file fields still holding
        ' their earlier values.
        Dim firstType As String = ActiveMdiChild.Name
        Select Case firstType
            Case "frm_01_DenpyoDetails"

                ' With no selected row nothing is printed.
                If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems.Count > 0 Then

                    ' Uses the same label-to-type mapping as the copy handlers, and also picks two
                    ' report files per type. Example: 見積 gives DocumentType 1, Report_M01.rpr and
                    ' Report_M02.rpr.
                    If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "見積" Then
                        DocumentType = 1 '見積伝票
                        SlipNumber = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        ExtraReportFile1 = "Report_M01.rpr"
                        DetailReportFile = "Report_M02.rpr"
                    End If
                    ' The label tests are independent Ifs. A label outside the three leaves all
                    ' four fields as they were.
                    If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "納品" Then
                        DocumentType = 2 '納品伝票
                        SlipNumber = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        ExtraReportFile1 = "Report_N01.rpr"
                        DetailReportFile = "Report_N02.rpr"
                    End If
                    If CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(4).Text.ToString = "請求" Then
                        DocumentType = 3 '請求伝票
                        SlipNumber = CInt(CType(Me.ActiveMdiChild, DenpyoDetailsForm).DetailsListView.SelectedItems(0).SubItems(5).Text.ToString)
                        ExtraReportFile1 = "Report_S01.rpr"
                        DetailReportFile = "Report_S02.rpr"
                    End If
                Else
                    Exit Sub
                End If

            Case "frm_20_DenpyoInput"

                ' With an empty slip number nothing is printed. A non-empty one must be numeric
                ' for CInt.
                If Not CType(ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text = "" Then
                    '見積、納品、請求伝票入力の場合
                    DocumentType = CType(ActiveMdiChild, DeliveryNoteForm).DenpyoKbn
                    SlipNumber = CInt(CType(ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text)

                    '明細フォーカスアウト時に発生する処理の実行
                    CType(ActiveMdiChild, DeliveryNoteForm).ActiveControl.Refresh()
                    CType(ActiveMdiChild, DeliveryNoteForm).Details_List1.GetTotalKingaku()
                    ' When this exit is taken, DocumentType and SlipNumber have already been
                    ' overwritten with this editor's values.
                    If CType(ActiveMdiChild, DeliveryNoteForm).IsConfirmed = True Then
                        strReportNameTemp = "編集中のデータを保存し、再度実行してください。"
                        'メッセージ表示
                        Windows.Forms.MessageBox.Show(strReportNameTemp, "伝票印刷前確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        '処理抜け
                        Exit Sub
                    End If

                    ' Example: DocumentType 2 selects Report_N01.rpr and Report_N02.rpr. A value
                    ' other than 1, 2 or 3 leaves both file fields unchanged.
                    Select Case DocumentType
                        Case 1
                            ExtraReportFile1 = "Report_M01.rpr"
                            DetailReportFile = "Report_M02.rpr"
                        Case 2
                            ExtraReportFile1 = "Report_N01.rpr"
                            DetailReportFile = "Report_N02.rpr"
                        Case 3
                            ExtraReportFile1 = "Report_S01.rpr"
                            DetailReportFile = "Report_S02.rpr"
                    End Select
                Else
                    Exit Sub
                End If
        End Select

        ' The line and page cursors are reset here, together with PageIndex above, and all of them
        ' are set before PrepareReport(0) is called.
        LineCursor = 1
        PageStartIndex = 0

        ' Called once, with 0, before the preview form exists. Everything this method supplies to
        ' it is assigned above.
        Call PrepareReport(0)

        ' The Finally disposes the preview even if showing it throws. A form shown with ShowDialog
        ' is not disposed when it closes.
        Dim ff20 As New ReportPreviewForm
        Try
            ' The preview displays PrintDocumentOne, which is the same document object shared
            ' through this class rather than one created here.
            ff20.Document = PrintDocumentOne
            '全画面表示
            ff20.WindowState = FormWindowState.Maximized
            'モーダルな画面として表示
            ff20.ShowDialog(Me)
        Finally
            If Not ff20 Is Nothing Then
                ff20.Dispose()
            End If
        End Try

    End Sub


End Class
