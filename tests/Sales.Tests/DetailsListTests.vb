''' <summary>The detail-line control hosted on a form, as the slip editor hosts it.</summary>
Public Class DetailsListTests
    ''' <summary>
    ''' The list type sets the row count: type 0 gives 50 rows and type 1 gives 25.
    ''' </summary>
    Private Shared Function Hosted(listType As Integer) As Details_List.Details_List
        Dim host As New Form()
        Dim list As New Details_List.Details_List()
        list.ListType = listType
        host.Controls.Add(list)
        host.Show()
        Return list
    End Function

    <Fact>
    Public Sub LineEntry_ListTypesHaveTheirRowCountsAndCellsReadBack()
        Dim list = Hosted(0)
        Assert.Equal(50, list.MaxRows)
        ' The indexer takes (column, row), but DetailArray is indexed by row first. So
        ' DetailArray(2)(3) is column 3 of row 2.
        list(3, 2) = "りんご"
        list(4, 2) = "3"
        Assert.Equal("りんご", list.DetailArray(2)(3))
        Assert.Equal(25, Hosted(1).MaxRows)
    End Sub

    <Fact>
    Public Sub LineEntry_QuantityAndPriceAreCheckedFormattedAndMultiplied()
        Dim list = Hosted(0)
        ' Each cell is made current before entry, so moving away from it formats it. 1200 becomes
        ' "1,200" and "2.5.0" becomes "2.5". The amount becomes 2.5 × 1200 = 3,000, shown as
        ' "3,000".
        list.SetCurrentCell(6, 0) : list(6, 0) = "1200"
        list.SetCurrentCell(4, 0) : list(4, 0) = "2.5.0"
        list.SetCurrentCell(3, 0)
        Assert.Equal({"1,200", "2.5", "3,000"}, {list(6, 0), list(4, 0), list(7, 0)})
    End Sub

    <Fact>
    Public Sub Totals_TaxOnTaxedRowsRoundedAsHowToCalcSays()
        Dim list = Hosted(0)
        Dim reported As Long
        AddHandler list.TotalKingakuChange, Sub(total) reported = total
        list.Zeiritu = 8
        list(7, 0) = "12,340"
        ' Row 1 is 非課税, so only row 0's 12,340 is taxed.
        list(7, 1) = "3,000" : list(8, 1) = "非課税"
        ' 12,340 x 8% = 987.2: floor, ceiling, half away from zero.
        Dim expected() As Long = {987, 988, 987}
        For how = 0 To 2
            list.HowToCalc = how
            Assert.Equal(expected(how), list.Zeigaku)
        Next
        ' After the loop HowToCalc is 2. Subtotal 12,340 + 3,000 = 15,340, plus tax 987, gives
        ' 16,327, and TotalKingakuChange reports the same figure.
        Assert.Equal({12340L, 15340L, 16327L, 16327L}, {list.KazeiKingaku, list.SyoukeiKingaku, list.TotalKingaku, reported})
        list.ConsumptionTax = False
        ' Clearing ConsumptionTax takes effect only when the totals are recomputed.
        list.GetTotalKingaku()
        Assert.Equal(0L, list.Zeigaku)
    End Sub

    <Fact>
    Public Sub Totals_ListType1AddsTheDiscountAndNoTax()
        Dim list = Hosted(1)
        list(6, 0) = "12,000" : list(6, 1) = "3,000"
        ' For list type 1 the discount is added as given, so 12,000 + 3,000 + (-500) = 14,500,
        ' with no tax.
        list.Discount = -500
        list.GetTotalKingaku()
        Assert.Equal(14500L, list.TotalKingaku)
    End Sub

    <Fact>
    Public Sub LineOperations_ActOnTheCurrentRowAndRecomputeTotals()
        Dim list = Hosted(0)
        Dim cell As String = ""
        AddHandler list.ColumnRowChanged, Sub(column, row) cell = column & "," & row
        For row = 0 To 2 : list(3, row) = "品" & row : list(7, row) = "100" : Next
        list.SetCurrentCell(3, 1)
        Assert.Equal("3,1", cell)
        ' Tracing row 1 as the current row: inserting below gives 品0, 品1, blank, 品2, and inserting
        ' above gives 品0, blank, 品1, blank, 品2. Deleting then leaves 品0, 品1, blank, 品2, and
        ' clearing leaves 品0, blank, blank, 品2. That is a subtotal of 2 × 100 = 200.
        list.LineInsertDown()
        list.LineInsertUp()
        list.LineDelete()
        list.LineClear()
        Assert.Equal({"品0", "", "", "品2"}, {list(3, 0), list(3, 1), list(3, 2), list(3, 3)})
        Assert.Equal(200L, list.SyoukeiKingaku)
    End Sub

    <Fact>
    Public Sub LineInsert_OnTheLastRowsBlanksTheLastRow()
        Dim list = Hosted(0)
        list(3, 49) = "末"
        list.SetCurrentCell(3, 49)
        ' Inserting on the last row pushes "末" off the end and leaves row 49 blank.
        list.LineInsertUp()
        Assert.Equal("", list(3, 49))
        list(3, 48) = "48" : list(3, 49) = "末"
        list.SetCurrentCell(3, 48)
        list.LineInsertDown()
        Assert.Equal({"48", ""}, {list(3, 48), list(3, 49)})
    End Sub

    <Fact>
    Public Sub BlankedRows_TakeTheFirstTaxClassLikeNewRows()
        Dim list = Hosted(0)
        list(8, 1) = "非課税" : list(8, 2) = "非課税"
        list.SetCurrentCell(3, 1)
        ' A blank row is given the first tax class, 外税. Traced from row 1, this gives 外税, 非課税, 外税
        ' for rows 1 to 3. After the delete, the new row 49 gets 外税 too.
        list.LineInsertDown()
        list.LineInsertUp()
        Assert.Equal({"外税", "非課税", "外税"}, {list(8, 1), list(8, 2), list(8, 3)})
        list(8, 49) = "非課税"
        list.LineDelete()
        Assert.Equal("外税", list(8, 49))
    End Sub

    <Fact>
    Public Sub ItemCodeChanged_ReportsTheValidatedCell()
        Dim list = Hosted(0)
        Dim reported As String = ""
        AddHandler list.ItemCodeChanged, Sub(column, row, code) reported = column & "," & row & "," & code
        list.SetCurrentCell(2, 4) : list(2, 4) = "42"
        list.SetCurrentCell(3, 7)
        ' The code is reported only once the cell is validated, after the focus has moved. It
        ' comes back padded to six digits.
        list.FindForm().ValidateChildren()
        Assert.Equal("2,4,000042", reported)
    End Sub
End Class
