Imports Utilities

''' <summary>
''' Item list 商品一覧 (TM_商品) with a filter panel: opens and deletes items, and MainForm prints
''' it.
''' </summary>
Public Class ItemDetailsForm

    Private Shared _frm_M03_ItemDetails As ItemDetailsForm

    ''' <summary>
    ''' The open item list window (MDI child).
    ''' </summary>
    Public Shared Property Current() As ItemDetailsForm
        Get
            Return _frm_M03_ItemDetails
        End Get
        Set(ByVal value As ItemDetailsForm)
            _frm_M03_ItemDetails = value
        End Set
    End Property

    ''' <summary>
    ''' The filter as a condition on TM_商品 AS TM with its values written in, for the list print in
    ''' MainForm.
    ''' </summary>
    Public ReadOnly Property FilterClause() As String
        Get
            ' Mid drops the " where " that BuildWhereClause puts in front.
            Return Mid(BuildFilter(Nothing), 8)
        End Get
    End Property

    ''' <summary>
    ''' Code range, name and JAN conditions; values as in CustomerDetailsForm.BuildFilter.
    ''' </summary>
    Private Function BuildFilter(ByVal values As ArrayList) As String
        Dim conditions As New ArrayList
        Dim code As Long
        If Long.TryParse(CodeFromTextBox.Text, code) Then conditions.Add("TM.商品コード >= " & CustomerDetailsForm.SqlValue(code, values))
        If Long.TryParse(CodeToTextBox.Text, code) Then conditions.Add("TM.商品コード <= " & CustomerDetailsForm.SqlValue(code, values))
        If NameTextBox.Text <> "" Then conditions.Add("TM.商品名 LIKE " & CustomerDetailsForm.SqlValue("%" & NameTextBox.Text & "%", values))
        If JanCodeTextBox.Text <> "" Then conditions.Add("TM.JANコード LIKE " & CustomerDetailsForm.SqlValue("%" & JanCodeTextBox.Text & "%", values))
        Return DataHelpers.BuildWhereClause(conditions)
    End Function

    ''' <summary>
    ''' List columns.
    ''' </summary>
    Public Sub GridView()
        Dim titles() As String = {"コード", "商品名", "単位", "単価", "税区分", "JANコード"}
        Dim widths() As Integer = {70, 330, 70, 100, 80, 140}
        ItemListView.Columns.Clear()
        For i As Integer = 0 To titles.Length - 1
            ItemListView.Columns.Add(titles(i), widths(i))
        Next
        ItemListView.Columns(3).TextAlign = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Empties the filter boxes.
    ''' </summary>
    Public Sub SetControl()
        CodeFromTextBox.Text = ""
        CodeToTextBox.Text = ""
        NameTextBox.Text = ""
        JanCodeTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the list from TM_商品 with the current filter.
    ''' </summary>
    Public Sub LoadItems()
        Dim values As New ArrayList
        Dim table As New DataTable
        Dim sql As String = "SELECT TM.* FROM TM_商品 AS TM" & BuildFilter(values) & " ORDER BY TM.商品コード"

        DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, sql, values.ToArray())

        ItemListView.BeginUpdate()
        ItemListView.Items.Clear()
        For Each row As DataRow In table.Rows
            Dim item As New ListViewItem(Format(row("商品コード"), "000000"))
            item.SubItems.Add(row("商品名").ToString)
            item.SubItems.Add(row("単位").ToString)
            item.SubItems.Add(Format(row("単価"), "#,##0"))
            ' 課税フラグ 0 外税, 1 非課税, as the item list print shows it.
            item.SubItems.Add(IIf(row("課税フラグ").ToString = "1", "非課税", "外税"))
            item.SubItems.Add(row("JANコード").ToString)
            item.Tag = row("商品コード")
            ItemListView.Items.Add(item)
        Next
        ItemListView.EndUpdate()
        CountLabel.Text = table.Rows.Count & " 件"
    End Sub

    Public Sub frm_M03_ItemDetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Current = Me
        Me.ControlBox = False
        LoadItems()
    End Sub

    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        LoadItems()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearButton.Click
        SetControl()
        LoadItems()
    End Sub

    Private Sub ItemListView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ItemListView.DoubleClick
        OpenSelected()
    End Sub

    ''' <summary>
    ''' Opens the selected item in OptionsDialog.
    ''' </summary>
    Public Sub OpenSelected()
        If ItemListView.SelectedItems.Count = 0 Then Exit Sub
        Dim fm As New OptionsDialog
        fm.SettingMode = 2
        fm.ItemCode = CLng(ItemListView.SelectedItems(0).Tag)
        fm.Owner = MainForm.Instance
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected item from TM_商品 (削除).
    ''' </summary>
    Public Sub DeleteSelected()
        If ItemListView.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ItemListView.SelectedItems(0)
        Dim strConfirm As String = "以下の商品情報を削除します。" & vbCrLf & "よろしいですか？" & vbCrLf & vbCrLf & _
                                   "商品コード：" & item.Text & vbCrLf & "商品名：" & item.SubItems(1).Text
        If MessageBox.Show(strConfirm, "商品情報削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, "DELETE FROM TM_商品 WHERE 商品コード = ?", New Object() {item.Tag})
        LoadItems()
        MainMenuForm.RefreshMenuSummary()
    End Sub

    ' Shown too, as in CustomerDetailsForm.
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated, Me.Shown
        CustomerDetailsForm.SetListToolState(True)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        CustomerDetailsForm.SetListToolState(False)
    End Sub

End Class
