Imports Utilities

''' <summary>
''' New or edited single item: one TM_商品 row.
''' </summary>
Public Class OptionsDialog

    ''' <summary>
    ''' 1 new item, 2 edit the item ItemCode.
    ''' </summary>
    Public SettingMode As Integer

    ''' <summary>
    ''' Item code (TM_商品.商品コード) to edit.
    ''' </summary>
    Public ItemCode As Long

    ''' <summary>
    ''' Mode 2 loads the row for ItemCode; if no row comes back, or in mode 1, the dialog falls back
    ''' to new mode with the next code after the current maximum (for example, a maximum of 57 gives
    ''' 58).
    ''' </summary>
    Private Sub OptionsDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim table As New DataTable
        If SettingMode = 2 Then
            DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT * FROM TM_商品 WHERE 商品コード = ?", New Object() {ItemCode})
        End If
        ' The index is set before the row is read, so an edited row whose flag is not "1" shows
        ' index 0.
        TaxComboBox.SelectedIndex = 0
        If table.Rows.Count = 0 Then
            SettingMode = 1
            ' MAX of an empty table is Null; GetLongScalar gives 0 for it.
            CodeTextBox.Text = DataHelpers.GetLongScalar(MainForm.Instance.DbConnection, "SELECT MAX(商品コード) FROM TM_商品") + 1
        Else
            With table.Rows(0)
                CodeTextBox.Text = .Item("商品コード").ToString
                ' The code is locked in edit mode because the UPDATE uses it as its WHERE key.
                CodeTextBox.ReadOnly = True
                NameTextBox.Text = .Item("商品名").ToString
                UnitTextBox.Text = .Item("単位").ToString
                ' The format shows at most two decimals, so 120.5 shows as "120.5" and 100 shows
                ' as "100".
                If Not IsDBNull(.Item("単価")) Then PriceTextBox.Text = Format(.Item("単価"), "0.##")
                ' 課税フラグ 0 外税, 1 非課税: the index of TaxComboBox.
                If .Item("課税フラグ").ToString = "1" Then TaxComboBox.SelectedIndex = 1
                JanCodeTextBox.Text = .Item("JANコード").ToString
            End With
        End If
        Me.Text = IIf(SettingMode = 1, "商品 - 新規", "商品 - 編集")
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Dim code As Long
        Dim price As Decimal = 0
        Dim sql As String
        Dim table As New DataTable

        ' Each failed check focuses the field and returns, which leaves the dialog open for
        ' correction.
        If Not Long.TryParse(CodeTextBox.Text, code) Then
            MessageBox.Show("商品コードを数字で入力してください。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CodeTextBox.Focus()
            Exit Sub
        End If
        If NameTextBox.Text.Trim = "" Then
            MessageBox.Show("商品名を入力してください。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NameTextBox.Focus()
            Exit Sub
        End If
        ' An empty price passes this check and is saved as 0.
        If PriceTextBox.Text <> "" AndAlso Not Decimal.TryParse(PriceTextBox.Text, price) Then
            MessageBox.Show("単価を数値で入力してください。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            PriceTextBox.Focus()
            Exit Sub
        End If

        If SettingMode = 1 Then
            ' Only new items are checked for a duplicate code, because an edit keeps its locked
            ' code.
            DataHelpers.TryFillDataTable(table, MainForm.Instance.DbConnection, "SELECT 商品コード FROM TM_商品 WHERE 商品コード = ?", New Object() {code})
            If table.Rows.Count > 0 Then
                MessageBox.Show("この商品コードは既に登録されています。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CodeTextBox.Focus()
                Exit Sub
            End If
            ' 商品コード is the last column here so that the single parameter array below fits both
            ' this INSERT and the UPDATE, whose last placeholder is its WHERE key.
            sql = "INSERT INTO TM_商品 (商品名, 単位, 単価, 課税フラグ, JANコード, 追加日, 追加PC名, 商品コード) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        Else
            sql = "UPDATE TM_商品 SET 商品名 = ?, 単位 = ?, 単価 = ?, 課税フラグ = ?, JANコード = ?, 更新日 = ?, 更新PC名 = ? WHERE 商品コード = ?"
        End If

        ' Now and the machine name fill the 追加 columns on insert or the 更新 columns on update.
        If DataHelpers.TryExecuteNonQuery(MainForm.Instance.DbConnection, sql, New Object() { _
                NameTextBox.Text, UnitTextBox.Text, price, TaxComboBox.SelectedIndex, JanCodeTextBox.Text, Now, My.Computer.Name, code}) = False Then
            MessageBox.Show("商品データの保存に失敗しました。", "保存時エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If ItemDetailsForm.Current IsNot Nothing AndAlso Not ItemDetailsForm.Current.IsDisposed Then
            ItemDetailsForm.Current.LoadItems()
        End If
        ' The item list, if it is open, and the menu summary are refreshed only after a successful
        ' save.
        MainMenuForm.RefreshMenuSummary()
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
