Imports System.Drawing.Printing

''' <summary>
''' What the summary windows share (得意先別売上集計, 日別売上集計, 日別売上明細, 入金確認表, 売掛残高一覧):
''' the invoices they total, the customer picker, the main window's toolbar state and the list
''' printing. Sales are the invoices (伝票種 3), as MainForm opens every row of the daily slip list
''' and of the payment list as an invoice: estimates are no sale, and a delivery note is invoiced
''' later, so counting it too would count the sale twice.
''' </summary>
Friend Module SalesSummary

    ''' <summary>Rows a printed page holds in the templates' 明細部 table.</summary>
    Private Const RowsPerPage As Integer = 38

    Private WithEvents ReportDocument As New PrintDocument
    Private _reportFile As String
    Private _reportCondition As String
    Private _reportList As ListView
    Private _reportTotals As String()
    Private _reportRow As Integer
    Private _reportPage As Integer

    ''' <summary>
    ''' Invoices dated fromDate to toDate (whole days), oldest first; only those of one customer
    ''' when customerCode holds a number.
    ''' </summary>
    Public Function SelectInvoices(ByVal fromDate As Date, ByVal toDate As Date, ByVal customerCode As String) As List(Of DataRow)
        Dim invoices As New DataTable
        Dim values As New List(Of Object) From {fromDate.Date, toDate.Date.Add(New TimeSpan(23, 59, 59))}
        Dim code As Long
        Dim sql As String

        sql = "SELECT TTH.伝票番号, TTH.日付, TTH.得意先コード, TTH.得意先名, TTH.件名, " & vbCrLf
        sql &= "TTH.小計, TTH.消費税, TTH.合計金額, TTH.入金フラグ " & vbCrLf
        sql &= "FROM TT_伝票H AS TTH " & vbCrLf
        sql &= "WHERE TTH.伝票種=3 AND TTH.日付 BETWEEN ? AND ? " & vbCrLf
        If Long.TryParse(customerCode, code) Then
            sql &= "AND TTH.得意先コード=? " & vbCrLf
            values.Add(code)
        End If
        sql &= "ORDER BY TTH.日付 ASC, TTH.伝票番号 ASC"
        Utilities.DataHelpers.TryFillDataTable(invoices, MainForm.Instance.DbConnection, sql, values.ToArray())
        Return invoices.Rows.Cast(Of DataRow)().ToList()
    End Function

    ''' <summary>A money or number column as a value; an empty one counts 0.</summary>
    Public Function ColumnAmount(ByVal value As Object) As Decimal
        Return If(IsDBNull(value), 0D, CDec(value))
    End Function

    ''' <summary>A text column as text; an empty one gives "".</summary>
    Public Function ColumnText(ByVal value As Object) As String
        Return If(IsDBNull(value), "", CStr(value).Trim)
    End Function

    ''' <summary>The search conditions as they are printed in **条件.</summary>
    Public Function ConditionText(ByVal fromDate As Date, ByVal toDate As Date, ByVal customerCode As String) As String
        ConditionText = "請求日付：" & Format(fromDate, "yyyy/MM/dd") & "～" & Format(toDate, "yyyy/MM/dd")
        If customerCode <> "" Then ConditionText &= "　得意先コード：" & customerCode
    End Function

    ''' <summary>
    ''' Opens the customer list as a picker over owner. The picker writes the chosen code into
    ''' owner.SelectedCustomerCode; a code chosen goes into codeBox.
    ''' </summary>
    Public Sub SelectCustomer(ByVal owner As Object, ByVal codeBox As TextBox)
        Dim frmCustomer As New CustomerDetailsForm
        frmCustomer.Owner = owner
        frmCustomer.InitializeForm()
        frmCustomer.LoadCustomers()
        frmCustomer.SizeGripStyle = SizeGripStyle.Hide
        frmCustomer.SelectButton.Visible = True
        owner.SelectedCustomerCode = ""
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        If owner.SelectedCustomerCode <> "" Then codeBox.Text = owner.SelectedCustomerCode
    End Sub

    ''' <summary>
    ''' Puts the main window's toolbar and menu into the state of a summary window: search key on,
    ''' list printing while the list has rows, editing only where a selected slip can be opened.
    ''' With active False (Deactivate) the window's commands are turned off.
    ''' </summary>
    Public Sub ShowToolbarState(ByVal active As Boolean, ByVal canOpen As Boolean, ByVal canPrint As Boolean)
        With MainForm.Instance
            .Tool_View.Enabled = True
            .Tool_Search.Enabled = active
            .EditMenu_Search.Enabled = active
            .Tool_Save.Enabled = False
            .FileMenu_Save.Enabled = False
            .Tool_New.Visible = True
            .Tool_New.Enabled = True
            .Tool_Copy.Enabled = False
            .FileMenu_Copy.Enabled = False
            .Tool_Edit.Enabled = active And canOpen
            .EditMenu_Edit.Enabled = active And canOpen
            .Tool_Delete.Enabled = False
            .EditMenu_Delete.Enabled = False
            .Tool_Print_Denpyo.Visible = False
            .Tool_Print_Denpyo.Enabled = False
            .Tool_Print_Etc.Visible = True
            .Tool_Print_Etc.Enabled = active And canPrint
            .FileMenu_Print.Enabled = active And canPrint
            .Tool_Grid.Enabled = False
            .EditMenu_Grid.Enabled = False
            .Tool_Company.Enabled = True
            .ToolStripStatusLabel_L1.Text = ""
            .ToolStripStatusLabel_R2.Text = ""
            .ToolStripStatusLabel_R1.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Previews, then prints, the rows of list through MainForm's PrintControl with the template
    ''' Report\fileName: the list's columns in the 明細部 table, RowsPerPage rows a page, and totals
    ''' (one text a column) in the 合計部 table of the last page.
    ''' </summary>
    Public Sub PrintList(ByVal fileName As String, ByVal condition As String, ByVal list As ListView, ByVal totals As String())
        _reportFile = fileName
        _reportCondition = condition
        _reportList = list
        _reportTotals = totals

        Using wfrm_Report As New ReportPreviewForm
            wfrm_Report.Document = ReportDocument
            wfrm_Report.WindowState = FormWindowState.Maximized
            wfrm_Report.ShowDialog(MainForm.Instance)
        End Using
    End Sub

    Private Sub ReportDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles ReportDocument.BeginPrint
        _reportRow = 0
        _reportPage = 1
    End Sub

    Private Sub ReportDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles ReportDocument.PrintPage
        Dim lineNo As Integer = 0
        Dim column As Integer

        Try
            With MainForm.Instance
                .PrintControl.OpenFile(Application.StartupPath & "\Report\" & _reportFile)
                .PrintControl.SetText("**Page", "Page:" & _reportPage)
                .PrintControl.SetText("**出力日", "出力日:" & Format(Now(), "yyyy/MM/dd"))
                .PrintControl.SetText("**条件", _reportCondition)

                Do While _reportRow < _reportList.Items.Count AndAlso lineNo < RowsPerPage
                    For column = 0 To _reportList.Items(_reportRow).SubItems.Count - 1
                        .PrintControl.SetTableCellText("明細部", lineNo, column, _reportList.Items(_reportRow).SubItems(column).Text.Trim)
                    Next
                    _reportRow += 1
                    lineNo += 1
                Loop

                e.HasMorePages = _reportRow < _reportList.Items.Count
                If Not e.HasMorePages Then
                    For column = 0 To _reportTotals.Length - 1
                        .PrintControl.SetTableCellText("合計部", 0, column, _reportTotals(column))
                    Next
                End If
                _reportPage += 1

                If .IsLicensed = False Then
                    '透かし文字（見本）を挿入する
                    Dim markPen As New Pen(Color.FromArgb(128, Color.Red), 12)
                    e.Graphics.DrawRectangle(markPen, New Rectangle(60, 40, 260, 60))
                    markPen.Dispose()
                    Dim markBrush As New SolidBrush(Color.FromArgb(128, Color.Blue))
                    Dim markFont As New Font("Arial", 30)
                    e.Graphics.DrawString("SAMPLE", markFont, markBrush, 95, 50)
                End If

                .PrintControl.PrintPage(e.Graphics)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
