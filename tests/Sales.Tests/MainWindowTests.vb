''' <summary>
''' The main window's own work (windows, clipboard, help menu, exit) and the menu
''' window: its summary footer and its buttons, each reaching what the matching menu item opens.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub Windows_TabActivatesWindowMenuListsThemCloseActiveAndCloseAll()
        InProgram(AddressOf WindowsBody)
    End Sub

    Public Shared Sub WindowsBody()
        Dim main = StartFresh()
        Dim menu = main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single()
        ' Pump is called after each action so the window activation is processed before the
        ' assertion.
        main.ViewMenu_Tokuisaki.PerformClick() : Pump()
        Assert.Equal("frm_M02_TokuisakiDetails", main.ActiveMdiChild.Name)
        ' The first tab is the menu window's; the window menu lists both windows.
        main.TabStrip.Refresh()
        Raise(main.TabStrip, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 15, 0))
        Pump()
        Assert.Same(menu, main.ActiveMdiChild)
        main.WindowsMenu.ShowDropDown() : Pump()
        ' Picks the window list entry for the customer list by its title ending.
        Dim listed = main.WindowsMenu.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text.EndsWith("得意先一覧"))
        listed.PerformClick() : Pump()
        Assert.Equal("frm_M02_TokuisakiDetails", main.ActiveMdiChild.Name)
        ' 閉じる closes the active window only, すべて閉じる all of them.
        main.Tool_Window_Close.PerformClick() : Pump()
        Assert.Same(menu, main.MdiChildren.Single())
        main.WindowsMenu_CloseAll.PerformClick() : Pump()
        Assert.Empty(main.MdiChildren)
        ' With no window open, File›印刷 and (left on by a closed slip list) 検索 do nothing.
        main.FileMenu_Print.PerformClick()
        main.ViewMenu_Denpyo.PerformClick() : Pump()
        main.ActiveMdiChild.Close() : Pump()
        main.Tool_Search.PerformClick()
        Assert.Empty(main.MdiChildren)
    End Sub

    <Fact>
    Public Sub Clipboard_CutPasteOnTextBoxAndCopyPasteOnDetailLine()
        InProgram(AddressOf ClipboardBody)
    End Sub

    Public Shared Sub ClipboardBody()
        Dim main = StartFresh()
        main.FileMenu_New_Mitumori.PerformClick() : Pump()
        Dim slip = CType(main.ActiveMdiChild, Sales.DeliveryNoteForm)
        slip.txt_Title.Text = "工事一式"
        slip.ActiveControl = slip.txt_Title
        slip.txt_Title.SelectAll()
        ' Cut and Paste act on the active control's selection, so ActiveControl is set before each
        ' menu click.
        main.EditMenu_Cut.PerformClick()
        Assert.Equal("", slip.txt_Title.Text)
        slip.ActiveControl = slip.txt_Bikou1
        main.EditMenu_Paste.PerformClick()
        Assert.Equal("工事一式", slip.txt_Bikou1.Text)
        ' The detail control's cells are found by name among its nested controls.
        Dim cell = CType(slip.Details_List1.Controls.Find("txt_ItemName_List_0", True).Single(), TextBox)
        cell.Text = "りんご"
        slip.ActiveControl = cell
        cell.SelectAll()
        main.EditMenu_Copy.PerformClick()
        Assert.Equal("りんご", Clipboard.GetText())
        ' Pasted lines are joined: the CR LF pairs are dropped.
        Clipboard.SetText("赤" & vbCrLf & "青")
        cell.SelectAll()
        main.EditMenu_Paste.PerformClick()
        Assert.Equal("赤青", cell.Text)
    End Sub

    <Fact>
    Public Sub HelpMenu_HelpAtTopVersionHomePageAndWidthConversion()
        InProgram(AddressOf HelpBody)
    End Sub

    Public Shared Sub HelpBody()
        Dim main = StartFresh()
        ' The start command's viewer: xchm opens the help file at Top.html.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", IO.Path.Combine(Application.StartupPath, "help-viewer.sh"))
        main.HelpMenuItem.PerformClick()
        Dim topic = "file:" & IO.Path.Combine(Application.StartupPath, "MNSV2010.chm") & "#xchm:/Top.html"
        Dim viewer As String = Nothing
        For i As Integer = 1 To 100
            viewer = IO.Directory.GetDirectories("/proc").FirstOrDefault(Function(d) IO.File.Exists(d & "/cmdline") AndAlso IO.File.ReadAllText(d & "/cmdline").Contains(topic))
            If viewer IsNot Nothing Then Exit For
            Pump(5)
        Next
        Assert.NotNull(viewer)
        Process.GetProcessById(CInt(IO.Path.GetFileName(viewer))).Kill()

        Dim version As String = ""
        WhenShown(Of Sales.SystemInfoForm)(Sub(f)
                                               version = String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                                               f.Close()
                                           End Sub)
        main.HelpMenu_About.PerformClick()
        Assert.Contains("Version " & GetType(Sales.MainForm).Assembly.GetName().Version.ToString(), version)

        ' The home page: the browser (here a recorder named in BROWSER) is asked for the URL.
        Dim browser = IO.Path.Combine(Application.StartupPath, "browser.sh")
        ' Writes a shell script that saves its first argument to a .url file. BROWSER points to
        ' it, and the old .url file is deleted so only this click can produce one.
        IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & browser & ".url""" & vbLf)
        Process.Start("chmod", "+x """ & browser & """").WaitForExit()
        IO.File.Delete(browser & ".url")
        Environment.SetEnvironmentVariable("BROWSER", browser)
        main.HomePageMenuItem.PerformClick()
        For i As Integer = 1 To 100
            If IO.File.Exists(browser & ".url") Then Exit For
            Pump(5)
        Next
        Assert.Equal("http://www.homepage.example/", IO.File.ReadAllText(browser & ".url").Trim())

        Dim wide As String = "", narrow As String = ""
        ' Converts to full width and back through the same text box. Half-width katakana must come
        ' back unchanged.
        WhenShown(Of Sales.frm_11_ChangeHankakuZenkaku)(Sub(f)
                                                            f.SourceTextBox.Text = "ABC 123 ｱｲｳ"
                                                            f.ToZenkakuButton.PerformClick()
                                                            wide = f.SourceTextBox.Text
                                                            f.ToHankakuButton.PerformClick()
                                                            narrow = f.SourceTextBox.Text
                                                            f.Close()
                                                        End Sub)
        main.LicenseKeyMenuItem.PerformClick()
        Assert.Equal("ＡＢＣ　１２３　アイウ", wide)
        Assert.Equal("ABC 123 ｱｲｳ", narrow)
    End Sub

    <Fact>
    Public Sub Exit_AskedOnlyWithNoWindowOpenThenTheProgramEnds()
        InProgram(AddressOf ExitBody)
    End Sub

    Public Shared Sub ExitBody()
        Dim main = StartFresh()
        ' Cleared so that only the prompts raised from here on are counted.
        Messages.Clear()
        ' File›終了 does nothing while a window (here the menu window) is open.
        main.FileMenu_Exit.PerformClick() : Pump()
        Assert.Empty(Messages)
        ' 閉じる closes the menu window; with no window left it asks, and No keeps the program.
        main.Tool_Window_Close.PerformClick() : Pump()
        Assert.Empty(main.MdiChildren)
        ' Answer is the reply given to the next message box. No must keep the program running.
        Answer = DialogResult.No
        main.Tool_Window_Close.PerformClick() : Pump()
        Assert.Equal({"終了しますか？"}, Messages)
        Answer = DialogResult.Yes
        main.FileMenu_Exit.PerformClick() : Pump()
        ' This line is reached only if the program went on running after the exit was confirmed.
        Throw New Exception("the program is still running after 終了 was confirmed")
    End Sub

    <Fact>
    Public Sub MenuWindow_SummaryFooterAndEachButtonOpensWhatItsMenuItemOpens()
        InProgram(AddressOf MenuWindowBody)
    End Sub

    Public Shared Sub MenuWindowBody()
        Dim main = StartFresh()
        Dim menu = main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single()
        Dim pairs = New Object()() {
            New Object() {menu.NewQuotationButton, main.FileMenu_New_Mitumori}, New Object() {menu.NewDeliveryButton, main.FileMenu_New_Nouhin},
            New Object() {menu.NewInvoiceButton, main.FileMenu_New_Seikyu}, New Object() {menu.NewCustomerButton, main.FileMenu_New_Tokuisaki},
            New Object() {menu.NewItemSingleButton, main.FileMenu_New_Item_Soro}, New Object() {menu.NewItemSetButton, main.FileMenu_New_Item_Set},
            New Object() {menu.ViewDenpyoButton, main.ViewMenu_Denpyo}, New Object() {menu.ViewCustomerButton, main.ViewMenu_Tokuisaki},
            New Object() {menu.ViewItemButton, main.ViewMenu_Item}, New Object() {menu.CustomerSalesSummaryButton, main.ViewMenu_Sum_TokuisakiUriSum_1},
            New Object() {menu.DaySalesSummaryButton, main.ViewMenu_Sum_DayUriSum_1}, New Object() {menu.DaySalesDetailButton, main.ViewMenu_Sum_DayDenpyoUriSum_1},
            New Object() {menu.DepositButton, main.ViewMenu_Nyukin}, New Object() {menu.DbUtilButton, main.ToolsMenu_DB_Util},
            New Object() {menu.CompanyInfoButton, main.ToolsMenu_Options}}
        ' Each button and its menu item must open, or bring to the front, the same window or
        ' dialog. Everything but the menu window is closed before the next pair.
        For Each pair In pairs
            Dim button = CType(pair(0), Control)
            Dim byButton = Opened(main, Sub() Raise(button, "OnClick", EventArgs.Empty))
            Dim byMenu = Opened(main, Sub() CType(pair(1), ToolStripItem).PerformClick())
            Assert.True(byButton <> "" AndAlso byButton = byMenu, button.Name & ": " & byButton & " / " & byMenu)
            For Each child In main.MdiChildren.Where(Function(f) f IsNot menu)
                child.Close()
            Next
        Next
        ' One slip of kind 1 and two of kind 3 give the footer "見積書：1  請求書：2".
        For Each row In {New Object() {1, 1}, New Object() {3, 1}, New Object() {3, 2}}
            Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TT_伝票H (伝票種, 伝票番号) VALUES (?, ?)", row)
        Next
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名) VALUES (?, ?)", {1, "山田商店"})
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "UPDATE TM_自社 SET 自社名 = ?, 代表者名 = ? WHERE SEQ = ?", {"テスト商事", "山田", 1})
        ' Showing the menu window again refreshes its footer from the data.
        main.ViewMenu_Menu.PerformClick() : Pump()
        Assert.Equal("テスト商事(0001)", menu.CompanyNameLabel.Text)
        Assert.Equal("代表者：山田", menu.DirectorNameLabel.Text)
        Assert.Equal("見積書：1  請求書：2", menu.DenpyoCountLabel.Text)
        Assert.Equal("得意先登録数：1", menu.TokuisakiCountLabel.Text)
        Assert.Equal("商品登録数：0", menu.ItemCountLabel.Text)
        Messages.Clear()
        Answer = DialogResult.No
        Raise(menu.QuitButton, "OnClick", EventArgs.Empty) : Pump()
        Assert.Equal({"終了しますか？"}, Messages)
    End Sub

    ''' <summary>
    ''' What a click opens or brings to the front from the menu window: the active window, or the
    ''' dialog (closed on showing).
    ''' </summary>
    Private Shared Function Opened(ByVal main As Sales.MainForm, ByVal click As Action) As String
        Dim shown As String = ""
        ' Records the type name and title of the dialog, then closes it so the click can return.
        Dim record As Action(Of Form) = Sub(f)
                                            shown = f.GetType().Name & " " & f.Text
                                            f.Close()
                                        End Sub
        WhenShown(Of Sales.CustomerDetailDialog)(record)
        WhenShown(Of Sales.OptionsDialog)(record)
        WhenShown(Of Sales.DatabaseUtilityForm)(record)
        WhenShown(Of Sales.CompanyInfoDialog)(record)
        Dim menu = main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single()
        ' The menu window is activated first so that any other active window afterwards must come
        ' from the click.
        menu.Activate()
        Pump()
        click()
        Pump()
        ' A window opened or activated by the click takes precedence over a recorded dialog.
        If main.ActiveMdiChild IsNot menu Then shown = main.ActiveMdiChild.GetType().Name & " " & main.ActiveMdiChild.Text
        Return shown
    End Function

    ''' <summary>Raises a control's event as a click or mouse press on it does.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        ' Looks up the protected method as declared on Control. Invoking it still runs the
        ' target's override.
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub
End Class
