Imports System.IO
Imports System.Reflection
Imports Utilities

''' <summary>
''' Text import of customers and items; new, connect and drop data file;
''' the DB utility. Then the rules they rest on: the import checks, the restart on a switched file.
''' </summary>
Public Class DataFileTests
    <Fact>
    Public Sub DataFiles_SecondFileMadeConnectedSwitchedBackAndDropped()
        ' The body is a Shared method passed by address to InProgram, as in every test of this
        ' class.
        InProgram(AddressOf DataFilesBody)
    End Sub

    Public Shared Sub DataFilesBody()
        Dim main = StartFresh()
        ' Puts one customer into the first data file so the customer count shows which file is
        ' connected.
        DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名) VALUES (?, ?)", New Object() {1, "既存"})
        ' The handler is registered before the menu click opens the form. Later posts the click,
        ' so the message box it raises can be answered.
        WhenShown(Of Sales.NewDatabaseForm)(Sub(f) Later(f, Sub() f.CreateButton.PerformClick()))
        main.ToolsMenu_CreateDB.PerformClick()
        Dim menu = main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single()
        ' The newly made file is numbered (0002) and starts with no customers.
        Assert.Contains("(0002)", menu.CompanyNameLabel.Text)
        Assert.Equal("得意先登録数：0", menu.TokuisakiCountLabel.Text)

        WhenShown(Of Sales.DatabaseSelectForm)(Sub(f)
                                                    ' Picks the first file. Connecting it must bring
                                                    ' back its one customer and record it as DefaultDB
                                                    ' in Config.ini.
                                                    f.FileList.SelectedItem = "Data0001.mdb"
                                                    Later(f, Sub() f.ConnectButton.PerformClick())
                                                End Sub)
        main.ToolsMenu_ConnectDB.PerformClick()
        Assert.Contains("(0001)", menu.CompanyNameLabel.Text)
        Assert.Equal("得意先登録数：1", menu.TokuisakiCountLabel.Text)
        Assert.Contains("DefaultDB=Data0001.mdb", File.ReadAllText(Path.Combine(Application.StartupPath, "Config.ini")))

        ' The connected file is not offered for deletion.
        Dim offered As New List(Of Object)
        WhenShown(Of Sales.DatabaseDropForm)(Sub(f)
                                                  ' Captures the offered files before deleting. The
                                                  ' connected Data0001.mdb must be absent from them.
                                                  offered.AddRange(f.FileList.Items.Cast(Of Object)())
                                                  f.FileList.SelectedItem = "Data0002.mdb"
                                                  Later(f, Sub()
                                                               f.DeleteButton.PerformClick()
                                                               f.Close()
                                                           End Sub)
                                              End Sub)
        main.ToolsMenu_DropDB.PerformClick()
        Assert.Equal(New Object() {"Data0002.mdb"}, offered.ToArray())
        ' Deleting removes the file itself from the Database folder.
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "Database", "Data0002.mdb")))
    End Sub

    <Fact>
    Public Sub Restart_ReconnectsTheDataFileWrittenToConfigIni()
        ' The first run makes and connects Data0002.mdb. The second run starts with Start rather
        ' than StartFresh, so it must reconnect the file recorded by the first run.
        InProgram(AddressOf NewFileBody)
        InProgram(AddressOf RestartBody)
    End Sub

    Public Shared Sub NewFileBody()
        Dim main = StartFresh()
        WhenShown(Of Sales.NewDatabaseForm)(Sub(f) Later(f, Sub() f.CreateButton.PerformClick()))
        main.ToolsMenu_CreateDB.PerformClick()
    End Sub

    Public Shared Sub RestartBody()
        Dim main = Start()
        Assert.Equal("Data0002.mdb", main.DataFileLabel)
        Assert.Equal(Path.Combine(Application.StartupPath, "Database"), main.DatabaseFolder)
        Assert.Contains("(0002)", main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single().CompanyNameLabel.Text)
    End Sub

    <Fact>
    Public Sub Utility_CompactsTheConnectedFileAndKeepsItsData()
        InProgram(AddressOf UtilityBody)
    End Sub

    Public Shared Sub UtilityBody()
        Dim main = StartFresh()
        Dim dataFile = Path.Combine(Application.StartupPath, "Database", "Data0001.mdb")
        ' Adds 100 rows, each with a 4,000-character address, then deletes every row but SEQ 1.
        ' The file keeps the space those rows used until it is compacted.
        For seq As Integer = 1 To 100
            DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名, 住所1) VALUES (?, ?, ?)", New Object() {seq, "得意先" & seq, New String("x"c, 4000)})
        Next
        DataHelpers.TryExecuteNonQuery(main.DbConnection, "DELETE * FROM TM_得意先 WHERE SEQ > ?", New Object() {1})
        Dim before = New FileInfo(dataFile).Length
        WhenShown(Of Sales.DatabaseUtilityForm)(Sub(f) Later(f, Sub()
                                                                     f.CompactButton.PerformClick()
                                                                     f.Close()
                                                                 End Sub))
        main.ToolsMenu_DB_Util.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("最適化が完了"))
        ' Compacting must cut the file to under a quarter of its size and must leave the one
        ' remaining row readable.
        Assert.True(New FileInfo(dataFile).Length < before \ 4)
        Dim table As New DataTable
        DataHelpers.TryFillDataTable(table, main.DbConnection, "SELECT 得意先名 FROM TM_得意先")
        Assert.Equal("得意先1", table.Rows.Cast(Of DataRow)().Single()(0))
    End Sub

    <Fact>
    Public Sub ImportCustomers_BlankNameReportedThenGoodRowsShowInTheCustomerList()
        InProgram(AddressOf ImportCustomersBody)
    End Sub

    Public Shared Sub ImportCustomersBody()
        Dim main = StartFresh()
        Dim form = OpenImport(main.ToolsMenu_Import_Text_Tokuisaki)
        Dim titles = {"得意先コード", "得意先名", "住所1"}
        ' Row 2 has a blank name, so the check fails and the report names row 0002.
        Assert.False(Check(form, "bad.csv", "101,山田商店,東京都" & vbCrLf & "102,,大阪府" & vbCrLf & "103,鈴木工業,愛知県", titles))
        Assert.Contains("得意先名未入力：あり" & vbNewLine & "0002行目", form.ConfirmBox.Text)
        ' A malformed line after the first record keeps the window on the file page.
        Assert.False(Check(form, "broken.csv", "101,山田商店,東京都" & vbCrLf & "102,""鈴木""工業,大阪府", {}))
        Assert.Same(form.ImportPanel, form.SelectFilePanel.Parent)
        ' Must keep the space inside a name, and must read a quoted field that spans a CR LF as
        ' one value. The last assertion reads that address back from the last row by SEQ.
        Assert.True(Check(form, "good.csv", "101,山田 商店,東京都" & vbCrLf & "103,鈴木工業,""愛知県" & vbCrLf & "名古屋市""", titles))
        Click(form.RunButton)
        Assert.Equal("得意先登録数：2", main.MdiChildren.OfType(Of Sales.MainMenuForm)().Single().TokuisakiCountLabel.Text)
        main.ViewMenu_Tokuisaki.PerformClick()
        Dim list = main.MdiChildren.OfType(Of Sales.CustomerDetailsForm)().Single()
        Assert.Equal({"山田 商店", "鈴木工業"}, list.CustomerListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal("愛知県" & vbCrLf & "名古屋市", DataHelpers.GetFirstColumnValue(main.DbConnection, "SELECT 住所1 FROM TM_得意先 ORDER BY SEQ DESC"))
    End Sub

    <Fact>
    Public Sub ImportItems_BlankNameReportedThenGoodRowsShowInTheItemList()
        InProgram(AddressOf ImportItemsBody)
    End Sub

    Public Shared Sub ImportItemsBody()
        Dim main = StartFresh()
        Dim form = OpenImport(main.ToolsMenu_Import_Text_Item)
        Dim titles = {"商品コード", "商品名", "単位", "単価", "税区分"}
        Assert.False(Check(form, "bad.csv", "201,りんご,個,120,0" & vbCrLf & "202,,箱,1500,0" & vbCrLf & "203,みかん,袋,380,1", titles))
        Assert.Contains("商品名未入力：あり" & vbNewLine & "0002行目", form.ConfirmBox.Text)
        Assert.True(Check(form, "good.csv", "201,りんご,個,120,0" & vbCrLf & "203,みかん,袋,380,1", titles))
        Click(form.RunButton)
        main.ViewMenu_Item.PerformClick()
        Dim list = main.MdiChildren.OfType(Of Sales.ItemDetailsForm)().Single()
        Assert.Equal({"りんご", "みかん"}, list.ItemListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
    End Sub

    ''' <summary>
    ''' The import checks: required columns mapped, codes already in the masters, a check cancelled
    ''' part way (it has not seen every row), a file with no data rows.
    ''' </summary>
    <Fact>
    Public Sub ImportChecks_RequiredColumnsMasterDuplicatesCancelAndNoRows()
        InProgram(AddressOf ImportChecksBody)
    End Sub

    Public Shared Sub ImportChecksBody()
        Dim main = StartFresh()
        ' Customer code 102 already exists, so importing 102 must be reported as a duplicate of
        ' the master.
        DataHelpers.TryExecuteNonQuery(main.DbConnection, "INSERT INTO TM_得意先 (SEQ, 得意先名) VALUES (?, ?)", New Object() {102, "既存"})
        Dim form = OpenImport(main.ToolsMenu_Import_Text_Tokuisaki)
        ' Only the code column is mapped, so the required name column is missing.
        Assert.False(Check(form, "name.csv", "101,山田商店", {"得意先コード"}))
        Assert.Contains("必須項目が選択されていません。", form.ConfirmBox.Text)

        Assert.False(Check(form, "dup.csv", "101,山田商店" & vbCrLf & "102,鈴木工業", {"得意先コード", "得意先名"}))
        Assert.Contains("得意先コード重複：あり" & vbNewLine & "0002行目：102", form.ConfirmBox.Text)

        ' Codes 200 to 259 are good rows. The last row, "999,", has a blank name. A check
        ' cancelled before reaching the last row has not seen that row, so 取込開始 must stay disabled
        ' even though no error was found.
        Dim rows = Enumerable.Range(200, 60).Select(Function(code) code & ",名" & code).ToList()
        rows.Add("999,")
        ' This is a Windows Forms timer, so Tick runs on the UI thread whenever messages are
        ' pumped. That lets it click Cancel on the check's wait window while the check runs.
        Dim canceller As New Timer With {.Interval = 1}
        AddHandler canceller.Tick, Sub()
                                       For Each wait In Application.OpenForms.OfType(Of Sales.WaitForm)().ToList()
                                           wait.CancelButton.PerformClick()
                                       Next
                                   End Sub
        Assert.False(Check(form, "many.csv", String.Join(vbCrLf, rows), {"得意先コード", "得意先名"}, canceller))

        ' A record shorter than the first has no cell for 住所1; a check that passed passes again
        ' after going back to the list and forward.
        Assert.True(Check(form, "short.csv", "101,山田商店,東京都" & vbCrLf & "103,鈴木工業", {"得意先コード", "得意先名", "住所1"}))
        Click(form.PrevButton)
        Click(form.NextButton)
        Assert.True(form.RunButton.Enabled)

        ' With the first line skipped, the only line is the header, so the file has no data rows.
        ' The check passes, but running the import reports that there is nothing to process.
        Assert.True(Check(form, "header.csv", "コード,名前", {"得意先コード", "得意先名"}, Nothing, True))
        Click(form.RunButton)
        Assert.Contains(Messages, Function(m) m.Contains("処理可能なデータが無い"))
    End Sub

    ''' <summary>Opens the import window of a Tools›インポート item (one the menu shows).</summary>
    Private Shared Function OpenImport(ByVal item As ToolStripMenuItem) As Sales.DataImportForm
        ' Available is checked first, so the test fails if the menu hides the item.
        Assert.True(item.Available)
        item.PerformClick()
        Return Sales.MainForm.Instance.MdiChildren.OfType(Of Sales.DataImportForm)().Single()
    End Function

    ''' <summary>
    ''' Goes back to the file page, picks a new Shift_JIS file with these lines, gives its columns
    ''' these titles through the header combo, runs the check (with the canceller running) and
    ''' returns whether 取込開始 is enabled.
    ''' </summary>
    Private Shared Function Check(ByVal form As Sales.DataImportForm, ByVal name As String, ByVal lines As String, ByVal titles As String(),
                                  Optional ByVal canceller As Timer = Nothing, Optional ByVal skipFirstLine As Boolean = False) As Boolean
        Dim csv = Path.Combine(Application.StartupPath, name)
        ' Writes the file in code page 932 with a trailing CR LF. The two Prev clicks move back
        ' from the check page through the column page to the file page.
        File.WriteAllText(csv, lines & vbCrLf, Text.Encoding.GetEncoding(932))
        Click(form.PrevButton)
        Click(form.PrevButton)
        form.FileNameBox.Text = csv
        Click(form.NextButton)
        ' The first-line option is set on the column page, after Next has loaded the file.
        form.FirstLineCheck.Checked = skipFirstLine
        ' Columns are clicked from index 1 up, so the list's column 0 is never given a title. Each
        ' click selects a column, and the combo then assigns it the matching title.
        For column As Integer = 1 To titles.Length
            Raise(form.CheckDataList, "OnColumnClick", New ColumnClickEventArgs(column))
            form.ColumnCombo.SelectedItem = titles(column - 1)
        Next
        If canceller IsNot Nothing Then canceller.Start()
        Click(form.NextButton)
        If canceller IsNot Nothing Then canceller.Stop()
        Return form.RunButton.Enabled
    End Function

    ''' <summary>Runs a click that shows a message box after the dialog watcher's turn, so it can answer it.</summary>
    Private Shared Sub Later(ByVal dialog As Form, ByVal click As Action)
        ' BeginInvoke queues the click on the dialog's message loop. The click therefore runs
        ' after the current handler has returned, not inside it.
        dialog.BeginInvoke(click)
    End Sub

    ''' <summary>Clicks a control as the mouse does (the CButton stand-in has no PerformClick).</summary>
    Private Shared Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(ByVal target As Control, ByVal handler As String, ByVal e As EventArgs)
        ' Searches the control's runtime type for a method whose parameter type matches e exactly.
        ' This finds inherited protected methods and picks the right overload, for example
        ' OnColumnClick(ColumnClickEventArgs).
        Dim method = target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing)
        method.Invoke(target, {e})
    End Sub
End Class
