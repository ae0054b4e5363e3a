Imports Sales

''' <summary>The sales summaries, the payment list and the receivable balance over saved slips.</summary>
Public Class SummaryTests
    <Fact>
    Public Sub Summaries_ShowAndPrintTheInvoiceTotalsOfTheRange()
        InProgram(AddressOf SummariesBody)
    End Sub

    Public Shared Sub SummariesBody()
        Dim main = StartFresh()
        ' Each call creates a new customer, so SumAlpha gets code 000001 and SumBeta gets 000002,
        ' in save order.
        Save(main, main.FileMenu_New_Seikyu, #3/1/2025#, "SumAlpha", 1000)
        Save(main, main.FileMenu_New_Seikyu, #3/2/2025#, "SumBeta", 500)
        Dim customers = Open(Of CustomerSalesSumForm)(main, main.ViewMenu_Sum_TokuisakiUriSum_1)
        ' Each row is the subitems joined by "|": the code, the name, the count 1, the amount, 0,
        ' and a total equal to the amount.
        Assert.Equal({"000001|SumAlpha|1|1,000|0|1,000", "000002|SumBeta|1|500|0|500"}, Rows(customers.lsv_Detail))
        ' The marker "000002" picks out the customer summary's PDF, which must also hold the other
        ' customer's row.
        Assert.Contains("SumAlpha", Print(main, "000002"))
        Dim days = Open(Of DailySalesSummaryForm)(main, main.ViewMenu_Sum_DayUriSum_1)
        Assert.Equal({"2025/03/01|1|1,000|0|1,000", "2025/03/02|1|500|0|500"}, Rows(days.lsv_Detail))
        ' 1,500 is 1,000 + 500, the two days together as printed.
        Assert.Contains("1,500", Print(main, "2025/03/02"))
        Dim slips = Open(Of DailySlipSalesSummaryForm)(main, main.ViewMenu_Sum_DayDenpyoUriSum_1)
        ' Row 1 is the 2025/03/02 invoice, which has slip number 2.
        Assert.Equal("2025/03/02|2|SumBeta||500|0|500", Rows(slips.lsv_Detail)(1))
        Assert.Contains("2025/03/01", Print(main, "SumBeta"))
        ' 編集 (double-click) opens the invoice in the slip editor, also while a new invoice with
        ' its number box emptied is open.
        main.FileMenu_New_Seikyu.PerformClick() : Pump()
        ' Emptying the number box of the open new invoice sets up the case under test: editing
        ' must still open the slip chosen in the list.
        CType(main.ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text = ""
        slips.Activate() : Pump()
        slips.lsv_Detail.Items(1).Selected = True
        main.Tool_Edit.PerformClick() : Pump()
        Dim editor = CType(main.ActiveMdiChild, DeliveryNoteForm)
        ' The editor must hold the second row's slip: DenpyoKbn 3, number 2, customer SumBeta.
        Assert.Equal({"3", "2", "SumBeta"}, {CStr(editor.DenpyoKbn), editor.txt_DenpyoNo.Text.Trim(), editor.txt_TokuisakiName.Text})
    End Sub

    <Fact>
    Public Sub PaymentList_ShowsPaidFlagsOpensAnInvoiceAndPrints()
        InProgram(AddressOf PaymentListBody)
    End Sub

    Public Shared Sub PaymentListBody()
        Dim main = StartFresh()
        ' In Save, paid:=True selects index 1 of cmb_Nyukin. The list shows that invoice as 済 and
        ' the unpaid one as 未.
        Save(main, main.FileMenu_New_Seikyu, #3/1/2025#, "PayAlpha", 1000, paid:=True)
        Save(main, main.FileMenu_New_Seikyu, #3/2/2025#, "PayBeta", 500)
        Dim payments = Open(Of PaymentDetailsForm)(main, main.ViewMenu_Nyukin)
        Assert.Equal({"済|2025/03/01|1|000001|PayAlpha||1,000", "未|2025/03/02|2|000002|PayBeta||500"}, Rows(payments.lsv_Detail))
        ' The footer counts only the unpaid invoice, which is 500.
        Assert.Contains("未入金額：500", payments.lbl_Footer.Text)
        Assert.Contains("2025/03/01", Print(main, "PayBeta"))
        ' The search key collapses the search panel and restores it.
        Dim search = payments.ResizeBorderContainer1
        Dim opened = search.Height
        payments.ActiveControl = payments.lsv_Detail
        main.Tool_Search.PerformClick()
        ' Once collapsed, only the header remains, allowing up to 2 pixels beyond the header
        ' height and at least 1 pixel.
        Assert.InRange(search.Height, 1, search.BorderDetails.HeaderDetails.Height + 2)
        main.Tool_Search.PerformClick()
        Assert.Equal(opened, search.Height)
        ' 編集 opens the invoice also while a new invoice with its number box emptied is open.
        main.FileMenu_New_Seikyu.PerformClick() : Pump()
        CType(main.ActiveMdiChild, DeliveryNoteForm).txt_DenpyoNo.Text = ""
        payments.Activate() : Pump()
        payments.lsv_Detail.Items(0).Selected = True
        main.Tool_Edit.PerformClick() : Pump()
        Dim editor = CType(main.ActiveMdiChild, DeliveryNoteForm)
        ' The editor takes its paid state from the saved invoice, so row 0 opens as 済.
        Assert.Equal({"PayAlpha", "済"}, {editor.txt_TokuisakiName.Text, editor.cmb_Nyukin.Text})
    End Sub

    <Fact>
    Public Sub BalanceList_ShowsTheUnpaidInvoicesPerCustomer()
        InProgram(AddressOf BalanceListBody)
    End Sub

    Public Shared Sub BalanceListBody()
        Dim main = StartFresh()
        Save(main, main.FileMenu_New_Seikyu, #3/1/2025#, "BalAlpha", 1000)
        Save(main, main.FileMenu_New_Seikyu, #3/2/2025#, "BalBeta", 500, paid:=True)
        ' Code "1" reuses customer 000001, so BalAlpha has two unpaid invoices: 1,000 + 300 =
        ' 1,300, count 2. BalBeta's invoice is paid, so BalBeta has no row.
        Save(main, main.FileMenu_New_Seikyu, #4/1/2025#, "BalAlpha", 300, code:="1")
        Dim balance As frm_S21_UrikakeZandaka = Nothing
        ' The handler is registered before the menu click that shows the window. It keeps the
        ' window for the check and closes it.
        WhenShown(Of frm_S21_UrikakeZandaka)(Sub(f)
                                                 balance = f
                                                 f.Close()
                                             End Sub)
        main.ToolsMenu_Import_MNSV.PerformClick()
        Assert.Equal({"000001|BalAlpha|2|1,300"}, Rows(balance.lsv_Detail))
    End Sub

    <Fact>
    Public Sub Rules_RangeTakesWholeDaysOnlyInvoicesAndOneRowACustomer()
        InProgram(AddressOf RulesBody)
    End Sub

    Public Shared Sub RulesBody()
        Dim main = StartFresh()
        ' 11:59:59 PM on 2/28 and 4/1 both fall outside the range, while 11:59:59 PM on 3/31 falls
        ' inside, so the range covers whole days. The 8,000 slip from the Nouhin menu is not an
        ' invoice and is left out.
        Save(main, main.FileMenu_New_Seikyu, #2/28/2025 11:59:59 PM#, "RuleOut", 1)
        Save(main, main.FileMenu_New_Seikyu, #3/1/2025#, "RuleAlpha", 1000)
        Save(main, main.FileMenu_New_Seikyu, #3/31/2025 11:59:59 PM#, "RuleAlpha2", 2000, code:="2")
        Save(main, main.FileMenu_New_Seikyu, #4/1/2025#, "RuleOut", 4, code:="1")
        Save(main, main.FileMenu_New_Nouhin, #3/10/2025#, "RuleAlpha", 8000, code:="2")
        Dim customers = Open(Of CustomerSalesSumForm)(main, main.ViewMenu_Sum_TokuisakiUriSum_1)
        ' Code "2" files RuleAlpha2 under RuleAlpha's customer 000002, giving one row with 1,000 +
        ' 2,000 = 3,000 and count 2. That row shows the name RuleAlpha2.
        Assert.Equal({"000002|RuleAlpha2|2|3,000|0|3,000"}, Rows(customers.lsv_Detail))
        ' Customer 1 has invoices only outside the range, so the filtered search returns no rows.
        customers.txt_TokuisakiCode.Text = "1"
        customers.btn_Search.PerformClick()
        Assert.Empty(Rows(customers.lsv_Detail))
        ' The payment list keeps the unpaid (1) or the paid (2) invoices.
        Save(main, main.FileMenu_New_Seikyu, #3/5/2025#, "RulePaid", 50, paid:=True)
        Dim payments = Open(Of PaymentDetailsForm)(main, main.ViewMenu_Nyukin)
        payments.cmb_Nyukin.SelectedIndex = 1
        payments.btn_Search.PerformClick()
        ' With index 1, only the two unpaid March invoices of customer 000002 remain.
        Assert.Equal({"未", "未"}, Rows(payments.lsv_Detail).Select(Function(r) r.Split("|"c)(0)))
        payments.cmb_Nyukin.SelectedIndex = 2
        payments.btn_Search.PerformClick()
        Assert.Equal({"済|2025/03/05|5|000003|RulePaid||50"}, Rows(payments.lsv_Detail))
    End Sub

    ''' <summary>Enters a slip in the menu item's editor (a new customer unless code is given) and saves it.</summary>
    Private Shared Sub Save(main As MainForm, menu As ToolStripMenuItem, day As Date, customer As String, amount As Integer, Optional code As String = "", Optional paid As Boolean = False)
        menu.PerformClick() : Pump()
        Dim editor = CType(main.ActiveMdiChild, DeliveryNoteForm)
        editor.dtp_DenpyoDate.Value = day
        editor.txt_TokuisakiCode.Text = code
        editor.txt_TokuisakiName.Text = customer
        ' Column 3 of the first detail row takes the item name and column 7 takes the amount.
        editor.Details_List1(3, 0) = "品"
        editor.Details_List1(7, 0) = CStr(amount)
        editor.cmb_Nyukin.SelectedIndex = If(paid, 1, 0)
        ' What 保存 runs (SaveActiveChild): the totals, then SaveSlip.
        editor.Details_List1.GetTotalKingaku()
        Assert.True(editor.SaveSlip(), String.Join(";", Messages))
        editor.Close() : Pump()
    End Sub

    ''' <summary>Opens the window through the menu item and shows 2025/03/01-2025/03/31.</summary>
    Private Shared Function Open(Of T As Form)(main As MainForm, menu As ToolStripMenuItem) As T
        menu.PerformClick() : Pump()
        Dim window = main.ActiveMdiChild
        ' Find searches nested controls by name, so every window opened here must have these three
        ' controls; indexing (0) throws when one is absent.
        CType(window.Controls.Find("txt_Date_From", True)(0), DateTimePicker).Value = #3/1/2025#
        CType(window.Controls.Find("txt_Date_To", True)(0), DateTimePicker).Value = #3/31/2025#
        CType(window.Controls.Find("btn_Search", True)(0), Button).PerformClick()
        Return CType(window, T)
    End Function

    Private Shared Function Rows(list As ListView) As String()
        ' The first subitem is the item's own text, so each row string starts with the first
        ' column.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Prints the active window through 印刷 and the preview's 印刷; the text of the PDF that holds marker.</summary>
    Private Shared Function Print(main As MainForm, marker As String) As String
        ' The start time and the marker are what PrintedText uses to find this print's output.
        Dim since = Now
        ' The preview handler is set before the 印刷 click that opens the preview.
        WhenShown(Of ReportPreviewForm)(Sub(f)
                                            f.PrintButton.PerformClick()
                                            f.Close()
                                        End Sub)
        main.Tool_Print_Etc.PerformClick()
        Return PrintedText(since, marker)
    End Function
End Class
