Imports Sales

''' <summary>
''' Slips made, saved, listed, copied, edited, printed and deleted through the
''' running program's menus and toolbar, and the rules they rest on (numbering, totals and tax, the
''' save checks, deleting a customer's slips).
''' </summary>
Public Class SlipTests

    <Fact>
    Public Sub NewSlip_OpensAnEditorOfThatKindWithTheNextNumberAndNoMoreThanFive()
        InProgram(AddressOf NewSlipBody)
    End Sub

    ''' <summary>
    ''' Like every body here, this is Public Shared so the child process can invoke it. It runs on a
    ''' fresh database, so the first saved slip of each kind is number 1.
    ''' </summary>
    Public Shared Sub NewSlipBody()
        Dim main = StartFresh()
        ' With the invoice start number at 7, the new invoice editor shows 7.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "UPDATE TM_自社 SET 開始伝票番号_請求=? WHERE SEQ=?", New Object() {7, 1})
        Dim invoice = NewSlip(main, main.FileMenu_New_Seikyu)
        ' DenpyoKbn 3 marks an invoice, while delivery notes are kind 2 in the queries below.
        Assert.Equal(3, invoice.DenpyoKbn)
        Assert.Equal("7", invoice.txt_DenpyoNo.Text)
        ' Four more editors make five, each of them a DeliveryNoteForm whatever its kind.
        For Each item In {main.FileMenu_New_Mitumori, main.FileMenu_New_Nouhin, main.FileMenu_New_Nouhin, main.FileMenu_New_Seikyu}
            NewSlip(main, item)
        Next
        ' A sixth is refused: the count stays 5, and the message names the limit of 5.
        main.FileMenu_New_Nouhin.PerformClick()
        Pump()
        Assert.Equal(5, main.MdiChildren.OfType(Of DeliveryNoteForm)().Count())
        Assert.Contains(Messages, Function(m) m.Contains("最大5つ"))
    End Sub

    <Fact>
    Public Sub SaveSlip_WritesHeaderLinesTaxNewCustomerOnceAndTheNextNumber()
        InProgram(AddressOf SaveBody)
    End Sub

    Public Shared Sub SaveBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        main.Tool_Save.PerformClick()
        ' The first delivery note (kind 2) on a fresh database is number 1.
        Dim header = Query(main, "SELECT * FROM TT_伝票H WHERE 伝票種=? AND 伝票番号=?", 2, 1)
        ' The lines of 360 and 1,000 are taxed: 1,360 at 10 % gives 136. The 84 line is not taxed,
        ' so 小計 is 1,360 + 84 = 1,444 and the total is 1,444 + 136 = 1,580.
        Assert.Equal({1360D, 1444D, 136D, 1580D}, {"課税対象額", "小計", "消費税", "合計金額"}.Select(Function(c) CDec(header.Rows(0)(c))))
        Dim lines = Query(main, "SELECT 品名, 課税フラグ FROM TT_伝票M WHERE 伝票種=? AND 伝票番号=? ORDER BY 明細番号", 2, 1)
        ' The 非課税 line is stored with 課税フラグ 1 and the others with 0, in line order.
        Assert.Equal({"りんご:0", "なし:0", "切手:1"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)))
        ' Once number 1 is used, the company row's next delivery number is 2.
        Assert.Equal(2L, CLng(Query(main, "SELECT 開始伝票番号_納品 FROM TM_自社").Rows(0)(0)))

        ' Saved again: the customer is not added twice, the created stamp stays, the update is stamped.
        Dim created = CDate(header.Rows(0)("追加日"))
        ' Over a second passes, so a rewritten 追加日 would differ from created even at one-second
        ' resolution.
        Threading.Thread.Sleep(1100)
        main.Tool_Save.PerformClick()
        ' This reads all kind 2 headers: the second save updates the row rather than adding one.
        header = Query(main, "SELECT * FROM TT_伝票H WHERE 伝票種=?", 2)
        Assert.Equal(1, header.Rows.Count)
        Assert.Equal(created, CDate(header.Rows(0)("追加日")))
        Assert.False(IsDBNull(header.Rows(0)("更新日")))
        Dim customers = Query(main, "SELECT SEQ FROM TM_得意先")
        Assert.Equal(1, customers.Rows.Count)
        ' The header's 得意先コード points to that single customer.
        Assert.Equal(CLng(customers.Rows(0)(0)), CLng(header.Rows(0)("得意先コード")))
    End Sub

    <Fact>
    Public Sub SaveSlip_RefusesNoCustomerNameAUsedNumberAndAnOlderVersion()
        InProgram(AddressOf SaveChecksBody)
    End Sub

    Public Shared Sub SaveChecksBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        ' With no customer name, the save is refused before anything is written.
        main.Tool_Save.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("「得意先名」を入力する必要があります"))
        Assert.Equal(0, Query(main, "SELECT * FROM TT_伝票H").Rows.Count)

        FillSlip(slip, "A")
        main.Tool_Save.PerformClick()
        ' A new slip given a number already saved: refused, and OK gives it the next free number.
        Dim second = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(second, "B")
        ' The new editor would get 2, but it is given 1, already saved for A.
        second.txt_DenpyoNo.Text = "1"
        main.Tool_Save.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("すでに同一伝票番号"))
        Assert.Equal("2", second.txt_DenpyoNo.Text)
        ' The refused save left slip 1 with customer A.
        Assert.Equal("A", Query(main, "SELECT 得意先名 FROM TT_伝票H WHERE 伝票番号=?", 1).Rows(0)(0))

        ' Another PC saves slip 1 after this editor did: its next save is told of the newer version; Cancel keeps it.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "UPDATE TT_伝票H SET 件名=?, 更新日=? WHERE 伝票番号=?", New Object() {"newer", #1/1/2099#, 1})
        slip.Activate()
        Pump()
        slip.txt_Title.Text = "older"
        ' From here each box is answered Cancel, or OK where there is no Cancel, so the save is
        ' abandoned.
        Answer = DialogResult.Cancel
        main.Tool_Save.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("更新日時の新しい伝票"))
        ' 件名 keeps the other PC's value.
        Assert.Equal("newer", Query(main, "SELECT 件名 FROM TT_伝票H WHERE 伝票番号=?", 1).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub EditSlip_OpensTheSavedSlipWithItsTotalsSavesItBackAndReusesTheOpenEditor()
        InProgram(AddressOf EditBody)
    End Sub

    Public Shared Sub EditBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        main.Tool_Save.PerformClick()
        slip.Close()
        Dim editor = OpenFromList(main, 0)
        ' SyoriKubun is 2 for an editor opened from the list.
        Assert.Equal(2, editor.SyoriKubun)
        ' The grid's totals are recomputed from the loaded lines and match the saved 1,360, 1,444,
        ' 136 and 1,580.
        Assert.Equal({1360L, 1444L, 136L, 1580L}, {editor.Details_List1.KazeiKingaku, editor.Details_List1.SyoukeiKingaku, editor.Details_List1.Zeigaku, editor.Details_List1.TotalKingaku})
        Assert.Equal("非課税", editor.Details_List1(8, 2))
        ' The start number set to 10: saving the older slip 1 leaves it there.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "UPDATE TM_自社 SET 開始伝票番号_納品=? WHERE SEQ=?", New Object() {10, 1})
        editor.Details_List1(4, 0) = "4" : editor.Details_List1(7, 0) = "480"
        main.Tool_Save.PerformClick()
        Assert.Equal(1712D, CDec(Query(main, "SELECT 合計金額 FROM TT_伝票H WHERE 伝票種=? AND 伝票番号=?", 2, 1).Rows(0)(0)))
        ' Asked for the same slip again, the list brings forward the open editor.
        Assert.Same(editor, OpenFromList(main, 0))
        Assert.Equal(1, main.MdiChildren.OfType(Of DeliveryNoteForm)().Count())

        ' A new slip's quantity shows with TM_自社's decimal places (none), as it is saved and reopened.
        slip = NewSlip(main, main.FileMenu_New_Nouhin)
        ' The new slip's number 10 comes from the start number set above.
        Assert.Equal("10", slip.txt_DenpyoNo.Text)
        ' A customer name lets this slip pass the save check.
        slip.txt_TokuisakiName.Text = "端数商店"
        slip.Details_List1(3, 0) = "鉛筆" : slip.Details_List1(6, 0) = "100"
        ' Entering and then leaving the quantity cell lets the editor format 2.5 and recompute the
        ' amount, and entered records what it shows.
        slip.Details_List1.SetCurrentCell(4, 0)
        slip.Details_List1(4, 0) = "2.5"
        slip.Details_List1.SetCurrentCell(6, 0)
        Dim entered = {slip.Details_List1(4, 0), slip.Details_List1(7, 0)}
        main.Tool_Save.PerformClick()
        slip.Close()
        DenpyoDetailsForm.Current.Close()
        ' A new slip with its number box emptied is open meanwhile.
        NewSlip(main, main.FileMenu_New_Nouhin).txt_DenpyoNo.Text = ""
        ' Row 1 of the list is slip 10, after slip 1.
        editor = OpenFromList(main, 1)
        Assert.Equal("端数商店", editor.txt_TokuisakiName.Text)
        ' Reopened, the quantity and amount read exactly as they did on entry.
        Assert.Equal(entered, {editor.Details_List1(4, 0), editor.Details_List1(7, 0)})

        ' Saved again while the lines cannot be written (a trigger stands in for the failing file): the saved slip stays.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "CREATE TRIGGER failing BEFORE INSERT ON TT_伝票M BEGIN SELECT RAISE(ABORT, 'full'); END")
        editor.Details_List1(3, 0) = "万年筆"
        main.Tool_Save.PerformClick()
        ' The error message names the line being written, 0.
        Assert.Contains(Messages, Function(m) m.Contains("行番号:0"))
        ' Slip 10 still has its 鉛筆 line, since the failed save did not remove it.
        Assert.Equal({"鉛筆"}, Query(main, "SELECT 品名 FROM TT_伝票M WHERE 伝票種=? AND 伝票番号=?", 2, 10).Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub CopySlip_AsInvoiceFillsANewInvoiceWithTheNextNumberAndRefusesAnUnsavedEditor()
        InProgram(AddressOf CopyBody)
    End Sub

    Public Shared Sub CopyBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        main.Tool_Save.PerformClick()
        ' Changing the title after the save leaves the editor unsaved, so the copy is refused.
        slip.txt_Title.Text = "changed"
        main.FileMenu_Copy_Seikyu.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("編集中のデータを保存し"))
        Assert.Equal(1, main.MdiChildren.OfType(Of DeliveryNoteForm)().Count())

        main.ViewMenu_Denpyo.PerformClick()
        Pump()
        ' With no row selected (the first is selected on opening), each copy does nothing.
        DenpyoDetailsForm.Current.DetailsListView.Items(0).Selected = False
        For Each item In {main.FileMenu_Copy_Mitumori, main.FileMenu_Copy_Nouhin, main.FileMenu_Copy_Seikyu}
            item.PerformClick()
        Next
        Assert.Equal(1, main.MdiChildren.OfType(Of DeliveryNoteForm)().Count())
        DenpyoDetailsForm.Current.DetailsListView.Items(0).Selected = True
        main.FileMenu_Copy_Seikyu.PerformClick()
        Pump()
        ' The copy is an invoice (kind 3) numbered 1, the first invoice, with the source's lines
        ' and total.
        Dim copy = CType(main.ActiveMdiChild, DeliveryNoteForm)
        Assert.Equal(3, copy.DenpyoKbn)
        Assert.Equal("1", copy.txt_DenpyoNo.Text)
        Assert.Equal("切手", copy.Details_List1(3, 2))
        Assert.Equal(1580L, copy.Details_List1.TotalKingaku)
        ' Any preview that appears is closed. The unsaved copy is refused, which adds a second
        ' save-first message.
        WhenShown(Of ReportPreviewForm)(Sub(preview) preview.Close())
        main.Tool_Print_Denpyo.PerformClick()
        Assert.Equal(2, Messages.Where(Function(m) m.Contains("編集中のデータを保存し")).Count())
        main.Tool_Save.PerformClick()
        ' Saving writes invoice 1 with the copied total.
        Assert.Equal(1580D, CDec(Query(main, "SELECT 合計金額 FROM TT_伝票H WHERE 伝票種=? AND 伝票番号=?", 3, 1).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub LineOperations_InsertDeleteAndClearTheCurrentLineAndRecomputeTotals()
        InProgram(AddressOf LineBody)
    End Sub

    Public Shared Sub LineBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        Dim list = slip.Details_List1
        ' Row 1 (なし) is current, and inserting above pushes なし and 切手 down one row.
        list.SetCurrentCell(3, 1)
        main.EditMenu_Grid_SpaceInsert_Up.PerformClick()
        Assert.Equal({"りんご", "", "なし", "切手"}, Enumerable.Range(0, 4).Select(Function(r) list(3, r)))
        ' Row 1 is now the blank, and inserting below it puts a second blank at row 2.
        list.SetCurrentCell(3, 1)
        main.EditMenu_Grid_SpaceInsert_Down.PerformClick()
        Assert.Equal({"りんご", "", "", "なし"}, Enumerable.Range(0, 4).Select(Function(r) list(3, r)))
        list.SetCurrentCell(3, 1)
        ' Two deletes at row 1 remove both blanks.
        main.EditMenu_Grid_Delete.PerformClick()
        main.EditMenu_Grid_Delete.PerformClick()
        Assert.Equal({"りんご", "なし", "切手"}, Enumerable.Range(0, 3).Select(Function(r) list(3, r)))
        list.SetCurrentCell(3, 0)
        ' Clearing row 0 drops the 360 りんご line: taxed 1,000 and tax 100, plus 84 untaxed, give
        ' 1,184.
        main.EditMenu_Grid_Clear.PerformClick()
        Assert.Equal("", list(3, 0))
        Assert.Equal(1184L, list.TotalKingaku)
    End Sub

    <Fact>
    Public Sub SlipList_SearchesByDateCustomerCodeAndNameIgnoringCaseAndSortsByNumber()
        InProgram(AddressOf ListBody)
    End Sub

    Public Shared Sub ListBody()
        Dim main = StartFresh()
        ' Slips 1 and 3 are A's and fall inside the search range set below, while slip 2 is B's
        ' and dated outside it.
        For Each customer In {"A", "B", "A"}
            Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
            FillSlip(slip, customer)
            slip.dtp_DenpyoDate.Value = If(customer = "B", #1/10/2020#, #2/20/2021#)
            ' Slip 3 is given code 000001, the code the filter below searches for.
            If slip.txt_DenpyoNo.Text = "3" Then slip.txt_TokuisakiCode.Text = "000001"
            main.Tool_Save.PerformClick()
        Next
        ' A customer with no name, and a slip of it, list too.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名) VALUES (?, NULL)", New Object() {9})
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TT_伝票H (伝票種, 伝票番号, 日付, 得意先コード) VALUES (?, ?, ?, ?)", New Object() {1, 1, #1/5/2020#, 9})
        main.ViewMenu_Denpyo.PerformClick()
        Pump()
        Dim list = DenpyoDetailsForm.Current
        Assert.Equal(4, list.CustomerListView.Items.Count)
        list.DateFromPicker.Value = #2/1/2021#
        list.DateToPicker.Value = #2/28/2021#
        list.CustomerCodeTextBox.Text = "000001"
        ' Lower-case a must still match A.
        list.CustomerNameTextBox.Text = "a"
        list.OnSearchClick(list.SearchButton, EventArgs.Empty)
        Pump()
        Dim numbers = Function() list.DetailsListView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(5).Text).ToArray()
        ' Past the list's first row, only customer A passes every filter.
        Assert.Equal({"A"}, list.CustomerListView.Items.Cast(Of ListViewItem).Skip(1).Select(Function(i) i.Text))
        ' OnColumnClick is protected, so it is called by reflection, as a header click would call
        ' it.
        Dim onColumnClick = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onColumnClick.Invoke(list.DetailsListView, {New ColumnClickEventArgs(5)})
        ' Only slips 1 and 3 pass. The first click on the number column sorts them ascending, and
        ' the second sorts them descending.
        Assert.Equal({"1", "3"}, numbers())
        onColumnClick.Invoke(list.DetailsListView, {New ColumnClickEventArgs(5)})
        Assert.Equal({"3", "1"}, numbers())
    End Sub

    <Fact>
    Public Sub DeleteSlip_RemovesTheSelectedSlipAfterTheConfirmation()
        InProgram(AddressOf DeleteBody)
    End Sub

    Public Shared Sub DeleteBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        main.Tool_Save.PerformClick()
        main.ViewMenu_Denpyo.PerformClick()
        Pump()
        ' Focus on the slip rows makes Tool_Delete delete a slip, not a customer as in the next
        ' body.
        DenpyoDetailsForm.Current.DetailsListView.Focus()
        DenpyoDetailsForm.Current.DetailsListView.Items(0).Selected = True
        main.Tool_Delete.PerformClick()
        ' The confirmation is answered Yes.
        Assert.Contains(Messages, Function(m) m.Contains("以下の伝票を削除します"))
        ' The header and its lines are both gone.
        Assert.Equal(0, Query(main, "SELECT * FROM TT_伝票H").Rows.Count + Query(main, "SELECT * FROM TT_伝票M").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteCustomer_RemovesItsSlipsAndNotTheLinesOfAnotherKindWithTheSameNumber()
        InProgram(AddressOf DeleteCustomerBody)
    End Sub

    Public Shared Sub DeleteCustomerBody()
        Dim main = StartFresh()
        ' A gets delivery note 1 and B gets invoice 1: the same number in different kinds.
        FillSlip(NewSlip(main, main.FileMenu_New_Nouhin), "A")
        main.Tool_Save.PerformClick()
        FillSlip(NewSlip(main, main.FileMenu_New_Seikyu), "B")
        main.Tool_Save.PerformClick()
        main.ViewMenu_Denpyo.PerformClick()
        Pump()
        Dim list = DenpyoDetailsForm.Current
        list.CustomerListView.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "A").Selected = True
        ' Focus on the customer list makes Tool_Delete delete the selected customer along with its
        ' slips.
        list.CustomerListView.Focus()
        main.Tool_Delete.PerformClick()
        Assert.Equal({"B"}, Query(main, "SELECT 得意先名 FROM TM_得意先").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Assert.Equal(0, Query(main, "SELECT * FROM TT_伝票M WHERE 伝票種=?", 2).Rows.Count)
        ' Invoice 1's three lines stay, although their number equals the deleted delivery note's.
        Assert.Equal(3, Query(main, "SELECT * FROM TT_伝票M WHERE 伝票種=?", 3).Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintSlip_PreviewsAndPrintsEveryPageWithTheSampleMarkAndRefusesAnUnsavedEditor()
        InProgram(AddressOf PrintBody)
    End Sub

    Public Shared Sub PrintBody()
        Dim main = StartFresh()
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        FillSlip(slip, "テスト商事")
        ' The slip is not saved yet, so printing is refused.
        main.Tool_Print_Denpyo.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("編集中のデータを保存し"))
        ' Rows 3 to 19 bring the slip to 20 lines.
        For row As Integer = 3 To 19
            slip.Details_List1(3, row) = "品" & row
        Next
        main.Tool_Save.PerformClick()
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(folder)
        ' Files already there are excluded, so only this run's PDF is examined.
        Dim before = IO.Directory.GetFiles(folder)
        WhenShown(Of ReportPreviewForm)(Sub(preview)
                                            Pump()
                                            preview.PrintButton.PerformClick()
                                            preview.Close()
                                        End Sub)
        ' Printed through File›印刷 once the editor is active again after another window.
        main.MdiChildren.OfType(Of MainMenuForm)().Single().Activate() : slip.Activate() : Pump()
        main.FileMenu_Print.PerformClick()
        ' The 20 lines take two pages; printed after the preview, both come out, each with the mark.
        Dim printed As String = Nothing
        ' This waits up to 30 s for a new PDF with two marked pages.
        For wait As Integer = 1 To 60
            printed = IO.Directory.GetFiles(folder).Except(before).FirstOrDefault(Function(f) SamplePages(f) = 2)
            If printed IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(printed)
        ' In the slip list with no row selected, 印刷 shows no preview (of the slip printed before).
        main.ViewMenu_Denpyo.PerformClick() : Pump()
        DenpyoDetailsForm.Current.DetailsListView.Items(0).Selected = False
        Dim previewed As Boolean = False
        WhenShown(Of ReportPreviewForm)(Sub(preview)
                                            previewed = True
                                            preview.Close()
                                        End Sub)
        main.Tool_Print_Denpyo.PerformClick()
        Assert.False(previewed)
    End Sub

    <Fact>
    Public Sub Lookup_FillsTheCustomerFromThePickerAndTheLineFromTheItemCode()
        InProgram(AddressOf LookupBody)
    End Sub

    Public Shared Sub LookupBody()
        Dim main = StartFresh()
        ' Customer 5 has 御中 as its 敬称, which the picker must carry into the editor.
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名, 敬称) VALUES (?, ?, ?)", New Object() {5, "見本商店", "御中"})
        Utilities.DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_商品 (商品コード, 商品名, 単位, 単価, 課税フラグ) VALUES (?, ?, ?, ?, ?)", New Object() {12, "ノート", "冊", 150, 1})
        Dim slip = NewSlip(main, main.FileMenu_New_Nouhin)
        ' Back from another window, the editor's Edit›検索 serves its code box.
        main.MdiChildren.OfType(Of MainMenuForm)().Single().Activate() : slip.Activate() : Pump()
        ' With the code box focused, 検索 opens the customer picker.
        slip.txt_TokuisakiCode.Focus()
        WhenShown(Of CustomerDetailsForm)(Sub(picker)
                                              picker.CustomerListView.Items(0).Selected = True
                                              picker.SelectButton.PerformClick()
                                          End Sub)
        main.EditMenu_Search.PerformClick()
        Assert.Equal({"000005", "見本商店", "御中"}, {slip.txt_TokuisakiCode.Text, slip.txt_TokuisakiName.Text, slip.cmb_Keisyo.Text})
        ' Picking a customer makes the editor savable.
        Assert.True(main.Tool_Save.Enabled)
        slip.Details_List1.SetCurrentCell(2, 0)
        slip.Details_List1(2, 0) = "12"
        main.Tool_Search.PerformClick()
        Assert.Equal({"ノート", "冊", "150", "非課税"}, {3, 5, 6, 8}.Select(Function(c) slip.Details_List1(c, 0)))
    End Sub

    ''' <summary>Opens a new slip editor through a File›新規作成 item.</summary>
    Private Shared Function NewSlip(ByVal main As MainForm, ByVal item As ToolStripMenuItem) As DeliveryNoteForm
        item.PerformClick()
        Pump()
        Return CType(main.ActiveMdiChild, DeliveryNoteForm)
    End Function

    ''' <summary>A customer, 10 % tax and three lines, the last 非課税: 1,360 taxed, 136 tax, 1,580 in all.</summary>
    Private Shared Sub FillSlip(ByVal slip As DeliveryNoteForm, ByVal customer As String)
        slip.txt_TokuisakiName.Text = customer
        ' Zeiritu takes the rate in percent, 10 here.
        slip.Details_List1.Zeiritu = 10
        ' Each line is name, quantity, unit price and amount, written to columns 3, 4, 6 and 7.
        Dim lines = {({"りんご", "3", "120", "360"}), ({"なし", "2", "500", "1000"}), ({"切手", "1", "84", "84"})}
        For row As Integer = 0 To 2
            slip.Details_List1(3, row) = lines(row)(0)
            slip.Details_List1(4, row) = lines(row)(1)
            slip.Details_List1(6, row) = lines(row)(2)
            slip.Details_List1(7, row) = lines(row)(3)
        Next
        slip.Details_List1(8, 2) = "非課税"
        ' Totals are computed once, after every cell is set.
        slip.Details_List1.GetTotalKingaku()
    End Sub

    ''' <summary>Opens the row-th slip of the slip list with 編集.</summary>
    Private Shared Function OpenFromList(ByVal main As MainForm, ByVal row As Integer) As DeliveryNoteForm
        main.ViewMenu_Denpyo.PerformClick()
        Pump()
        ' This fails at once if the list did not become the active window.
        Assert.IsType(Of DenpyoDetailsForm)(main.ActiveMdiChild)
        DenpyoDetailsForm.Current.DetailsListView.Items(row).Selected = True
        ' 編集 opens the selected slip, or brings forward an editor already open on it.
        main.Tool_Edit.PerformClick()
        Pump()
        Return CType(main.ActiveMdiChild, DeliveryNoteForm)
    End Function

    Private Shared Function Query(ByVal main As MainForm, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        ' The values fill the query's ? placeholders in order.
        Utilities.DataHelpers.TryFillDataTable(table, main.DbConnection, sql, values)
        Return table
    End Function

    ''' <summary>The pages of a printed PDF that show the blue SAMPLE mark (drawn, so not text) at the top.</summary>
    Private Shared Function SamplePages(ByVal file As String) As Integer
        ' The process Id keeps this run's page images apart in the shared temp folder.
        Dim prefix As String = IO.Path.Combine(IO.Path.GetTempPath(), "slip" & Process.GetCurrentProcess().Id)
        ' pdftoppm renders each page at 30 dpi as prefix-N.png.
        Process.Start(New ProcessStartInfo("pdftoppm", "-r 30 -png """ & file & """ " & prefix) With {.UseShellExecute = False}).WaitForExit()
        Dim pages As Integer = 0
        For Each png As String In IO.Directory.GetFiles(IO.Path.GetTempPath(), IO.Path.GetFileName(prefix) & "-*.png")
            Using page As New Bitmap(png)
                ' A pixel counts as blue when its blue is above 200 and its red below 180.
                Dim blue = Function(x As Integer, y As Integer) page.GetPixel(x, y).B > 200 AndAlso page.GetPixel(x, y).R < 180
                ' Only the top fifth of each page is searched.
                If Enumerable.Range(0, page.Width).Any(Function(x) Enumerable.Range(0, page.Height \ 5).Any(Function(y) blue(x, y))) Then pages += 1
            End Using
            ' Each image is deleted so that later calls count only their own pages.
            IO.File.Delete(png)
        Next
        Return pages
    End Function
End Class
