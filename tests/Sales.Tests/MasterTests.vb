Imports Sales

''' <summary>Customers, items, set items, company info and the customer picker.</summary>
Public Class MasterTests
    <Fact>
    Public Sub CustomerList_FiltersPrintsOpensAndDeletes()
        InProgram(AddressOf CustomerListBody)
    End Sub

    ''' <summary>
    ''' Public and Shared so ProgramRun.Main in the child process can find it by name and invoke it
    ''' without an instance.
    ''' </summary>
    Public Shared Sub CustomerListBody()
        ' StartFresh removes Config.ini and the Database folder, so every count below comes only
        ' from rows added here.
        Dim main = StartFresh()
        AddCustomer(main, 1, "大阪商店", "大阪市北区")
        AddCustomer(main, 2, "O'Neil 京都", "京都市中京区")
        ' Only customer 2 gets a TEL, so that number in the printout shows its row printed with
        ' the right-hand TEL/FAX column.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "UPDATE TM_得意先 SET TEL = ? WHERE SEQ = ?", New Object() {"075-111-2222", 2})
        AddCustomer(main, 3, "京都物産", "京都市下京区")
        main.ViewMenu_Tokuisaki.PerformClick() : Pump()
        Dim list = CType(main.ActiveMdiChild, CustomerDetailsForm)
        Assert.Equal(3, list.CustomerListView.Items.Count)
        ' Code from 2 drops customer 1, and customer 3 passes on code and address but not on the
        ' name containing O'Neil, so only 000002 is left.
        list.CodeFromTextBox.Text = "2"
        list.NameTextBox.Text = "O'Neil"
        list.AddressTextBox.Text = "京都"
        list.SearchButton.PerformClick()
        Assert.Equal({"000002"}, list.CustomerListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.True(main.Tool_Print_Etc.Enabled)
        ' The list prints on a landscape page, the TEL/FAX column at its right edge included.
        Dim printed = PrintList(main, "O'Neil")
        ' PrintList returns only the new PDF holding O'Neil, so these checks see this printout
        ' alone.
        Assert.Contains("000002", printed)
        Assert.Contains("075-111-2222", printed)
        Assert.DoesNotContain("大阪商店", printed)
        Assert.DoesNotContain("京都物産", printed)
        ' Clear must bring back all three rows: deleting the first one then leaves two in both the
        ' table and the list.
        list.ClearButton.PerformClick()
        list.CustomerListView.Items(0).Selected = True
        ' Its confirmation box gets the default Answer, Yes.
        main.Tool_Delete.PerformClick()
        Assert.Equal(2L, Utilities.DataHelpers.GetLongScalar(main.DbConnection, "SELECT COUNT(*) FROM TM_得意先"))
        Assert.Equal(2, list.CustomerListView.Items.Count)
        ' Asked for again, the open list comes forward.
        main.MdiChildren.OfType(Of MainMenuForm)().Single().Activate()
        ' With the menu window active, asking again must reuse the open list and not open a second
        ' one.
        main.ViewMenu_Tokuisaki.PerformClick() : Pump()
        Assert.Same(list, main.ActiveMdiChild)
    End Sub

    <Fact>
    Public Sub Customer_NeedsANameIsAddedAndEditedFromTheList()
        InProgram(AddressOf CustomerBody)
    End Sub

    Public Shared Sub CustomerBody()
        Dim main = StartFresh()
        ' Later runs this inside the dialog's modal loop. The first OK, with no name, raises a
        ' message box the watcher answers, and the second OK, with a name and address, saves.
        WhenShown(Of CustomerDetailDialog)(Sub(f) Later(f, Sub()
                                                               f.OkButton.PerformClick()
                                                               f.NameTextBox.Text = "山田商事"
                                                               f.Address1TextBox.Text = "東京都"
                                                               f.OkButton.PerformClick()
                                                           End Sub))
        ' The dialog is modal, so this click returns only after it closes and the asserts see the
        ' saved row.
        main.FileMenu_New_Tokuisaki.PerformClick()
        Assert.Contains("得意先名を入力してください。", Messages)
        Assert.Equal("東京都", Utilities.DataHelpers.GetFirstColumnValue(main.DbConnection, "SELECT 住所1 FROM TM_得意先"))
        Dim menu = main.MdiChildren.OfType(Of MainMenuForm)().Single()
        Assert.Equal("得意先登録数：1", menu.TokuisakiCountLabel.Text)
        main.ViewMenu_Tokuisaki.PerformClick() : Pump()
        Dim list = CType(main.ActiveMdiChild, CustomerDetailsForm)
        ' No message box is expected while editing, so this action runs straight from the watcher
        ' without Later.
        list.CustomerListView.Items(0).Selected = True
        WhenShown(Of CustomerDetailDialog)(Sub(f)
                                               f.NameTextBox.Text = "山田商事株式会社"
                                               f.OkButton.PerformClick()
                                           End Sub)
        main.Tool_Edit.PerformClick()
        Assert.Equal("山田商事株式会社", list.CustomerListView.Items(0).SubItems(1).Text)
        ' With a single customer, one row stamped with 更新日 means the edit touched it.
        Assert.Equal(1L, Utilities.DataHelpers.GetLongScalar(main.DbConnection, "SELECT COUNT(*) FROM TM_得意先 WHERE 更新日 IS NOT NULL"))
    End Sub

    <Fact>
    Public Sub ItemList_FiltersPrintsOpensAndDeletes()
        InProgram(AddressOf ItemListBody)
    End Sub

    Public Shared Sub ItemListBody()
        Dim main = StartFresh()
        For Each code In {101, 102, 103}
            ' Items 101 to 103 get the names 鉛筆101 to 鉛筆103 and the JAN codes 49101 to 49103.
            Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_商品 (商品コード, 商品名, 単価, 課税フラグ, JANコード) VALUES (?, ?, ?, 0, ?)",
                                                     New Object() {code, "鉛筆" & code, 100, "49" & code})
        Next
        main.ViewMenu_Item.PerformClick() : Pump()
        Dim list = CType(main.ActiveMdiChild, ItemDetailsForm)
        ' Code up to 102 drops 103, while 49 matches all three JAN codes, leaving 000101 and
        ' 000102.
        list.CodeToTextBox.Text = "102"
        list.JanCodeTextBox.Text = "49"
        list.SearchButton.PerformClick()
        Assert.Equal({"000101", "000102"}, list.ItemListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        ' With 102 present and 103 absent, the printout follows the filter.
        Dim printed = PrintList(main, "鉛筆101")
        Assert.Contains("鉛筆102", printed)
        Assert.DoesNotContain("鉛筆103", printed)
        list.ItemListView.Items(1).Selected = True
        WhenShown(Of OptionsDialog)(Sub(f)
                                        f.PriceTextBox.Text = "120"
                                        f.OkButton.PerformClick()
                                    End Sub)
        main.Tool_Edit.PerformClick()
        ' SubItems(3) shows the price changed in the dialog.
        Assert.Equal("120", list.ItemListView.Items(1).SubItems(3).Text)
        list.ItemListView.Items(0).Selected = True
        main.Tool_Delete.PerformClick()
        Assert.Equal({"000102"}, list.ItemListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub Item_IsAddedOnceWithAFreeNumericCode()
        InProgram(AddressOf ItemBody)
    End Sub

    Public Shared Sub ItemBody()
        Dim main = StartFresh()
        ' The first 7 is saved, x is refused as not numeric and the second 7 as already
        ' registered. Each pass registers its action again, since the watcher drops an action once
        ' it has run.
        For Each code In {"7", "x", "7"}
            WhenShown(Of OptionsDialog)(Sub(f) Later(f, Sub()
                                                        f.CodeTextBox.Text = code
                                                        f.NameTextBox.Text = "消しゴム"
                                                        f.PriceTextBox.Text = "80"
                                                        f.TaxComboBox.SelectedIndex = 1
                                                        f.OkButton.PerformClick()
                                                        ' Close ends the modal dialog whatever OK did, so
                                                        ' the menu click returns and the loop goes on.
                                                        f.Close()
                                                    End Sub))
            main.FileMenu_New_Item_Soro.PerformClick()
        Next
        ' The first recorded message is left out, and the two refusals follow in the order of the
        ' attempts.
        Assert.Equal({"商品コードを数字で入力してください。", "この商品コードは既に登録されています。"}, Messages.Skip(1))
        Dim row As New DataTable
        Utilities.DataHelpers.TryFillDataTable(row, main.DbConnection, "SELECT 商品名, 単価, 課税フラグ FROM TM_商品")
        ' Single fails if the repeated 7 was stored. The row holds the first attempt's values,
        ' with index 1 of the tax combo stored as flag 1.
        Assert.Equal("消しゴム|80|1", String.Join("|", row.Rows.Cast(Of DataRow)().Single().ItemArray))
    End Sub

    <Fact>
    Public Sub SetItem_IsSavedReopenedAndItsLinesEdited()
        InProgram(AddressOf SetItemBody)
    End Sub

    Public Shared Sub SetItemBody()
        Dim main = StartFresh()
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_商品 (商品コード, 商品名, 単位, 単価, 課税フラグ) VALUES (?, ?, ?, ?, ?)", New Object() {102, "消しゴム", "個", 80, 1})
        Dim editor = OpenSet(main)
        editor.SetCodeTextBox.Text = "500"
        ' The indexer is (column, row): row 0 gets 不要, and row 1 gets 化粧箱 with 200 in column 5.
        editor.Details_List1(2, 0) = "不要"
        editor.Details_List1(2, 1) = "化粧箱"
        editor.Details_List1(5, 1) = "200"
        ' 行削除 from the menu before any line was chosen: the first line goes.
        main.Tool_Grid_Delete.PerformClick()
        ' With the first line deleted, 化粧箱 and 200 moved up to row 0, leaving row 1 for item code
        ' 102.
        editor.Details_List1(1, 1) = "102"
        ' Tool_Search looks up the code in the current cell and fills that row's name, unit, price
        ' and tax.
        editor.Details_List1.SetCurrentCell(1, 1)
        main.Tool_Search.PerformClick()
        main.Tool_Save.PerformClick()
        editor.Close() : Pump()
        editor = OpenSet(main)
        editor.SetCodeTextBox.Focus()
        editor.SetCodeTextBox.Text = "500"
        ' Setting Modified and then moving focus to the grid acts as typing the code and leaving
        ' the box, which loads set 500 into the new editor.
        editor.SetCodeTextBox.Modified = True
        editor.Details_List1.Focus() : Pump()
        ' Row 1 holds the looked-up item, with its flag 1 shown as 非課税.
        Assert.Equal({"化粧箱", "200", "消しゴム", "個", "80", "非課税"},
                     {editor.Details_List1(2, 0), editor.Details_List1(5, 0), editor.Details_List1(2, 1), editor.Details_List1(4, 1), editor.Details_List1(5, 1), editor.Details_List1(7, 1)})
        Assert.Equal(2L, Utilities.DataHelpers.GetLongScalar(main.DbConnection, "SELECT COUNT(*) FROM TM_セット情報"))
    End Sub

    <Fact>
    Public Sub CompanyInfo_IsEditedAndShownOnTheMenuWindow()
        InProgram(AddressOf CompanyInfoBody)
    End Sub

    Public Shared Sub CompanyInfoBody()
        Dim main = StartFresh()
        ' title keeps the estimate title as first shown, which is 見積書 on a fresh start.
        Dim title As String = Nothing
        WhenShown(Of CompanyInfoDialog)(Sub(f) Later(f, Sub()
                                                            title = f.EstimateTitleTextBox.Text
                                                            f.CompanyNameTextBox.Text = "武蔵商会"
                                                            f.EstimateTitleTextBox.Text = "御見積書"
                                                            ' The kanji numeral is refused, and after the
                                                            ' watcher answers, 100 is accepted by the second OK.
                                                            f.EstimateStartTextBox.Text = "一"
                                                            f.OkButton.PerformClick()
                                                            f.EstimateStartTextBox.Text = "100"
                                                            f.OkButton.PerformClick()
                                                        End Sub))
        main.Tool_Company.PerformClick()
        Assert.Equal("見積書", title)
        Assert.Contains("数字で入力してください。", Messages)
        Dim row As New DataTable
        Utilities.DataHelpers.TryFillDataTable(row, main.DbConnection, "SELECT 自社名, 見積表題, 開始伝票番号_見積 FROM TM_自社 WHERE SEQ = ?", New Object() {1})
        Assert.Equal({"武蔵商会", "御見積書", "100"}, row.Rows(0).ItemArray.Select(Function(v) CStr(v)))
        Assert.StartsWith("武蔵商会", main.MdiChildren.OfType(Of MainMenuForm)().Single().CompanyNameLabel.Text)
        ' Nothing of the dialog is left for the finalizers, which run as the program ends: 終了 ends it cleanly.
        main.Tool_Window_Close.PerformClick() : Pump()
        ' The default Yes confirms 終了, which must end the child process with exit code 0.
        main.FileMenu_Exit.PerformClick() : Pump()
        ' Reached only if the program kept running: the exception makes Main return 1, and the
        ' fact fails.
        Throw New Exception("the program is still running after 終了 was confirmed")
    End Sub

    <Fact>
    Public Sub CustomerPicker_FillsTheSlipListsCustomerCode()
        InProgram(AddressOf PickerBody)
    End Sub

    Public Shared Sub PickerBody()
        Dim main = StartFresh()
        AddCustomer(main, 1, "大阪商店", "")
        AddCustomer(main, 2, "京都物産", "")
        main.ViewMenu_Denpyo.PerformClick() : Pump()
        Dim slips = CType(main.ActiveMdiChild, DenpyoDetailsForm)
        ' With the code box focused, Tool_Search opens the customer picker modally.
        slips.CustomerCodeTextBox.Focus()
        WhenShown(Of CustomerDetailsForm)(Sub(picker)
                                              picker.CustomerListView.Items(1).Selected = True
                                              picker.SelectButton.PerformClick()
                                          End Sub)
        main.Tool_Search.PerformClick()
        Assert.Equal("000002", slips.CustomerCodeTextBox.Text)
    End Sub

    Private Shared Sub AddCustomer(ByVal main As MainForm, ByVal seq As Integer, ByVal name As String, ByVal address As String)
        ' SEQ is the code that lists show padded to six digits.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名, 住所1) VALUES (?, ?, ?)", New Object() {seq, name, address})
    End Sub

    ''' <summary>Runs work in the dialog's own loop, where its message boxes are answered.</summary>
    Private Shared Sub Later(ByVal dialog As Form, ByVal work As MethodInvoker)
        ' BeginInvoke returns at once, so the watcher's tick ends and the work runs later from the
        ' dialog's message loop.
        dialog.BeginInvoke(work)
    End Sub

    Private Shared Function OpenSet(ByVal main As MainForm) As ItemDetailSetInfoForm
        main.FileMenu_New_Item_Set.PerformClick() : Pump()
        Return CType(main.ActiveMdiChild, ItemDetailSetInfoForm)
    End Function

    ''' <summary>Prints the active list through 印刷 and its preview; the text of the PDF that holds marker.</summary>
    Private Shared Function PrintList(ByVal main As MainForm, ByVal marker As String) As String
        ' Only PDFs written after this moment are read, so an older printout with the same marker
        ' is ignored.
        Dim since = Date.Now
        WhenShown(Of ReportPreviewForm)(Sub(preview)
                                            Pump()
                                            preview.PrintButton.PerformClick()
                                            preview.Close()
                                        End Sub)
        ' The preview is modal, so the click returns after the action closes it.
        main.Tool_Print_Etc.PerformClick()
        Return PrintedText(since, marker)
    End Function

    <Fact>
    Public Sub LookupHelpers_GiveNoValueOnShortInputOrAFailedQueryAndFocusStopsOnReadOnlyForms()
        InProgram(AddressOf LookupHelpersBody)
    End Sub

    ''' <summary>No screen calls these helpers yet: each is called as a screen would call it.</summary>
    Public Shared Sub LookupHelpersBody()
        Dim main = StartFresh()
        Assert.Equal("", Utilities.DataHelpers.GetFirstColumnValue(main.DbConnection, "SELECT 住所1 FROM TM_無い表"))
        Assert.Equal("", Utilities.DataHelpers.FormatDate("2024"))
        Dim combo As New ComboBox
        ' The item text is the name, 49 spaces and 1. With only the name in the box, the helper
        ' gives that 1.
        combo.Items.Add("大阪商店" & "1".PadLeft(50))
        combo.Text = "大阪商店"
        Assert.Equal(1, Utilities.DataHelpers.FindItemNumericValue(combo))
        Dim form As New Form With {.MdiParent = main}
        Dim first As New TextBox With {.ReadOnly = True}
        form.Controls.AddRange({first, New TextBox With {.ReadOnly = True, .Top = 30}})
        form.Show() : first.Focus() : Pump()
        Try
            Utilities.FocusHelpers.MoveFocus(form, Keys.Return)
        Catch ex As TypeLoadException ' its last step, user32's beep setting, is not in Mono's user32
        End Try
        ' With both boxes read-only, Return leaves focus on the first.
        Assert.Same(first, form.ActiveControl)
    End Sub
End Class
