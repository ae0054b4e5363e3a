Imports Utilities

''' <summary>
''' Set item editor: the lines of one set (TM_セット情報) in Details_List1, ListType 1. Entering a
''' set code loads its saved lines; 保存 writes them back.
''' </summary>
Public Class ItemDetailSetInfoForm

    Private Shared _frm_M032_ItemDetail_SetInfo As ItemDetailSetInfoForm

    ''' <summary>
    ''' 1 new set, 2 a saved set.
    ''' </summary>
    Public SyoriKbn As Integer = 1

    ''' <summary>
    ''' The open set item window.
    ''' </summary>
    Public Shared Property Current() As ItemDetailSetInfoForm
        Get
            Return _frm_M032_ItemDetail_SetInfo
        End Get
        Set(ByVal value As ItemDetailSetInfoForm)
            _frm_M032_ItemDetail_SetInfo = value
        End Set
    End Property

    Private Sub frm_M032_ItemDetail_SetInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Current = Me
        ShowTitle()
    End Sub

    Private Sub ShowTitle()
        Me.Text = IIf(SyoriKbn = 2, "セット商品 - 編集", "セット商品 - 新規")
    End Sub

    ''' <summary>
    ''' A changed set code loads that set's lines.
    ''' </summary>
    Private Sub SetCodeTextBox_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles SetCodeTextBox.Validated
        If Not SetCodeTextBox.Modified Then Exit Sub
        SetCodeTextBox.Modified = False
        LoadSet()
    End Sub

    ''' <summary>
    ''' A saved set replaces the lines; for a new code the lines stay as they are.
    ''' </summary>
    Private Sub LoadSet()
        Dim table As New DataTable
        Dim code As Long
        If Long.TryParse(SetCodeTextBox.Text, code) Then
            DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT * FROM TM_セット情報 WHERE セット商品コード = ? ORDER BY SEQ", New Object() {code})
        End If
        If table.Rows.Count > 0 Then ShowLines(table)
        SyoriKbn = IIf(table.Rows.Count > 0, 2, 1)
        ShowTitle()
    End Sub

    ''' <summary>
    ''' One line per row of table; the other lines are emptied.
    ''' </summary>
    Private Sub ShowLines(ByVal table As DataTable)
        For lineNo As Integer = 0 To Details_List1.MaxRows - 1
            If lineNo < table.Rows.Count Then
                FillLine(lineNo, table.Rows(lineNo))
            Else
                For column As Integer = 1 To 8
                    Details_List1.DetailText(column, lineNo) = ""
                Next
            End If
        Next
        Details_List1.GetTotalKingaku()
    End Sub

    ''' <summary>
    ''' Writes a TM_商品 or TM_セット情報 row (same column names) into a line. 数量 and 金額 are left
    ''' as they are: neither table holds them.
    ''' </summary>
    Private Sub FillLine(ByVal lineNo As Integer, ByVal row As DataRow)
        Details_List1.DetailText(1, lineNo) = row("商品コード").ToString
        Details_List1.DetailText(2, lineNo) = row("商品名").ToString
        Details_List1.DetailText(4, lineNo) = row("単位").ToString
        Details_List1.DetailText(5, lineNo) = IIf(IsDBNull(row("単価")), "", Format(row("単価"), "#,##0"))
        Details_List1.DetailText(7, lineNo) = IIf(row("課税フラグ").ToString = "1", "非課税", "外税")
        Details_List1.DetailText(8, lineNo) = row("JANコード").ToString
    End Sub

    ''' <summary>
    ''' Saves the set (保存): its TM_セット情報 rows are replaced by the lines that hold a code or
    ''' a name, numbered from 1.
    ''' </summary>
    Public Sub insert_Item()
        Dim code As Long
        Dim seq As Integer = 0
        Dim itemCode As Long
        Dim price As Decimal
        Dim sql As String = "INSERT INTO TM_セット情報 (セット商品コード, SEQ, 商品コード, 商品名, 単位, 単価, 課税フラグ, JANコード, 追加日, 追加PC名) " & _
                            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        If Not Long.TryParse(SetCodeTextBox.Text, code) Then
            MessageBox.Show("セット商品コードを数字で入力してください。", "保存時エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SetCodeTextBox.Focus()
            Exit Sub
        End If

        DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, "DELETE FROM TM_セット情報 WHERE セット商品コード = ?", New Object() {code})
        For lineNo As Integer = 0 To Details_List1.MaxRows - 1
            If Details_List1.DetailText(1, lineNo) <> "" Or Details_List1.DetailText(2, lineNo) <> "" Then
                seq += 1
                Decimal.TryParse(Details_List1.DetailText(5, lineNo), price)
                DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, sql, New Object() { _
                    code, seq, IIf(Long.TryParse(Details_List1.DetailText(1, lineNo), itemCode), itemCode, DBNull.Value), _
                    Details_List1.DetailText(2, lineNo), Details_List1.DetailText(4, lineNo), price, _
                    IIf(Details_List1.DetailText(7, lineNo) = "非課税", 1, 0), Details_List1.DetailText(8, lineNo), Now, My.Computer.Name})
            End If
        Next
        SyoriKbn = 2
        ShowTitle()
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "セット商品コード " & code & " を保存しました。"
    End Sub

    ''' <summary>
    ''' Deletes the set (削除): all its TM_セット情報 rows.
    ''' </summary>
    Public Sub DeleteSet()
        Dim code As Long
        If Not Long.TryParse(SetCodeTextBox.Text, code) Then Exit Sub
        Dim strConfirm As String = "以下のセット商品情報を削除します。" & vbCrLf & "よろしいですか？" & vbCrLf & vbCrLf & _
                                   "セット商品コード：" & SetCodeTextBox.Text
        If MessageBox.Show(strConfirm, "セット商品情報削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, "DELETE FROM TM_セット情報 WHERE セット商品コード = ?", New Object() {code})
        SetCodeTextBox.Text = ""
        ShowLines(New DataTable)
        SyoriKbn = 1
        ShowTitle()
    End Sub

    ''' <summary>
    ''' Item lookup (検索 in the code column): fills the current line from TM_商品.
    ''' </summary>
    Public Sub LookUpItem()
        Dim lineNo As Integer = Details_List1.CurrentRow
        Dim itemCode As Long
        Dim table As New DataTable
        If Long.TryParse(Details_List1.DetailText(1, lineNo), itemCode) Then
            DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT * FROM TM_商品 WHERE 商品コード = ?", New Object() {itemCode})
        End If
        If table.Rows.Count = 0 Then
            MessageBox.Show("該当するデータが存在しません", "「商品コード」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            FillLine(lineNo, table.Rows(0))
        End If
    End Sub

    ' Line operations of the main window's grid menus.
    Public Sub LineInsertUp()
        Details_List1.LineInsertUp()
    End Sub

    Public Sub LineInsertDown()
        Details_List1.LineInsertDown()
    End Sub

    Public Sub LineDelete()
        Details_List1.LineDelete()
    End Sub

    Public Sub LineClear()
        Details_List1.LineClear()
    End Sub

    ' Shown too, as in CustomerDetailsForm.
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated, Me.Shown
        SetToolState(True)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        SetToolState(False)
    End Sub

    ''' <summary>
    ''' Main window toolbar: item lookup, save, delete and line operations while active.
    ''' </summary>
    Private Sub SetToolState(ByVal active As Boolean)
        With MainForm.Instance
            .Tool_Search.Enabled = active
            .EditMenu_Search.Enabled = active
            .Tool_Save.Enabled = active
            .FileMenu_Save.Enabled = active
            .Tool_Delete.Enabled = active
            .EditMenu_Delete.Enabled = active
            .Tool_Grid.Enabled = active
            .EditMenu_Grid.Enabled = active
            .Tool_Edit.Enabled = False
            .EditMenu_Edit.Enabled = False
            .Tool_Print_Etc.Enabled = False
            .FileMenu_Print.Enabled = False
            .Tool_Print_Denpyo.Visible = False
        End With
    End Sub

End Class
