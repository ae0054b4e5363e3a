Imports Utilities

''' <summary>
''' Customer list 得意先一覧 (TM_得意先) with a filter panel. As an MDI child it opens and deletes
''' customers and MainForm prints it; shown as a dialog with SelectButton visible it is the customer
''' picker of the slip windows.
''' </summary>
Public Class CustomerDetailsForm

    Private Shared _frm_M02_TokuisakiDetails As CustomerDetailsForm

    ''' <summary>
    ''' The open customer list window (MDI child).
    ''' </summary>
    Public Shared Property Current() As CustomerDetailsForm
        Get
            Return _frm_M02_TokuisakiDetails
        End Get
        Set(ByVal value As CustomerDetailsForm)
            _frm_M02_TokuisakiDetails = value
        End Set
    End Property

    ''' <summary>
    ''' The filter as a condition on TM_得意先 AS TM with its values written in, for the list print
    ''' in MainForm, which joins it into its own SQL text.
    ''' </summary>
    Public ReadOnly Property FilterClause() As String
        Get
            ' Mid drops the " where " that BuildWhereClause puts in front.
            Return Mid(BuildFilter(Nothing), 8)
        End Get
    End Property

    ''' <summary>
    ''' Code range, name and address conditions joined by BuildWhereClause. Each value goes to
    ''' values behind a ? mark, or is written in as a literal when values is Nothing.
    ''' </summary>
    Private Function BuildFilter(ByVal values As ArrayList) As String
        Dim conditions As New ArrayList
        Dim code As Long
        If Long.TryParse(CodeFromTextBox.Text, code) Then conditions.Add("TM.SEQ >= " & SqlValue(code, values))
        If Long.TryParse(CodeToTextBox.Text, code) Then conditions.Add("TM.SEQ <= " & SqlValue(code, values))
        If NameTextBox.Text <> "" Then conditions.Add("TM.得意先名 LIKE " & SqlValue("%" & NameTextBox.Text & "%", values))
        If AddressTextBox.Text <> "" Then
            conditions.Add("(TM.住所1 LIKE " & SqlValue("%" & AddressTextBox.Text & "%", values) & _
                           " OR TM.住所2 LIKE " & SqlValue("%" & AddressTextBox.Text & "%", values) & ")")
        End If
        Return DataHelpers.BuildWhereClause(conditions)
    End Function

    ''' <summary>
    ''' A ? mark with the value added to values; with values Nothing, the value as an SQL literal.
    ''' </summary>
    Friend Shared Function SqlValue(ByVal value As Object, ByVal values As ArrayList) As String
        If values Is Nothing Then
            If TypeOf value Is String Then Return "'" & CStr(value).Replace("'", "''") & "'"
            Return CStr(value)
        End If
        values.Add(value)
        Return "?"
    End Function

    ''' <summary>
    ''' List columns.
    ''' </summary>
    Public Sub GridView()
        Dim titles() As String = {"コード", "得意先名", "得意先名カナ", "郵便番号", "住所1", "住所2", "TEL", "FAX", "担当者"}
        Dim widths() As Integer = {70, 220, 160, 80, 240, 180, 110, 110, 100}
        CustomerListView.Columns.Clear()
        For i As Integer = 0 To titles.Length - 1
            CustomerListView.Columns.Add(titles(i), widths(i))
        Next
    End Sub

    ''' <summary>
    ''' Empties the filter boxes.
    ''' </summary>
    Public Sub SetControl()
        CodeFromTextBox.Text = ""
        CodeToTextBox.Text = ""
        NameTextBox.Text = ""
        AddressTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Prepares the window as the customer picker.
    ''' </summary>
    Public Sub InitializeForm()
        GridView()
        SetControl()
    End Sub

    ''' <summary>
    ''' Fills the list from TM_得意先 with the current filter.
    ''' </summary>
    Public Sub LoadCustomers()
        Dim values As New ArrayList
        Dim table As New DataTable
        Dim sql As String = "SELECT TM.* FROM TM_得意先 AS TM" & BuildFilter(values) & " ORDER BY TM.SEQ"

        DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, sql, values.ToArray())

        CustomerListView.BeginUpdate()
        CustomerListView.Items.Clear()
        For Each row As DataRow In table.Rows
            Dim item As New ListViewItem(Format(row("SEQ"), "000000"))
            For Each column As String In New String() {"得意先名", "得意先名カナ", "郵便番号", "住所1", "住所2", "TEL", "FAX", "担当者1"}
                item.SubItems.Add(row(column).ToString)
            Next
            item.Tag = row("SEQ")
            CustomerListView.Items.Add(item)
        Next
        CustomerListView.EndUpdate()
        CountLabel.Text = table.Rows.Count & " 件"
    End Sub

    Public Sub frm_M02_TokuisakiDetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Only the MDI window is Current; the picker is a dialog of its own.
        If Me.MdiParent IsNot Nothing Then
            Current = Me
            Me.ControlBox = False
        End If
        LoadCustomers()
    End Sub

    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        LoadCustomers()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearButton.Click
        SetControl()
        LoadCustomers()
    End Sub

    Private Sub CustomerListView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles CustomerListView.DoubleClick
        If SelectButton.Visible Then
            SelectButton_Click(sender, e)
        Else
            OpenSelected()
        End If
    End Sub

    ''' <summary>
    ''' Picker: hands the selected code to the owner's SelectedCustomerCode and closes.
    ''' </summary>
    Private Sub SelectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectButton.Click
        If CustomerListView.SelectedItems.Count = 0 Then Exit Sub
        CObj(Me.Owner).SelectedCustomerCode = CustomerListView.SelectedItems(0).Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the selected customer in CustomerDetailDialog.
    ''' </summary>
    Public Sub OpenSelected()
        If CustomerListView.SelectedItems.Count = 0 Then Exit Sub
        Dim fm As New CustomerDetailDialog
        fm.MyValue = 2
        fm.SEQ = CLng(CustomerListView.SelectedItems(0).Tag)
        fm.Owner = MainForm.Instance
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected customer from TM_得意先 (削除).
    ''' </summary>
    Public Sub DeleteSelected()
        If CustomerListView.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = CustomerListView.SelectedItems(0)
        Dim strConfirm As String = "以下の得意先情報を削除します。" & vbCrLf & "よろしいですか？" & vbCrLf & vbCrLf & _
                                   "得意先コード：" & item.Text & vbCrLf & "得意先名：" & item.SubItems(1).Text
        If MessageBox.Show(strConfirm, "得意先情報削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, "DELETE FROM TM_得意先 WHERE SEQ = ?", New Object() {item.Tag})
        LoadCustomers()
        MainMenuForm.RefreshMenuSummary()
    End Sub

    ' Shown too: Mono raises the previous child's Deactivate after a new child's first Activated.
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated, Me.Shown
        If Me.MdiParent IsNot Nothing Then SetListToolState(True)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        If Me.MdiParent IsNot Nothing Then SetListToolState(False)
    End Sub

    ''' <summary>
    ''' Main window toolbar for a master list: search panel, edit, delete and list print while
    ''' active; slip save, copy, print and line operations off.
    ''' </summary>
    Friend Shared Sub SetListToolState(ByVal active As Boolean)
        With MainForm.Instance
            .Tool_Search.Enabled = active
            .EditMenu_Search.Enabled = active
            .Tool_Edit.Enabled = active
            .EditMenu_Edit.Enabled = active
            .Tool_Delete.Enabled = active
            .EditMenu_Delete.Enabled = active
            .Tool_Print_Etc.Visible = True
            .Tool_Print_Etc.Enabled = active
            .FileMenu_Print.Enabled = active
            .Tool_Print_Denpyo.Visible = False
            .Tool_Save.Enabled = False
            .FileMenu_Save.Enabled = False
            .Tool_Copy.Enabled = False
            .FileMenu_Copy.Enabled = False
            .Tool_Grid.Enabled = False
            .EditMenu_Grid.Enabled = False
        End With
    End Sub

End Class
