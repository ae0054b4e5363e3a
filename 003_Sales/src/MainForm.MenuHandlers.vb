' Handles the main MDI window's print pages, menu commands and clipboard edits. Two PrintPage
' handlers fill a report layout, opened through Instance.PrintControl, with rows from ResultTable.
' They carry PageStartIndex and LineCursor from one page to the next, so each call resumes at the
' first row not yet printed, and both stamp a SAMPLE mark when IsLicensed is False. Most menu
' handlers forward to methods of the same class with a fresh Object and EventArgs, while the rest
' open modal dialogs or a single import child form. Print, copy, cut and paste choose their action
' by comparing the active MDI child's Name, or the active control's type name, against literal
' strings.
Imports System.Drawing.Printing

Partial Public Class MainForm
    Inherits Form

#Region "印刷関連"
    ''' <summary>
    ''' Fills one page of the customer list, at most 14 customers per page, from ResultTable
    ''' starting at PageStartIndex, then hands e.Graphics to PrintControl to render. The layout file
    ''' is reopened on every call, and fields are addressed by "**" keys with the line number
    ''' appended, such as "**得意先名3" for the third line. The print controller calls this again while
    ''' e.HasMorePages is True, so PageStartIndex and LineCursor hold the position between calls,
    ''' and nothing here sets them back to first-page values.
    ''' </summary>
    Private Sub PrintCustomerListPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentTwo.PrintPage
        Dim pageGraphics As Graphics
        Dim rowIndex As Integer
        Dim lineNo As Integer
        Dim cellText As String = ""
        rowIndex = 0
        ' lineNo starts at 1 because it is appended to field keys numbered from 1; the cutoff
        ' below stops the page after the 14th line.
        lineNo = 1
        Try
            With Instance
                .PrintControl.OpenFile(Application.StartupPath & "\Report\" & ReportFileName)
                ' LineCursor is printed as the page number and is only advanced when another page
                ' follows, so it must already hold the first page's number when printing starts.
                cellText = "Page:" & LineCursor.ToString
                .PrintControl.SetText("**Page", cellText)
                cellText = "出力日:" & Format(Now(), "yyyy/MM/dd")
                .PrintControl.SetText("**出力日", cellText)
                cellText = Trim(FilterDescription)
                .PrintControl.SetText("**条件", cellText)
                ' With 30 rows and PageStartIndex 0, the first call prints rows 0 to 13 and stops
                ' at row 14 with lineNo 15; the following calls print rows 14 to 27, then rows 28
                ' and 29.
                For rowIndex = PageStartIndex To ResultTable.Rows.Count - 1
                    ' The check runs before the row is filled, so the row that trips it is not
                    ' printed on this page; it becomes PageStartIndex and opens the next page.
                    If lineNo > 14 Then
                        PageStartIndex = rowIndex
                        LineCursor = LineCursor + 1
                        e.HasMorePages = True
                        Exit For
                    End If
                    ' SEQ is padded to six digits, so 42 prints as 000042.
                    cellText = Format(ResultTable.Rows(rowIndex)("SEQ"), "000000")
                    .PrintControl.SetText("**コード" & lineNo, cellText)
                    ' A DBNull column becomes an empty string, so the line's field is still set.
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("得意先名")), "", ResultTable.Rows(rowIndex)("得意先名"))
                    .PrintControl.SetText("**得意先名" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("得意先名カナ")), "", ResultTable.Rows(rowIndex)("得意先名カナ"))
                    .PrintControl.SetText("**得意先名カナ" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("敬称")), "", ResultTable.Rows(rowIndex)("敬称"))
                    .PrintControl.SetText("**敬称" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("代表者名")), "", ResultTable.Rows(rowIndex)("代表者名"))
                    .PrintControl.SetText("**代表者名" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("担当者1")), "", ResultTable.Rows(rowIndex)("担当者1"))
                    .PrintControl.SetText("**担当者名" & lineNo, cellText)
                    cellText = ""
                    ' The postal code field is set only when the column is not DBNull. A
                    ' 7-character code is split 3 and 4, so 1234567 prints as 123-4567; an empty
                    ' string prints empty, and any other length prints unchanged.
                    If Not IsDBNull(ResultTable.Rows(rowIndex)("郵便番号")) Then
                        If ResultTable.Rows(rowIndex)("郵便番号") <> "" Then
                            If ResultTable.Rows(rowIndex)("郵便番号").ToString.Length = 7 Then
                                cellText = Strings.Left(ResultTable.Rows(rowIndex)("郵便番号"), 3) & "-" & Strings.Right(ResultTable.Rows(rowIndex)("郵便番号"), 4)
                            Else
                                cellText = ResultTable.Rows(rowIndex)("郵便番号")
                            End If
                        End If
                        .PrintControl.SetText("**郵便番号" & lineNo, cellText)
                    End If
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("住所1")), "", ResultTable.Rows(rowIndex)("住所1"))
                    .PrintControl.SetText("**住所1_" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("住所2")), "", ResultTable.Rows(rowIndex)("住所2"))
                    .PrintControl.SetText("**住所2_" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("TEL")), "", ResultTable.Rows(rowIndex)("TEL"))
                    .PrintControl.SetText("**TEL" & lineNo, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("FAX")), "", ResultTable.Rows(rowIndex)("FAX"))
                    .PrintControl.SetText("**FAX" & lineNo, cellText)
                    lineNo = lineNo + 1
                Next
                ' If the loop ran to its end, rowIndex equals the row count and printing stops;
                ' after Exit For it is smaller, so HasMorePages stays True. With an empty table
                ' and PageStartIndex 0 the loop body never runs, rowIndex stays 0, and one page
                ' with only the header fields is printed.
                If rowIndex = ResultTable.Rows.Count Then e.HasMorePages = False
                ' Without a licence, a half-transparent red frame of 260 by 60 units at (60, 40)
                ' and the blue word SAMPLE are drawn on the page.
                If IsLicensed = False Then
                    Dim markPen As New System.Drawing.Pen(System.Drawing.Color.FromArgb(128, System.Drawing.Color.Red), 12)
                    e.Graphics.DrawRectangle(markPen, New System.Drawing.Rectangle(60, 40, 260, 60))
                    markPen.Dispose()
                    Dim markBrush As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(128, System.Drawing.Color.Blue))
                    Dim markFont As New System.Drawing.Font("Arial", 30)
                    ' An outline, as on the slips: Mono's printer Graphics places drawn text wrongly.
                    Using mark As New Drawing2D.GraphicsPath
                        ' AddString takes its size in the Graphics page units, hundredths of an
                        ' inch by default on a printer, so the 30-point font becomes 30 * 100 /
                        ' 72, about 41.7 units.
                        mark.AddString("SAMPLE", markFont.FontFamily, markFont.Style, markFont.SizeInPoints * 100 / 72, New PointF(95, 50), StringFormat.GenericDefault)
                        e.Graphics.FillPath(markBrush, mark)
                    End Using
                End If
                ' The mark is drawn on e.Graphics first, and then PrintControl.PrintPage receives
                ' that same Graphics.
                pageGraphics = e.Graphics
                .PrintControl.PrintPage(pageGraphics)
            End With
        Catch ex As Exception
            ' Any error is shown in a message box and is not passed on to the print controller.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs once before the first page of PrintDocumentThree, recording the start time and zeroing
    ''' PageNumber2.
    ''' </summary>
    Private Sub ItemListBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocumentThree.BeginPrint
        PrintStartTime = Date.Now
        PageNumber2 = 0
    End Sub
    ''' <summary>
    ''' Fills one page of the item list, with at most 50 items per page, into rows 0 to 49 of the
    ''' layout table "明細部". Each item fills columns 0 to 5: code, name, unit, price, tax type and
    ''' JAN code. Paging uses PageStartIndex and LineCursor in the same way as the customer list.
    ''' </summary>
    Private Sub PrintItemListPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentThree.PrintPage
        Dim pageGraphics As Graphics
        Dim rowIndex As Integer
        Dim lineNo As Integer
        Dim cellText As String = ""
        rowIndex = 0
        ' lineNo starts at 0 because it is used directly as the table row index.
        lineNo = 0
        Try
            With Instance
                .PrintControl.OpenFile(Application.StartupPath & "\Report\" & ReportFileName)
                cellText = "Page:" & LineCursor.ToString
                .PrintControl.SetText("**Page", cellText)
                cellText = "出力日:" & Format(Now(), "yyyy/MM/dd")
                .PrintControl.SetText("**出力日", cellText)
                cellText = Trim(FilterDescription)
                .PrintControl.SetText("**条件", cellText)
                For rowIndex = PageStartIndex To ResultTable.Rows.Count - 1
                    ' The check stops the page at lineNo 50. With 120 rows, the pages carry rows 0
                    ' to 49, 50 to 99 and 100 to 119.
                    If lineNo > 49 Then
                        PageStartIndex = rowIndex
                        LineCursor = LineCursor + 1
                        e.HasMorePages = True
                        Exit For
                    End If
                    ' 商品コード is padded to six digits, like SEQ in the customer list.
                    cellText = Format(ResultTable.Rows(rowIndex)("商品コード"), "000000")
                    .PrintControl.SetTableCellText("明細部", lineNo, 0, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("商品名")), "", ResultTable.Rows(rowIndex)("商品名"))
                    .PrintControl.SetTableCellText("明細部", lineNo, 1, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("単位")), "", ResultTable.Rows(rowIndex)("単位"))
                    .PrintControl.SetTableCellText("明細部", lineNo, 2, cellText)
                    ' The price cell is set only for a numeric, non-DBNull value. The "#,###"
                    ' format prints 1234567 as 1,234,567 and prints zero as an empty cell;
                    ' otherwise column 3 is not set for that row.
                    If Not IsDBNull(ResultTable.Rows(rowIndex)("単価")) Then
                        If IsNumeric(ResultTable.Rows(rowIndex)("単価")) Then
                            cellText = Format(ResultTable.Rows(rowIndex)("単価"), "#,###")
                            .PrintControl.SetTableCellText("明細部", lineNo, 3, cellText)
                        End If
                    End If
                    If Not IsDBNull(ResultTable.Rows(rowIndex)("課税フラグ")) Then
                        ' The flag is compared with 0 and 1 through late binding. Any other value,
                        ' like DBNull, leaves the tax cell empty.
                        Select Case ResultTable.Rows(rowIndex)("課税フラグ")
                            Case 0
                                cellText = "外税"
                            Case 1
                                cellText = "非課税"
                            Case Else
                                cellText = ""
                        End Select
                    Else
                        cellText = ""
                    End If
                    .PrintControl.SetTableCellText("明細部", lineNo, 4, cellText)
                    cellText = IIf(IsDBNull(ResultTable.Rows(rowIndex)("JANコード")), "", ResultTable.Rows(rowIndex)("JANコード"))
                    .PrintControl.SetTableCellText("明細部", lineNo, 5, cellText)
                    lineNo = lineNo + 1
                Next
                If rowIndex = ResultTable.Rows.Count Then e.HasMorePages = False
                ' The mark is drawn the same way as on the customer list.
                If IsLicensed = False Then
                    Dim markPen As New System.Drawing.Pen(System.Drawing.Color.FromArgb(128, System.Drawing.Color.Red), 12)
                    e.Graphics.DrawRectangle(markPen, New System.Drawing.Rectangle(60, 40, 260, 60))
                    markPen.Dispose()
                    Dim markBrush As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(128, System.Drawing.Color.Blue))
                    Dim markFont As New System.Drawing.Font("Arial", 30)
                    Using mark As New Drawing2D.GraphicsPath
                        mark.AddString("SAMPLE", markFont.FontFamily, markFont.Style, markFont.SizeInPoints * 100 / 72, New PointF(95, 50), StringFormat.GenericDefault)
                        e.Graphics.FillPath(markBrush, mark)
                    End Using
                End If
                pageGraphics = e.Graphics
                .PrintControl.PrintPage(pageGraphics)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "メニュー処理"
    ''' <summary>
    ''' MdiChildren returns an array built at the call, so closing forms inside the loop does not
    ''' disturb it. An exception ends the loop silently and leaves the remaining children open.
    ''' </summary>
    Public Sub CloseAllWindows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WindowsMenu_CloseAll.Click '全ウィン閉じる
        Dim frm As Form
        Try
            For Each frm In Me.MdiChildren
                frm.Close()
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This and the following menu handlers forward to a method of this class with a new Object and
    ''' EventArgs, so the target never receives the clicked menu item as sender.
    ''' </summary>
    Public Sub MenuNewEstimateSlip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Mitumori.Click
        NewEstimateSlip(New Object, New EventArgs)
    End Sub
    Public Sub MenuNewDeliveryNote_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Nouhin.Click
        NewDeliveryNote(New Object, New EventArgs)
    End Sub
    Public Sub MenuNewInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Seikyu.Click
        NewInvoice(New Object, New EventArgs)
    End Sub
    Public Sub MenuCustomerDetailDialog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Tokuisaki.Click
        ShowCustomerDetailDialog(New Object, New EventArgs)
    End Sub
    Public Sub MenuNewSingleItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Item_Soro.Click
        NewSingleItem(New Object, New EventArgs)
    End Sub
    Public Sub MenuNewSetItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_New_Item_Set.Click
        NewSetItem(New Object, New EventArgs)
    End Sub
    Private Sub MenuSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Search.Click
        SearchActiveChild(New Object, New EventArgs)
    End Sub
    Private Sub MenuDeleteSelectedEntry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Delete.Click
        DeleteSelectedEntry(New Object, New EventArgs)
    End Sub
    Private Sub MenuInsertLineUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Grid_SpaceInsert_Up.Click
        InsertLineUp(New Object, New EventArgs)
    End Sub
    Private Sub MenuInsertLineDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Grid_SpaceInsert_Down.Click
        InsertLineDown(New Object, New EventArgs)
    End Sub
    Private Sub MenuDeleteLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Grid_Delete.Click
        DeleteLine(New Object, New EventArgs)
    End Sub
    Private Sub MenuClearLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Grid_Clear.Click
        ClearLine(New Object, New EventArgs)
    End Sub
    Private Sub MenuShowMenuWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Menu.Click
        ShowMenuWindow(New Object, New EventArgs)
    End Sub
    Public Sub MenuShowSlipDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Denpyo.Click
        ShowSlipDetails(New Object, New EventArgs)
    End Sub
    Public Sub MenuCustomerDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Tokuisaki.Click
        OpenCustomerDetails(New Object, New EventArgs)
    End Sub
    Public Sub MenuItemDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Item.Click
        OpenItemDetails(New Object, New EventArgs)
    End Sub
    Public Sub MenuReceiptDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Nyukin.Click
        OpenReceiptDetails(New Object, New EventArgs)
    End Sub
    Public Sub MenuCustomerSalesSummary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Sum_TokuisakiUriSum_1.Click
        OpenCustomerSalesSummary(New Object, New EventArgs)
    End Sub
    Public Sub MenuDailySalesSummary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Sum_DayUriSum_1.Click
        OpenDailySalesSummary(New Object, New EventArgs)
    End Sub
    Public Sub MenuDailySlipSalesSummary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMenu_Sum_DayDenpyoUriSum_1.Click
        OpenDailySlipSalesSummary(New Object, New EventArgs)
    End Sub
    Private Sub MenuCopyAsEstimate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Copy_Mitumori.Click
        CopyAsEstimate(New Object, New EventArgs)
    End Sub
    Private Sub MenuCopyAsDeliveryNote_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Copy_Nouhin.Click
        CopyAsDeliveryNote(New Object, New EventArgs)
    End Sub
    Private Sub MenuCopyAsInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Copy_Seikyu.Click
        CopyAsInvoice(New Object, New EventArgs)
    End Sub
    Private Sub MenuOpenSelectedSlip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Edit.Click
        OpenSelectedSlip(New Object, New EventArgs)
    End Sub
    Public Sub MenuDatabaseUtility_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_DB_Util.Click
        ShowDatabaseUtility(New Object, New EventArgs)
    End Sub
    Public Sub MenuCompanyInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_Options.Click
        ShowCompanyInfo(New Object, New EventArgs)
    End Sub
    '閉じるボタンの処理
    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Exit.Click

        ' Exit asks for confirmation only when no MDI child is open.
        If Me.MdiChildren.Length = 0 Then
            ' On Yes, the form is disposed and End then stops the process at once.
            If MessageBox.Show("終了しますか？", "終了確認ダイアログ", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The windows are disposed first: Mono finalizes the controls still alive
                ' after closing the display at exit, and that crashes the exit.
                Me.Dispose()
                End
            End If

        Else
            ' While any child window is open, the Exit command does nothing and shows no prompt.
            Exit Sub
        End If


    End Sub
    Private Sub MenuHelpPlaceholder_Click(ByVal sender As Object, ByVal e As EventArgs)

        Exit Sub

    End Sub
    ''' <summary>
    ''' Save forwards to SaveActiveChild.
    ''' </summary>
    Private Sub MenuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Save.Click	'情報再表示
        SaveActiveChild(New Object, New EventArgs)
    End Sub
    Private Sub MenuPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu_Print.Click	'伝票情報再表示
        ' Dispatch depends on the child form's Name string, so renaming a form changes which
        ' branch runs. Forms not listed here only get the totals refresh; with no child open
        ' nothing runs.
        If Me.ActiveMdiChild Is Nothing Then Exit Sub
        ' The two slip forms go to PrintDenpyo, and the listed detail and summary forms go to
        ' OnPrintRequested.
        Select Case Me.ActiveMdiChild.Name
            Case "frm_01_DenpyoDetails", "frm_20_DenpyoInput"
                PrintDenpyo(New Object, New EventArgs)
            Case "frm_41_NyukinDetail", "frm_M02_TokuisakiDetails", _
                 "frm_M03_ItemDetails", "frm_S01_TokuisakiUriSum_1", _
                 "frm_S11_DayUriSum_1", "frm_S12_DayDenpyoUriSum_1"
                OnPrintRequested(New Object, New EventArgs)
        End Select
        ' This call also runs after either print branch.
        SaveActiveChild(New Object, New EventArgs)
    End Sub
    ''' <summary>
    ''' Each dialog is shown modally, so the handler waits until the dialog is closed.
    ''' </summary>
    Private Sub MenuSystemInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpMenu_About.Click
        Dim dlg As New SystemInfoForm
        dlg.ShowDialog()
    End Sub
    Private Sub MenuNewDatabase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_CreateDB.Click
        Dim dlg As New NewDatabaseForm
        dlg.ShowDialog()
    End Sub
    Public Sub MenuDatabaseSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_ConnectDB.Click
        Dim dlg As New DatabaseSelectForm
        dlg.ShowDialog()
    End Sub
    Private Sub MenuDatabaseDrop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_DropDB.Click
        Dim dlg As New DatabaseDropForm
        dlg.ShowDialog()
    End Sub
    Private Sub MenuBalanceList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_Import_MNSV.Click	'売掛・買掛残高一覧
        Dim dlg As New frm_S21_UrikakeZandaka
        dlg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens at most one import child: the customer import is both a menu command and a tool
    ''' command, handled here through two Handles entries.
    ''' </summary>
    Private Sub MenuImportCustomers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_Import_Text_Tokuisaki.Click, Tool_Import_Tokuisaki.Click	'テキストデータインポート
        Dim importForm As DataImportForm
        Dim child As Form

        '既に開かれていたら、それをアクティブに
        For Each child In Me.MdiChildren
            ' Any open child with this Name is activated and no new form is opened, whatever kind
            ' it was opened with, so the chosen import kind is not applied to it.
            If child.Name = "frm_M91_DataImport_Text" Then
                child.Activate()
                Exit Sub
            End If
        Next

        '新規にフォームを開く
        importForm = New DataImportForm
        importForm.MdiParent = Me
        ' ImportKind 1 goes with the customer title. The item handlers below use 2 for single
        ' items and 3 for sets.
        importForm.ImportKind = 1
        importForm.Text = "インポート - 得意先データ"
        importForm.Show()

        ' The form is set to Normal and then to Maximized after Show, so it ends maximized inside
        ' the MDI parent.
        importForm.WindowState = FormWindowState.Normal
        importForm.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub MenuImportItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsMenu_Import_Text_Item.Click, Tool_Import_Item.Click 'テキストデータインポート
        Dim importForm As DataImportForm
        Dim child As Form

        '既に開かれていたら、それをアクティブに
        For Each child In Me.MdiChildren
            If child.Name = "frm_M91_DataImport_Text" Then
                child.Activate()
                Exit Sub
            End If
        Next

        '新規にフォームを開く
        importForm = New DataImportForm
        importForm.MdiParent = Me
        ' Kind 2 is the single-item import; the existing-child check above applies to it as well.
        importForm.ImportKind = 2
        importForm.Text = "インポート - 商品データ（単品）"
        importForm.Show()

        importForm.WindowState = FormWindowState.Normal
        importForm.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub MenuImportItemSets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportSetMenuItem.Click
        Dim importForm As DataImportForm
        Dim child As Form

        '既に開かれていたら、それをアクティブに
        For Each child In Me.MdiChildren
            If child.Name = "frm_M91_DataImport_Text" Then
                child.Activate()
                Exit Sub
            End If
        Next

        '新規にフォームを開く
        importForm = New DataImportForm
        importForm.MdiParent = Me
        ' Kind 3 is the set-item import.
        importForm.ImportKind = 3
        importForm.Text = "インポート - 商品データ（セット）"
        importForm.Show()

        importForm.WindowState = FormWindowState.Normal
        importForm.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub MenuHelpTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpMenuItem.Click
        ' Opens the page Top.html inside the help file named by ContextHelp.HelpNamespace.
        Help.ShowHelp(Me, ContextHelp.HelpNamespace, "Top.html")

    End Sub
#End Region

#Region "編集処理"
    ''' <summary>
    ''' Copies the selected text of the active control in the active MDI child. Only a plain
    ''' TextBox, or the control active inside a Details_List, is handled; other controls do nothing.
    ''' </summary>
    Private Sub MenuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Copy.Click	'コピー
        If Not Me.ActiveMdiChild Is Nothing Then
            Dim activeCtl As Control
            activeCtl = Me.ActiveMdiChild.ActiveControl

            If activeCtl Is Nothing Then
                Exit Sub
            End If

            ' The match is on the exact type name, so a control derived from TextBox falls through
            ' and nothing is copied.
            Select Case activeCtl.GetType.ToString
                Case "System.Windows.Forms.TextBox"
                    ' The length check matters because Clipboard.SetText rejects an empty string.
                    If DirectCast(activeCtl, TextBox).SelectedText.Length > 0 Then
                        Clipboard.SetText(DirectCast(activeCtl, TextBox).SelectedText)
                    End If
                Case "Details_List.Details_List"
                    Dim innerCtl As Control
                    ' Inside a Details_List, the control that is active within it is cast to
                    ' TextBox.
                    innerCtl = DirectCast(activeCtl, Details_List.Details_List).ActiveControl
                    If DirectCast(innerCtl, TextBox).SelectedText.Length > 0 Then
                        Clipboard.SetText(DirectCast(innerCtl, TextBox).SelectedText)
                    End If
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Pastes clipboard text over the selection of the active text box, or at the caret when
    ''' nothing is selected, only if the control is enabled.
    ''' </summary>
    Private Sub MenuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Paste.Click     '貼付
        If Not Me.ActiveMdiChild Is Nothing Then
            Dim activeCtl As Control
            activeCtl = Me.ActiveMdiChild.ActiveControl

            If activeCtl Is Nothing Then
                Exit Sub
            End If

            Select Case activeCtl.GetType.ToString
                Case "System.Windows.Forms.TextBox"
                    ' A disabled text box is skipped, so nothing is pasted into it.
                    If activeCtl.Enabled Then
                        Dim clipData As System.Windows.Forms.IDataObject = System.Windows.Forms.Clipboard.GetDataObject()
                        '(2)クリップボード内のデータがテキストか調べる  
                        If clipData.GetDataPresent(DataFormats.Text) Then
                            ' Only CRLF pairs are removed, so multi-line text pastes as one line.
                            ' A lone CR or LF stays. The pasted text replaces the current
                            ' selection. It is read as UnicodeText: Mono hands Text out in an ANSI
                            ' code page, which turns Japanese into "?".
                            DirectCast(activeCtl, TextBox).SelectedText = clipData.GetData(DataFormats.UnicodeText).ToString.Replace(vbCrLf, "")
                        End If
                    End If
                Case "Details_List.Details_List"
                    Dim innerCtl As Control
                    innerCtl = DirectCast(activeCtl, Details_List.Details_List).ActiveControl
                    ' The inner control of a Details_List is checked for Enabled in the same way.
                    If innerCtl.Enabled Then
                        Dim innerData As System.Windows.Forms.IDataObject = System.Windows.Forms.Clipboard.GetDataObject()
                        '(2)クリップボード内のデータがテキストか調べる  
                        If innerData.GetDataPresent(DataFormats.Text) Then
                            ' The text is read as UnicodeText and CRLF pairs are removed, as in
                            ' the TextBox branch.
                            DirectCast(innerCtl, TextBox).SelectedText = innerData.GetData(DataFormats.UnicodeText).ToString.Replace(vbCrLf, "")
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Cuts the selection of the active enabled text box, or of the text box active inside a
    ''' Details_List.
    ''' </summary>
    Private Sub MenuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditMenu_Cut.Click	'切取
        If Not Me.ActiveMdiChild Is Nothing Then
            Dim activeCtl As Control
            activeCtl = Me.ActiveMdiChild.ActiveControl

            If activeCtl Is Nothing Then
                Exit Sub
            End If

            Select Case activeCtl.GetType.ToString
                Case "System.Windows.Forms.TextBox"
                    If activeCtl.Enabled Then
                        If DirectCast(activeCtl, TextBox).SelectedText.Length > 0 Then
                            ' TextBox.Cut puts the selection on the clipboard and removes it from
                            ' the box; the length check skips it when nothing is selected.
                            DirectCast(activeCtl, TextBox).Cut()
                        End If
                    End If
                Case "Details_List.Details_List"
                    Dim innerCtl As Control
                    innerCtl = DirectCast(activeCtl, Details_List.Details_List).ActiveControl
                    If innerCtl.Enabled Then
                        If DirectCast(innerCtl, TextBox).SelectedText.Length > 0 Then
                            DirectCast(innerCtl, TextBox).Cut()
                        End If
                    End If
            End Select
        End If
    End Sub
#End Region

#Region "Web, Help"
    ''' <summary>
    ''' Clicking LicenseKeyMenuItem opens frm_11_ChangeHankakuZenkaku modally.
    ''' </summary>
    Private Sub MenuZenkakuHankaku_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LicenseKeyMenuItem.Click '全角半角変換
        Dim dlg As New frm_11_ChangeHankakuZenkaku
        dlg.ShowDialog()
    End Sub
#End Region

End Class
