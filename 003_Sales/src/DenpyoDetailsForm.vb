' Provides the sales slip browser: a customer list on the left, the slips of the selected customer
' on the right, a search panel that filters both, and a detail panel for the highlighted slip.
' OnSearchClick turns the search fields into a Jet WHERE fragment on alias TTH and keeps it in
' strWhere. ALLGridView then fills the customer list and selects its first entry, which runs
' LoadSlips, and the slip list's selection in turn fills the detail panel through
' LV_Details_SelectedIndexChanged. InitializeForm must run before any search so that strDbNm is
' set. Column widths are read from and written back to the main form's INI file, and the main
' window's toolbar and menu states follow whichever list has rows.
Imports JROint = JRO.JetEngine
Imports System.Math
Imports System.Runtime.InteropServices
Imports Utilities

Public Class DenpyoDetailsForm

    '----------------------------------------------------------------------------------------------------
    '各フォームのインスタンス取得
    Private Shared _frm_01_DenpyoDetails As DenpyoDetailsForm
    '----------------------------------------------------------------------------------------------------

    Private strMsgArea As String = ""    'メッセージエリアに表示している文字列
    ''' <summary>
    ''' Set from the main form's DbConnection in InitializeForm and passed to every DataHelpers
    ''' call, so each query depends on InitializeForm having run first.
    ''' </summary>
    Private strDbNm As String       'データベース名
    ''' <summary>
    ''' The last search condition without the leading WHERE, built by OnSearchClick; LoadSlips adds
    ''' it to the slip query and DeleteCustomer passes it back to ALLGridView, so both lists keep
    ''' following the same search.
    ''' </summary>
    Private strWhere As String = ""      'SQL文Where句

    ''' <summary>
    ''' click開始フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Dim flg_click_start As Boolean = True

    ''' <summary>
    ''' クリックしたマウスボタン
    ''' </summary>
    ''' <remarks></remarks>
    Private clickedMouseButtons As MouseButtons = MouseButtons.Left

    ''' <summary>
    ''' 一覧のヘッダーセット
    ''' </summary>
    ''' <remarks></remarks>
    Dim shGrid(0) As ColumnDefinition
    ''' <summary>
    ''' One entry per list view column, where array index i becomes column i when the columns are
    ''' added in LoadColumnSettings.
    ''' </summary>
    Private Structure ColumnDefinition
        Dim ColumnTitle As String                 'データグリッドの見出し項目名称
        Dim ColumnWidth As Integer              'データグリッドの列幅
        Dim ColumnAlignment As HorizontalAlignment  'データグリッドの文字の配置
        Dim IsFixed As Boolean
    End Structure

    ''' <summary>
    ''' 一覧のヘッダーセット
    ''' </summary>
    ''' <remarks></remarks>
    Dim shGridDetail(7) As ColumnDefinition


    ''' <summary>
    ''' LV描画用比較オブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    Private _lvwColumnSorter As ColumnSorter

    ''' <summary>
    ''' 選択された得意先コード
    ''' </summary>
    ''' <remarks></remarks>
    Public SelectedCustomerCode As String = ""

    ''' <summary>
    ''' 動的コンストラクタ.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' インスタンスプロパティ.
    ''' </summary>
    ''' <value>Frm01インスタンスを保持</value>
    ''' <returns>Frm01インスタンスを返す</returns>
    ''' <remarks></remarks>
    Public Shared Property Current() As DenpyoDetailsForm
        Get
            ' Holds whichever instance last ran Form_Load, and is Nothing until a form has loaded.
            Return _frm_01_DenpyoDetails
        End Get
        Set(ByVal value As DenpyoDetailsForm)
            _frm_01_DenpyoDetails = value
        End Set
    End Property

    ''' <summary>
    ''' 一覧ヘッダーのセット.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadColumnSettings()
        ' Reads each column width from the "frm_00" section of the main form's ConfigPath INI
        ' file, using the literal as the default when a key is absent, then rebuilds both lists'
        ' columns. The key names must stay identical to those in WriteGridHeader, or saved widths
        ' are never read back. Calling it clears both lists' items as well as their columns.
        Dim i As Integer

        'データグリッドのヘッダーセット(得意先)
        shGrid(0).ColumnTitle = "得意先一覧"
        shGrid(0).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_T_Column00_Width", 220, My.Forms.MainForm.ConfigPath)
        shGrid(0).ColumnAlignment = HorizontalAlignment.Left

        ' The splitter sits 21 pixels right of the saved customer column width, for example a
        ' saved 220 gives 241. LV_Tokuisaki_Resize subtracts the same 21, so the saved width and
        ' the panel width stay in step across restarts.
        DetailsSplitContainer.SplitterDistance = (DataHelpers.GetPrivateProfileInt("frm_00", "LV_T_Column00_Width", 220, My.Forms.MainForm.ConfigPath) + 21)

        ' Detail columns 0 to 7 are date, customer, subject, amount, slip type, slip number,
        ' payment and updated time. This order must match the subitem order built in LoadSlips,
        ' the sort kinds in Form_Load, and the SubItems(4) and SubItems(5) lookups in the
        ' double-click and selection handlers.
        shGridDetail(0).ColumnTitle = "伝票日付"
        shGridDetail(0).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column00_Width", 120, My.Forms.MainForm.ConfigPath)
        shGridDetail(0).ColumnAlignment = HorizontalAlignment.Left

        shGridDetail(1).ColumnTitle = "得意先名"
        shGridDetail(1).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column01_Width", 220, My.Forms.MainForm.ConfigPath)
        shGridDetail(1).ColumnAlignment = HorizontalAlignment.Left

        shGridDetail(2).ColumnTitle = "件名"
        shGridDetail(2).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column02_Width", 220, My.Forms.MainForm.ConfigPath)
        shGridDetail(2).ColumnAlignment = HorizontalAlignment.Left

        ' Right aligned, and LoadSlips also left-pads each amount with spaces to a common width,
        ' so the digits line up.
        shGridDetail(3).ColumnTitle = "合計金額"
        shGridDetail(3).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column03_Width", 95, My.Forms.MainForm.ConfigPath)
        shGridDetail(3).ColumnAlignment = HorizontalAlignment.Right

        shGridDetail(4).ColumnTitle = "伝票種"
        shGridDetail(4).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column04_Width", 80, My.Forms.MainForm.ConfigPath)
        shGridDetail(4).ColumnAlignment = HorizontalAlignment.Center

        shGridDetail(5).ColumnTitle = "伝票番号"
        shGridDetail(5).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column05_Width", 95, My.Forms.MainForm.ConfigPath)
        shGridDetail(5).ColumnAlignment = HorizontalAlignment.Right

        shGridDetail(6).ColumnTitle = "入金"
        shGridDetail(6).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column06_Width", 65, My.Forms.MainForm.ConfigPath)
        shGridDetail(6).ColumnAlignment = HorizontalAlignment.Center

        shGridDetail(7).ColumnTitle = "更新日時"
        shGridDetail(7).ColumnWidth = DataHelpers.GetPrivateProfileInt("frm_00", "LV_D_Column07_Width", 150, My.Forms.MainForm.ConfigPath)
        shGridDetail(7).ColumnAlignment = HorizontalAlignment.Left

        '------------------------------
        'リストビュー(一覧)の設定
        'クリア
        CustomerListView.Items.Clear()
        ' ビューを表形式に設定
        CustomerListView.View = View.Details
        ' 行全体を選択
        CustomerListView.FullRowSelect = True
        ' ラベル編集を不許可
        CustomerListView.LabelEdit = False
        ' 大アイコン関連付け
        CustomerListView.LargeImageList = LeftImageList
        ' 小アイコン関連付け
        CustomerListView.SmallImageList = LeftImageList

        'カラム名登録
        CustomerListView.Columns.Clear()

        ' The variable i still holds its default of 0 here, so this adds the single customer
        ' column from shGrid(0).
        CustomerListView.Columns.Add(shGrid(i).ColumnTitle, shGrid(i).ColumnWidth, shGrid(i).ColumnAlignment) '得意先

        'リストビュー(詳細)の設定
        'クリア
        DetailsListView.Items.Clear()
        ' ビューを表形式に設定
        DetailsListView.View = View.Details
        ' 行全体を選択
        DetailsListView.FullRowSelect = True
        ' ラベル編集を不許可
        DetailsListView.LabelEdit = False
        ' 大アイコン関連付け
        DetailsListView.LargeImageList = DetailImageList
        ' 小アイコン関連付け
        DetailsListView.SmallImageList = DetailImageList

        'カラム名登録
        DetailsListView.Columns.Clear()

        ' UBound of shGridDetail is 7, so the loop adds eight columns in index order.
        For i = 0 To UBound(shGridDetail)   ' 配列の要素数をループ回数とする
            DetailsListView.Columns.Add(Me.shGridDetail(i).ColumnTitle, Me.shGridDetail(i).ColumnWidth, Me.shGridDetail(i).ColumnAlignment)
        Next i

    End Sub


    ''' <summary>
    ''' 一覧ヘッダーの書き込み.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteGridHeader()
        ' Writes the current width of every column in both lists to the same INI keys that
        ' LoadColumnSettings reads. The return value of each write is stored in i and never
        ' checked. It runs on customer list resize and detail column width changes once loading
        ' has finished, and again on closing.
        Dim i As Integer = 0
        Dim lpString As String = ""

        'データグリッドのヘッダーセット(得意先)
        lpString = CustomerListView.Columns.Item(0).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_T_Column00_Width", lpString, My.Forms.MainForm.ConfigPath)

        '------------------------------------
        lpString = DetailsListView.Columns.Item(0).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column00_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(1).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column01_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(2).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column02_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(3).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column03_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(4).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column04_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(5).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column05_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(6).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column06_Width", lpString, My.Forms.MainForm.ConfigPath)

        lpString = DetailsListView.Columns.Item(7).Width.ToString

        i = DataHelpers.WritePrivateProfileString("frm_00", "LV_D_Column07_Width", lpString, My.Forms.MainForm.ConfigPath)

    End Sub

    '伝票種すべて
    Private Sub cmb_PaperType_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipTypeComboBox.GotFocus
        ' Each GotFocus handler below tints its control, shows a hint in the main status bar and
        ' copies the hint to strMsgArea, so Form_Activated and Form_Deactivate can show it again
        ' when the window is switched; the matching LostFocus handler undoes all three.
        SlipTypeComboBox.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票の種類を入力してください。"
        strMsgArea = "検索する伝票の種類を入力してください。"
    End Sub

    Private Sub cmb_PaperType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipTypeComboBox.LostFocus
        ' Clearing strMsgArea as well as the label keeps a later activation from bringing back the
        ' hint of a field that no longer has focus.
        SlipTypeComboBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_DenNo_From_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipNoFromTextBox.GotFocus
        SlipNoFromTextBox.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票番号の範囲を入力してください。"
        strMsgArea = "検索する伝票番号の範囲を入力してください。"
    End Sub

    Private Sub txt_DenNo_From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipNoFromTextBox.LostFocus
        SlipNoFromTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_DenNo_To_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipNoToTextBox.GotFocus
        SlipNoToTextBox.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票番号の範囲を入力してください。"
        strMsgArea = "検索する伝票番号の範囲を入力してください。"
    End Sub

    Private Sub txt_DenNo_To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipNoToTextBox.LostFocus
        SlipNoToTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_Date_From_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateFromPicker.GotFocus
        DateFromPicker.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票の日付の範囲を入力してください。"
        strMsgArea = "検索する伝票の日付の範囲を入力してください。"
    End Sub

    Private Sub txt_Date_From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateFromPicker.LostFocus
        DateFromPicker.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_Date_To_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateToPicker.GotFocus
        DateToPicker.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票の日付の範囲を入力してください。"
        strMsgArea = "検索する伝票の日付の範囲を入力してください。"
    End Sub

    Private Sub txt_Date_To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateToPicker.LostFocus
        DateToPicker.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_TokuisakiCode_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerCodeTextBox.GotFocus
        CustomerCodeTextBox.BackColor = Color.BlanchedAlmond
        ' The six half-width character limit shown here is the same byte limit that the customer
        ' code Validating handler enforces.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索する伝票の得意先コードを入力してください。半角6文字"
        strMsgArea = "検索する伝票の得意先コードを入力してください。半角6文字"
    End Sub

    Private Sub txt_TokuisakiCode_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerCodeTextBox.LostFocus
        CustomerCodeTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_TokuisakiName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerNameTextBox.GotFocus
        CustomerNameTextBox.BackColor = Color.BlanchedAlmond
        ' Twenty full-width or forty half-width characters is the 40-byte Shift-JIS limit applied
        ' in txt_TokuisakiName_Validating; the subject hint below uses the same limit.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索したい伝票の得意先名に含まれる文字を入力してください。全角20文字（半角40文字）"
        strMsgArea = "検索したい伝票の得意先名に含まれる文字を入力してください。全角20文字（半角40文字）"
    End Sub

    Private Sub txt_TokuisakiName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerNameTextBox.LostFocus
        CustomerNameTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_Title_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleTextBox.GotFocus
        TitleTextBox.BackColor = Color.BlanchedAlmond
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索したい伝票の件名に含まれる文字を入力してください。全角20文字（半角40文字）"
        strMsgArea = "検索したい伝票の件名に含まれる文字を入力してください。全角20文字（半角40文字）"
    End Sub

    Private Sub txt_Title_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleTextBox.LostFocus
        TitleTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub txt_Bikou_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BikouTextBox.GotFocus
        BikouTextBox.BackColor = Color.BlanchedAlmond
        ' Forty full-width or eighty half-width characters matches the 80-byte check in
        ' txt_Bikou_Validating.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "検索したい伝票の備考に含まれる文字を入力してください。全角40文字（半角80文字）"
        strMsgArea = "検索したい伝票の備考に含まれる文字を入力してください。全角40文字（半角80文字）"
    End Sub

    Private Sub txt_Bikou_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BikouTextBox.LostFocus
        BikouTextBox.BackColor = Color.White
        strMsgArea = ""
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
    End Sub

    Private Sub LV_Tokuisaki_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerListView.Resize

        ' While flg_click_start is True (until Form_Load finishes), resizes from designer layout
        ' and docking are ignored, so start-up sizes are not written over the saved widths.
        If flg_click_start = False Then
            ' Fits the only column to the list minus 21 pixels, for example a list 241 wide gives
            ' a column of 220, which is then saved as the customer width.
            CustomerListView.Columns.Item(0).Width = CustomerListView.Width - 21
            WriteGridHeader()
        End If

    End Sub

    Private Sub LV_Details_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles DetailsListView.ColumnWidthChanged
        If flg_click_start = False Then
            ' Every drag of a detail column border is written straight to the INI file, so widths
            ' survive even if closing does not complete.
            WriteGridHeader()
        End If
    End Sub

    ''' <summary>
    ''' Publishes this instance through Current, sets up sorting, then clears flg_click_start last,
    ''' so the resize and column width handlers only persist changes made after loading.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '各フォームのインスタンス取得
        Current = Me

        ' Wired by AddHandler instead of Handles; the handler only passes the clicked column to
        ' the sorter and re-sorts.
        AddHandler Me.DetailsListView.ColumnClick, AddressOf Me.LV_Details_ColumnClick

        _lvwColumnSorter = New ColumnSorter
        With _lvwColumnSorter
            ' One sort kind per detail column in column order; only index 5, the slip number, is
            ' compared as a number, and all the others as text. The array needs eight entries to
            ' match the eight columns.
            .SortColumnCollection = New ColumnSorter.SortKind() { _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Number, _
                ColumnSorter.SortKind.Text, _
                ColumnSorter.SortKind.Text}
        End With

        ' ListViewItemSorterにセット
        DetailsListView.ListViewItemSorter = _lvwColumnSorter


        'フォームを起動時にキー入力を感知
        Me.KeyPreview = True

        ' Hides the title bar's control box, so the window cannot be minimised or closed from its
        ' own caption.
        Me.ControlBox = False

        ' Starts the lower date bound at the earliest date the picker allows, so the date range
        ' that OnSearchClick always builds excludes no dated slips by default; ClearSearchButton
        ' restores the same value.
        DateFromPicker.Value = DateFromPicker.MinDate

        ' From this point the resize and column width handlers write to the INI file.
        flg_click_start = False

    End Sub

    ''' <summary>
    ''' Saves column widths before the lists are disposed, because WriteGridHeader reads widths from
    ''' the live list columns.
    ''' </summary>
    Private Sub form_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' フォームを閉じようとしている時の処理

        'INIファイルに情報を記録
        '一覧ヘッダのセット
        WriteGridHeader()

        'リソースの解放
        DetailsListView.Dispose()
        Me.Dispose()

    End Sub

    '検索クリックイベント
    Public Sub OnSearchClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        ' Builds one condition string per search field, each on alias TTH so the same fragment is
        ' valid in both the customer query and the slip query. Empty fields leave their string
        ' empty, and only non-empty strings are joined with AND. For example, type 2 with numbers
        ' 10 to 20 gives "TTH.伝票種=2 AND TTH.伝票番号 >=10 AND TTH.伝票番号 <=20" followed by the date
        ' range.
        Dim strWk As String = ""
        Dim strPaperType As String = ""
        Dim strDenNo As String = ""
        Dim strDenNoFrom As String = ""
        Dim strDenNoTo As String = ""
        Dim strDate As String = ""
        Dim strDateFrom As String = ""
        Dim strDateTo As String = ""
        Dim strTokuisakiCode As String = ""
        Dim strTokuisakiName As String = ""
        Dim strTitle As String = ""
        Dim strBikou As String = ""
        Dim lngNumber As Long = 0

        ' Cleared first so a search that fails part way does not leave the previous condition
        ' behind.
        strWhere = ""

        '伝票種
        Select Case SlipTypeComboBox.SelectedIndex
            ' The indexes follow the order InitializeForm adds combo items: 0 "すべて" adds no
            ' filter, and 1 to 3 map to slip types 1 to 3. With no selection the index is -1,
            ' which matches no case and likewise adds no filter.
            Case 0
                strPaperType = ""
            Case 1
                strPaperType = "TTH.伝票種=1"
            Case 2
                strPaperType = "TTH.伝票種=2"
            Case 3
                strPaperType = "TTH.伝票種=3"
        End Select

        '伝票番号
        If SlipNoFromTextBox.Text.Length > 0 Then
            ' TryParse sets lngNumber to 0 when the text is not a whole number, which then gives
            ' ">=0". KeyPress blocks non-digits while typing, but pasted text still reaches this
            ' line.
            Long.TryParse(SlipNoFromTextBox.Text, lngNumber)
            strDenNoFrom = "TTH.伝票番号 >=" & lngNumber
        End If
        If SlipNoToTextBox.Text.Length > 0 Then
            Long.TryParse(SlipNoToTextBox.Text, lngNumber)
            ' lngNumber is overwritten here, which is harmless because the From condition text has
            ' already been built from it.
            strDenNoTo = "TTH.伝票番号 <=" & lngNumber
        End If

        ' Either bound may be missing; with only To filled, strDenNo is just the "<=" condition.
        If strDenNoFrom.Length > 0 Then
            strDenNo = strDenNoFrom
        End If
        If strDenNoTo.Length > 0 Then
            If strDenNo.Length > 0 Then
                strDenNo = strDenNo & " AND " & strDenNoTo
            Else
                strDenNo = strDenNoTo
            End If
        End If

        '伝票日付
        strWk = Format(DateFromPicker.Value, "yyyy/MM/dd")
        ' The picker holds a Date, so its formatted text passes IsDate and becomes a Jet #date#
        ' literal.
        If IsDate(strWk) Then
            strDateFrom = "TTH.日付>=#" & strWk & "#"
        End If
        strWk = Format(DateToPicker.Value, "yyyy/MM/dd")
        If IsDate(strWk) Then
            ' The upper bound is pushed to 23:59:59 so slips stamped with a time later on the To
            ' day are still included.
            strDateTo = "TTH.日付<=#" & strWk & " 23:59:59#"
        End If

        If strDateFrom.Length > 0 Then
            strDate = strDateFrom
        End If
        If strDateTo.Length > 0 Then
            If strDate.Length > 0 Then
                strDate = strDate & " AND " & strDateTo
            Else
                strDate = strDateTo
            End If
        End If

        '得意先コード
        If CustomerCodeTextBox.Text.Length > 0 Then
            ' Compared as a number, so typed "000123" and "123" both give "TTH.得意先コード= 123"; text
            ' such as "1.5", which KeyPress allows, fails TryParse and gives 0.
            Long.TryParse(CustomerCodeTextBox.Text, lngNumber)
            strTokuisakiCode = "TTH.得意先コード= " & lngNumber
        End If

        '得意先名
        If CustomerNameTextBox.Text.Length > 0 Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal, and the %
            ' marks on both sides make it a contains match.
            strTokuisakiName = "TTH.得意先名 LIKE '%" & CustomerNameTextBox.Text.Replace("'", "''") & "%'"
        End If

        '件名
        If TitleTextBox.Text.Length > 0 Then
            strTitle = "TTH.件名 LIKE '%" & TitleTextBox.Text.Replace("'", "''") & "%'"
        End If

        '備考
        If BikouTextBox.Text.Length > 0 Then
            ' The four remark columns are ORed inside parentheses so that, once ANDed with the
            ' other conditions, the OR cannot widen the whole WHERE clause.
            strBikou = "("
            strBikou = strBikou & "TTH.備考1 LIKE '%" & BikouTextBox.Text.Replace("'", "''") & "%' OR "
            strBikou = strBikou & "TTH.備考2 LIKE '%" & BikouTextBox.Text.Replace("'", "''") & "%' OR "
            strBikou = strBikou & "TTH.備考3 LIKE '%" & BikouTextBox.Text.Replace("'", "''") & "%' OR "
            strBikou = strBikou & "TTH.備考4 LIKE '%" & BikouTextBox.Text.Replace("'", "''") & "%'"
            strBikou &= ")"
        End If

        '条件の結合
        strWk = ""
        ' Conditions are joined in a fixed order (type, number, date, code, name, subject,
        ' remarks), each prefixed with " AND " only when something came before it, so the result
        ' never begins with AND.
        If strPaperType.Length > 0 Then
            strWk = strPaperType
        End If
        If strDenNo.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strDenNo
            Else
                strWk = strDenNo
            End If
        End If
        If strDate.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strDate
            Else
                strWk = strDate
            End If
        End If
        If strTokuisakiCode.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strTokuisakiCode
            Else
                strWk = strTokuisakiCode
            End If
        End If
        If strTokuisakiName.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strTokuisakiName
            Else
                strWk = strTokuisakiName
            End If
        End If
        If strTitle.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strTitle
            Else
                strWk = strTitle
            End If
        End If
        If strBikou.Length > 0 Then
            If strWk.Length > 0 Then
                strWk = strWk & " AND " & strBikou
            Else
                strWk = strBikou
            End If
        End If

        ' The field must be assigned before ALLGridView, because ALLGridView selects the first
        ' customer, which runs LoadSlips, and LoadSlips reads strWhere.
        strWhere = strWk
        ALLGridView(strWk)

    End Sub

    Private Sub btn_SearchClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSearchButton.Click

        ' Only resets the controls; strWhere and both lists keep the last search until Search is
        ' clicked again.
        SlipTypeComboBox.SelectedIndex = 0
        SlipNoFromTextBox.Text = ""
        SlipNoToTextBox.Text = ""
        DateFromPicker.Value = DateFromPicker.MinDate
        DateToPicker.Value = Date.Now()
        CustomerCodeTextBox.Text = ""
        CustomerNameTextBox.Text = ""
        TitleTextBox.Text = ""
        BikouTextBox.Text = ""

    End Sub

    Private Sub frm_01_DenpyoDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview lets the form see Enter from every child control; focus moves to the next tab
        ' stop and the key is marked handled so it goes no further.
        If e.KeyChar = ControlChars.Cr Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub txt_DenNo_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SlipNoFromTextBox.KeyPress
        ' Accepts only 0 to 9 and Backspace; every other typed character is swallowed.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
           e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_DenNo_To_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SlipNoToTextBox.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
           e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Date_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateFromPicker.KeyPress
        ' Enter and Escape (Chr(27)) are swallowed inside the date pickers.
        If e.KeyChar = ControlChars.Cr OrElse e.KeyChar = Chr(27) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Date_To_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateToPicker.KeyPress
        If e.KeyChar = ControlChars.Cr OrElse e.KeyChar = Chr(27) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_TokuisakiCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CustomerCodeTextBox.KeyPress
        ' Like the slip number boxes, but also lets through "-" and ".", which Long.TryParse in
        ' the Validating handler turns into 0 when they make the text non-integral.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
           e.KeyChar <> vbBack And _
           e.KeyChar <> "-" And _
           e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_TokuisakiCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CustomerCodeTextBox.Validating

        ' Validation runs in three steps: cut the text to 6 Shift-JIS bytes, stop if it is empty,
        ' then look the code up in TM_得意先. A found customer rewrites both the code and the name
        ' boxes; a missing one keeps focus in the box.
        Dim tbForm As TextBox = DirectCast(sender, TextBox)

        Dim intTag As Integer = tbForm.Tag
        Dim strSQL As String = ""
        Dim stTokuisaki As DataTable = New DataTable()
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")
        Dim lngCode As Long = 0

        '英数の検証
        If encoding.GetByteCount(tbForm.Text) > 6 Then    '半角数で6文字で制限
            MessageBox.Show("「得意先コード」で入力可能な文字数は、半角6文字以内です。", "「得意先コード」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_TokuisakiCode_Truncate(tbForm, encoding)
        End If

        ' An empty box is allowed and performs no lookup, so clearing the code removes that filter
        ' without an error.
        If CustomerCodeTextBox.Text = "" Then Exit Sub

        ' Non-numeric text leaves lngCode at 0, and the lookup is then made for SEQ=0.
        Long.TryParse(tbForm.Text, lngCode)

        strSQL = "SELECT * " & vbCrLf
        strSQL &= "FROM TM_得意先 WHERE SEQ=" & lngCode & vbCrLf

        DataHelpers.TryFillDataTable(stTokuisaki, strDbNm, strSQL) '該当データの取得

        ' With no row, e.Cancel keeps focus in the box until a valid code or an empty box is
        ' entered. With a row, SEQ is reformatted to six digits (123 becomes "000123") and the
        ' customer name box is filled, with a DBNull name shown as empty.
        If stTokuisaki.Rows.Count = 0 Then
            'エラー
            MessageBox.Show("該当するデータが存在しません", "「得意先コード」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        ElseIf stTokuisaki.Rows.Count > 0 Then
            '存在した場合
            CustomerCodeTextBox.Text = Format(CDbl(stTokuisaki.Rows(0).Item("SEQ")), "000000")
            CustomerNameTextBox.Text = CStr(IIf(IsDBNull(stTokuisaki.Rows(0).Item("得意先名")), "", stTokuisaki.Rows(0).Item("得意先名")))
        End If
    End Sub

    Private Sub txt_TokuisakiCode_Truncate(ByVal tbForm As TextBox, ByVal encoding As System.Text.Encoding)
        ' Encodes the text and decodes only its first 6 bytes, so the box holds at most what fits
        ' the 6-byte limit.
        CustomerCodeTextBox.Text = New [String](encoding.GetChars(encoding.GetBytes(tbForm.Text), 0, 6))
    End Sub

    Private Sub txt_TokuisakiName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CustomerNameTextBox.Validating
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")

        If encoding.GetByteCount(CustomerNameTextBox.Text) > 40 Then
            '全角で20文字(半角40文字)で制限
            MessageBox.Show("「得意先」で入力可能な文字数は、全角で20文字(半角40文字)以内です。", "「得意先」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A full-width character split by the byte limit is dropped whole.
            CustomerNameTextBox.Text = DataHelpers.TruncateToByteCount(CustomerNameTextBox.Text, 40)
        End If
    End Sub

    Private Sub txt_Title_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TitleTextBox.Validating
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")

        If encoding.GetByteCount(TitleTextBox.Text) > 40 Then
            '全角で20文字(半角40文字)で制限
            MessageBox.Show("「件名」で入力可能な文字数は、全角で20文字(半角40文字)以内です。", "「件名」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A full-width character split by the byte limit is dropped whole.
            TitleTextBox.Text = DataHelpers.TruncateToByteCount(TitleTextBox.Text, 40)
        End If
    End Sub

    Private Sub txt_Bikou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles BikouTextBox.Validating
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")

        If encoding.GetByteCount(BikouTextBox.Text) > 80 Then
            '全角で40文字(半角80文字)で制限
            MessageBox.Show("「備考」で入力可能な文字数は、各行全角で40文字(半角80文字)以内です。", "「備考」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A full-width character split by the byte limit is dropped whole.
            BikouTextBox.Text = DataHelpers.TruncateToByteCount(BikouTextBox.Text, 80)
        End If
    End Sub

    ''' <summary>
    ''' 一覧表示内容の作成(基本のみ).
    ''' </summary>
    ''' <param name="strWhere">SQLのWhere条件文字列[省略可]</param>
    ''' <remarks></remarks>
    Private Sub ALLGridView(Optional ByVal strWhere As String = "")
        ' Fills the customer list with every customer that has at least one slip matching
        ' strWhere, sorted by name, after a leading "show all" entry. The parameter hides the
        ' strWhere field; callers pass the condition they want. Selecting the first entry at the
        ' end starts LoadSlips.
        Dim strSQL As String = ""
        Dim i As Integer = 0

        Dim stlvItem As ListViewItem
        Dim stlvItemLeft As ListViewItem

        Dim stTokuisaki As DataTable = New DataTable()

        ' The inner join on 得意先コード = SEQ means customers without matching slips are not listed,
        ' and the TTH conditions from OnSearchClick can be applied to it unchanged.
        strSQL = "SELECT TM.SEQ, " & vbCrLf
        strSQL &= "TM.得意先名 " & vbCrLf
        strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
        strSQL &= "INNER JOIN TM_得意先 AS TM ON TTH.得意先コード = TM.SEQ " & vbCrLf

        If strWhere.Length > 0 Then
            strSQL &= "WHERE " & strWhere & " " & vbCrLf
        End If

        ' Grouping on the customer columns collapses the many matching slips into one row per
        ' customer; 得意先名カナ is grouped on without being selected.
        strSQL &= "GROUP BY TM.SEQ, " & vbCrLf
        strSQL &= "TM.得意先名, " & vbCrLf
        strSQL &= "TM.得意先名カナ " & vbCrLf
        strSQL &= "ORDER BY " & vbCrLf

        strSQL &= "TM.得意先名 ASC " & vbCrLf

        stTokuisaki.Rows.Clear()

        '該当データの取得
        DataHelpers.TryFillDataTable(stTokuisaki, strDbNm, strSQL)
        Me.CustomerListView.BeginUpdate()
        Me.CustomerListView.Items.Clear()

        ' The sentinel tag "9999999" marks "show all"; LoadSlips and DeleteCustomer test for this
        ' exact string to skip the per-customer filter and to refuse deletion.
        stlvItemLeft = New ListViewItem("<< すべて表示 >>")
        stlvItemLeft.Tag = "9999999"
        stlvItemLeft.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerListView.Items.Add(stlvItemLeft)

        ' The main window's copy, edit, delete and print actions are enabled only when at least
        ' one customer matched the search.
        If stTokuisaki.Rows.Count > 0 Then
            MainForm.Instance.Tool_Copy.Enabled = True
            MainForm.Instance.Tool_Edit.Enabled = True
            MainForm.Instance.Tool_Delete.Enabled = True
            MainForm.Instance.Tool_Print_Denpyo.Enabled = True
            MainForm.Instance.FileMenu_Copy.Enabled = True
            MainForm.Instance.EditMenu_Edit.Enabled = True
            MainForm.Instance.EditMenu_Delete.Enabled = True
            MainForm.Instance.FileMenu_Print.Enabled = True
        Else
            MainForm.Instance.Tool_Copy.Enabled = False
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = False
            MainForm.Instance.Tool_Print_Denpyo.Enabled = False
            MainForm.Instance.FileMenu_Copy.Enabled = False
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = False
            MainForm.Instance.FileMenu_Print.Enabled = False
        End If

        For i = 0 To stTokuisaki.Rows.Count - 1
            ' Tags are six-digit text, so SEQ 123 becomes "000123", and LoadSlips places this text
            ' directly into its WHERE clause.
            Dim SEQ As String = Format(CLng(stTokuisaki.Rows(i)("SEQ")), "000000")
            Dim TokuisakiNm As String = stTokuisaki.Rows(i)("得意先名").ToString

            stlvItem = New ListViewItem(TokuisakiNm.Trim) '条件一致した得意先名のセット
            stlvItem.Tag = SEQ '得意先コード
            stlvItem.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            stlvItem.ForeColor = Color.Black

            Me.CustomerListView.Items.Add(stlvItem)

            'To keep the UI responsive
            'While adding elements to the controls
            Application.DoEvents()

        Next i

        Me.CustomerListView.EndUpdate()

        ' There is always the sentinel row, so this selects "show all", raises
        ' SelectedIndexChanged and makes LoadSlips list the slips for every matching customer.
        If Me.CustomerListView.Items.Count > 0 Then
            Me.CustomerListView.Items(0).Selected = True
        End If

    End Sub

    Private Sub LV_Tokuisaki_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerListView.SelectedIndexChanged

        ' LoadSlips itself handles an empty selection, which also occurs when Items.Clear drops
        ' the current one.
        If Me.CustomerListView.Items.Count > 0 Then
            '詳細の表示情報の更新
            LoadSlips()

        End If

    End Sub

    ''' <summary>
    ''' Both parameters and the locals are ignored; the call re-runs the search from the panel's
    ''' current field values and refreshes both lists.
    ''' </summary>
    Public Sub RunSearch(ByVal strSeq As String, ByVal strNmPrd As String)
        Dim blFound1 As Boolean = False
        Dim i As Integer = 0
        Dim strTokuisaki As String = ""

        '一覧再表示のため
        OnSearchClick(New System.Object, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' フォームの初期化.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeForm()
        ' Must be called once before the form is used: it sets strDbNm, fills the slip type combo
        ' and loads the unfiltered customer list.
        Me.WindowState = FormWindowState.Maximized

        strDbNm = My.Forms.MainForm.DbConnection

        '伝票種の設定
        SlipTypeComboBox.Items.Clear()
        ' The order of these four items sets the SelectedIndex values that OnSearchClick maps to
        ' slip types 1 to 3.
        SlipTypeComboBox.Items.Add("すべて")
        SlipTypeComboBox.Items.Add("見積書")
        SlipTypeComboBox.Items.Add("納品書")
        SlipTypeComboBox.Items.Add("請求書")
        SlipTypeComboBox.SelectedIndex = 0

        Me.Refresh()

        ' The first load runs with no condition, while strWhere is still empty, so LoadSlips also
        ' shows all slips.
        ALLGridView("")
    End Sub

    ''' <summary>
    ''' 得意先の選択.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SelectCustomer()
        ' Opens the customer picker as a modal dialog owned by this form and, when a code comes
        ' back in SelectedCustomerCode, puts it in the customer code box.
        Dim frmCustomer As New CustomerDetailsForm
        frmCustomer.Owner = Me
        frmCustomer.InitializeForm()
        frmCustomer.LoadCustomers()
        frmCustomer.SizeGripStyle = SizeGripStyle.Hide
        frmCustomer.SelectButton.Visible = True
        ' Cleared before the dialog opens. The picker closes without a dialog result, so a code
        ' still empty afterwards means it was cancelled, and the code box is left as it is.
        SelectedCustomerCode = ""
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()

        Dim intTag As Integer
        Dim intResult As Integer
        If SelectedCustomerCode = "" Then
        Else
            intTag = CInt(CDbl(Me.ActiveControl.Tag))
            CustomerCodeTextBox.Text = SelectedCustomerCode
            ' Called directly to refresh the main window's toolbar for this form after the dialog
            ' closes.
            Form_Activated(New System.Object, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' フォーカスのあるリスト名.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FocusedListName() As String
        Get
            ' Select Case True returns the name of the first list that has focus, checking the
            ' slip list first; the setter discards its value.
            Select Case True
                Case DetailsListView.Focused
                    Return "LV_Details"
                Case CustomerListView.Focused
                    Return "LV_Tokuisaki"
                Case Else
                    Return ""
            End Select
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Sets the main window's toolbar for this form and restores any field hint from strMsgArea.
    ''' Copy, edit, delete and print then follow whether the slip list has rows.
    ''' </summary>
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Search.Enabled = True
        MainForm.Instance.EditMenu_Search.Enabled = True
        MainForm.Instance.Tool_Save.Enabled = False
        MainForm.Instance.FileMenu_Save.Enabled = False
        MainForm.Instance.Tool_New.Visible = True
        MainForm.Instance.Tool_New.Enabled = True
        MainForm.Instance.Tool_Copy.Enabled = True
        MainForm.Instance.FileMenu_Copy.Enabled = True
        MainForm.Instance.Tool_Edit.Enabled = True
        MainForm.Instance.Tool_Delete.Enabled = True
        MainForm.Instance.EditMenu_Edit.Enabled = True
        MainForm.Instance.EditMenu_Delete.Enabled = True
        MainForm.Instance.Tool_Print_Denpyo.Visible = True
        MainForm.Instance.Tool_Print_Denpyo.Enabled = True
        MainForm.Instance.Tool_Print_Etc.Visible = False
        MainForm.Instance.Tool_Grid.Enabled = False
        MainForm.Instance.EditMenu_Grid.Enabled = False
        MainForm.Instance.Tool_Company.Enabled = True
        ' Shows the hint of whichever field had focus when the window was left.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = strMsgArea
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""

        ' An empty slip list leaves nothing to copy, edit, delete or print, so those actions are
        ' disabled.
        If DetailsListView.Items.Count = 0 Then
            MainForm.Instance.Tool_Copy.Enabled = False
            MainForm.Instance.FileMenu_Copy.Enabled = False
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = False
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = False
            MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        Else
            MainForm.Instance.Tool_Copy.Enabled = True
            MainForm.Instance.FileMenu_Copy.Enabled = True
            MainForm.Instance.Tool_Edit.Enabled = True
            MainForm.Instance.Tool_Delete.Enabled = True
            MainForm.Instance.EditMenu_Edit.Enabled = True
            MainForm.Instance.EditMenu_Delete.Enabled = True
            MainForm.Instance.Tool_Print_Denpyo.Enabled = True

            If DetailsListView.SelectedItems Is Nothing Then
                MainForm.Instance.Tool_Copy.Enabled = False
                MainForm.Instance.FileMenu_Copy.Enabled = False
                MainForm.Instance.Tool_Edit.Enabled = False
                MainForm.Instance.Tool_Delete.Enabled = False
                MainForm.Instance.EditMenu_Edit.Enabled = False
                MainForm.Instance.EditMenu_Delete.Enabled = False
                MainForm.Instance.Tool_Print_Denpyo.Enabled = False
            Else
                MainForm.Instance.Tool_Copy.Enabled = True
                MainForm.Instance.FileMenu_Copy.Enabled = True
                MainForm.Instance.Tool_Edit.Enabled = True
                MainForm.Instance.Tool_Delete.Enabled = True
                MainForm.Instance.EditMenu_Edit.Enabled = True
                MainForm.Instance.EditMenu_Delete.Enabled = True
                MainForm.Instance.Tool_Print_Denpyo.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving this form disables the main window's slip actions and shows Tool_Print_Etc in place of
    ''' Tool_Print_Denpyo.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Search.Enabled = False
        MainForm.Instance.EditMenu_Search.Enabled = False
        MainForm.Instance.Tool_Save.Enabled = False
        MainForm.Instance.FileMenu_Save.Enabled = False
        MainForm.Instance.Tool_New.Visible = True
        MainForm.Instance.Tool_New.Enabled = True
        MainForm.Instance.Tool_Copy.Enabled = False
        MainForm.Instance.FileMenu_Copy.Enabled = False
        MainForm.Instance.Tool_Edit.Enabled = False
        MainForm.Instance.Tool_Delete.Enabled = False
        MainForm.Instance.EditMenu_Edit.Enabled = False
        MainForm.Instance.EditMenu_Delete.Enabled = False
        MainForm.Instance.Tool_Print_Denpyo.Visible = False
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        MainForm.Instance.Tool_Print_Etc.Visible = True
        MainForm.Instance.Tool_Print_Etc.Enabled = False
        MainForm.Instance.FileMenu_Print.Enabled = False
        MainForm.Instance.Tool_Grid.Enabled = False
        MainForm.Instance.EditMenu_Grid.Enabled = False
        MainForm.Instance.Tool_Company.Enabled = True
        ' Keeps the current field hint in the status bar even after the window is left.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = strMsgArea
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
    End Sub

    '伝票一覧の表示内容をDBより再取得する
    Public Sub LoadSlips()
        ' Rebuilds the slip list for the selected customer, or for all customers under the
        ' sentinel, narrowed by strWhere. It first queries the largest total to fix the amount
        ' column's width, then reads the slips newest first, adding rows with a progress bar. It
        ' stops early if the customer selection changes while DoEvents is running, and it times
        ' the whole run into ProcessTimeLabel.
        Dim strDetailsWhere As String = ""
        Dim stDetails As DataTable = New DataTable()
        Dim stDetailsCount As DataTable = New DataTable()
        Dim i As Integer = 0

        Dim strTokuisakiNameWk As String = ""           'wk得意先名
        Dim strTokuisakiCodeWk As String = ""           'wk得意先コード
        Dim strBeforeTokuisakiCode As String = ""

        Dim strExtension As String() = {"M", "T", "S", "H"}
        Dim strKeywordwhere As String = ""
        Dim Idx As Integer = 0
        Dim strDate As String = ""               '伝票日付
        Dim strHinmei As String = ""
        Dim strTitleWK As String = ""
        Dim strDensyuNam As String = ""          '伝票名
        Dim strNyukinFlagWk As String = ""           'wk入金フラグ
        Dim strCreateDate As String = ""        '作成日

        Dim stlvItem As ListViewItem

        Dim strSql As String

        Dim Watch As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch()
        Watch.Start()

        ' The detail panel belongs to the previously selected slip, so it is blanked before the
        ' list is rebuilt.
        SlipTypeIcon.Image = Nothing
        DetailTitleLabel.Text = ""
        DetailSlipTypeLabel.Text = ""
        DetailCustomerLabel.Text = ""
        DetailSlipDateLabel.Text = ""
        DetailLineCountLabel.Text = ""
        DetailUpdatedLabel.Text = ""
        DetailCreatedLabel.Text = ""

        '---------------------------------
        'リストビュー(詳細)の表示の初期化
        Me.DetailsListView.BeginUpdate()
        ' BeginUpdate on the line above must be matched by EndUpdate on every path out, which is
        ' why the early exit below calls it before returning.
        Me.DetailsListView.Items.Clear()

        ' Slip actions stay disabled until the query shows there are rows.
        MainForm.Instance.Tool_Copy.Enabled = False
        MainForm.Instance.Tool_Edit.Enabled = False
        MainForm.Instance.Tool_Delete.Enabled = False
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False

        ' With no customer selected, for example during Items.Clear in ALLGridView, the list is
        ' left empty and the count label blank.
        If Me.CustomerListView.SelectedItems.Count = 0 Then
            DetailsCountLabel.Text = ""
            Me.DetailsListView.EndUpdate()
            Exit Sub
        ElseIf Me.CustomerListView.SelectedItems.Count > 0 Then
            '得意先のSEQを取得
            strTokuisakiCodeWk = Me.CustomerListView.SelectedItems(0).Tag
            ' The sentinel adds no customer filter; any other tag adds one, for example "WHERE
            ' TTH.得意先コード=000123 ", which Jet compares as the number 123.
            If Me.CustomerListView.SelectedItems(0).Tag = "9999999" Then
                strTokuisakiNameWk = "<< すべて表示 >>"
            Else
                strTokuisakiNameWk = Me.CustomerListView.SelectedItems(0).Text  '得意先名取得
                strDetailsWhere = "WHERE TTH.得意先コード=" & strTokuisakiCodeWk & " "
            End If
        Else
            '得意先のSEQを取得
            strTokuisakiCodeWk = Me.CustomerListView.SelectedItems(0).Tag
            strTokuisakiNameWk = Me.CustomerListView.SelectedItems(0).SubItems(0).Text  '得意先名取得

            If strTokuisakiCodeWk <> "9999999" Then
                strDetailsWhere = "WHERE TTH.得意先コード=" & strTokuisakiCodeWk & " "
            End If
        End If

        ' The search condition is ANDed after the customer filter, or becomes the whole WHERE
        ' clause under "show all".
        If strWhere <> "" Then
            If strDetailsWhere.Length > 0 Then
                strDetailsWhere &= " AND " & strWhere & " "
            Else
                strDetailsWhere = "WHERE " & strWhere & " "
            End If
        End If

        Dim intKingakuLength As Integer = 0
        ' Uses the same WHERE clause as the list query, so the width is sized from the largest
        ' total actually shown.
        strSql = "SELECT MAX(合計金額) AS 合計金額_WK FROM TT_伝票H AS TTH "

        If strDetailsWhere.Length > 0 Then
            strSql &= strDetailsWhere & " " & vbCrLf
        End If

        stDetails.Rows.Clear()
        DataHelpers.TryFillDataTable(stDetails, strDbNm, strSql)

        ' i is still 0 here, and an aggregate query returns a single row; MAX is DBNull when no
        ' slip matches, which gives a width of 1.
        If IsDBNull(stDetails.Rows(i).Item("合計金額_WK")) Then
            intKingakuLength = 1
        Else
            ' The width is the length of the formatted maximum, for example 1234567 formatted as
            ' "1,234,567" gives 9.
            intKingakuLength = Format(stDetails.Rows(i).Item("合計金額_WK"), "#,##0").Length
        End If

        strSql = "SELECT " & vbCrLf
        strSql &= "TTH.伝票種, " & vbCrLf
        ' Maps slip types 1, 2 and 3 to the short labels shown in column 4; the double-click and
        ' selection handlers turn these labels back into numbers, so the text must stay identical
        ' there.
        strSql &= "IIf([伝票種]=1,'見積',IIf([伝票種]=2,'納品',IIf([伝票種]=3,'請求',''))) AS 伝票種_WK, " & vbCrLf
        strSql &= "TTH.伝票番号, " & vbCrLf
        strSql &= "IIf(IsNull([得意先名]),'',Trim([得意先名])) AS 得意先名_WK, " & vbCrLf
        strSql &= "TTH.日付, " & vbCrLf
        strSql &= "IIf(IsNull([件名]),'',Trim([件名])) AS 件名_WK, " & vbCrLf
        strSql &= "TTH.合計金額, " & vbCrLf
        ' A NULL total is read as 0 so the amount formatting in the loop always has a number.
        strSql &= "IIf(IsNull([合計金額]),0,[合計金額]) AS 合計金額_WK, " & vbCrLf
        strSql &= "IIf(IsNull([備考1]),'',[備考1]) AS 備考1_WK, " & vbCrLf
        strSql &= "IIf(IsNull([備考2]),'',[備考2]) AS 備考2_WK, " & vbCrLf
        strSql &= "IIf(IsNull([備考3]),'',[備考3]) AS 備考3_WK, " & vbCrLf
        strSql &= "IIf(IsNull([備考4]),'',[備考4]) AS 備考4_WK, " & vbCrLf
        strSql &= "TTH.入金フラグ, " & vbCrLf
        ' Payment status exists only for type 3 slips: 入金フラグ 0 shows "未", 1 shows "済", and every
        ' other case is blank.
        strSql &= "IIf([伝票種]=3 And [入金フラグ]=0,'未',IIf([伝票種]=3 And [入金フラグ]=1,'済','')) AS 入金_WK, " & vbCrLf
        strSql &= "TTH.追加日, " & vbCrLf
        strSql &= "TTH.更新日 " & vbCrLf
        strSql &= "FROM TT_伝票H AS TTH " & vbCrLf

        If strDetailsWhere.Length > 0 Then
            strSql &= strDetailsWhere & " " & vbCrLf
        End If

        ' Newest update first, then newest creation, newest date, type and highest number, so
        ' recently edited slips appear at the top.
        strSql &= "ORDER BY " & vbCrLf
        strSql &= "TTH.更新日 DESC, " & vbCrLf
        strSql &= "TTH.追加日 DESC, " & vbCrLf
        strSql &= "TTH.日付 DESC, " & vbCrLf
        strSql &= "TTH.伝票種 ASC, " & vbCrLf
        strSql &= "TTH.伝票番号 DESC " & vbCrLf

        stDetails.Rows.Clear()

        DataHelpers.TryFillDataTable(stDetails, strDbNm, strSql)

        If stDetails.Rows.Count > 0 Then
            MainForm.Instance.Tool_Copy.Enabled = True
            MainForm.Instance.Tool_Edit.Enabled = True
            MainForm.Instance.Tool_Delete.Enabled = True
            MainForm.Instance.Tool_Print_Denpyo.Enabled = True
            MainForm.Instance.FileMenu_Copy.Enabled = True
            MainForm.Instance.EditMenu_Edit.Enabled = True
            MainForm.Instance.EditMenu_Delete.Enabled = True
            MainForm.Instance.FileMenu_Print.Enabled = True
        Else
            MainForm.Instance.Tool_Copy.Enabled = False
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = False
            MainForm.Instance.Tool_Print_Denpyo.Enabled = False
            MainForm.Instance.FileMenu_Copy.Enabled = False
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = False
            MainForm.Instance.FileMenu_Print.Enabled = False
        End If

        'プログレスバーを見せる
        MainForm.Instance.ProgressBar.Visible = True

        ' One progress step per returned row.
        MainForm.Instance.ProgressBar.Maximum = stDetails.Rows.Count
        MainForm.Instance.ProgressBar.Minimum = 0
        MainForm.Instance.ProgressBar.Value = 0
        MainForm.Instance.ToolStripStatusLabel_L1.Text = "抽出中...しばらくお待ちください。"

        For i = 0 To (stDetails.Rows.Count - 1)
            'プログレスバーの最大値を動的に更新
            If MainForm.Instance.ProgressBar.Maximum < stDetails.Rows.Count Then
                MainForm.Instance.ProgressBar.Maximum = stDetails.Rows.Count
            End If

            'To keep the UI responsive
            'While adding elements to the controls
            Application.DoEvents()

            '現在のデータ数を表示(何件目か)
            MainForm.Instance.ProgressBar.Value = i + 1

            ' DoEvents lets other events run, including a click on another customer, so the
            ' current selection is read again on every row.
            If Me.CustomerListView.SelectedItems.Count > 0 Then

                strBeforeTokuisakiCode = Me.CustomerListView.SelectedItems(0).Tag
            Else

                strBeforeTokuisakiCode = "9999999"

            End If


            ' When the selection no longer matches the customer this run started with, the tables
            ' are cleared and the loop stops adding that customer's slips.
            If strTokuisakiCodeWk = strBeforeTokuisakiCode Then

            Else
                stDetailsCount.Rows.Clear()
                stDetails.Rows.Clear()
                Exit For
            End If


            strDate = Format(stDetails.Rows(i).Item("日付"), "yyyy/MM/dd")
            strDensyuNam = stDetails.Rows(i).Item("伝票種_WK")

            strNyukinFlagWk = stDetails.Rows(i).Item("入金_WK")

            ' The time column shows the update time when there is one, otherwise the creation
            ' time.
            If Not IsDBNull(stDetails.Rows(i).Item("追加日")) Then
                strCreateDate = Format(stDetails.Rows(i).Item("追加日"), "yyyy/MM/dd HH:mm:ss")
            End If

            If Not IsDBNull(stDetails.Rows(i).Item("更新日")) Then
                strCreateDate = Format(stDetails.Rows(i).Item("更新日"), "yyyy/MM/dd HH:mm:ss")
            End If

            stlvItem = New ListViewItem(strDate)

            ' Slip types 1 to 3 become image indexes 0 to 2 in DetailImageList.
            stlvItem.ImageIndex = stDetails.Rows(i).Item("伝票種") - 1

            ' Each row is tagged with the customer tag it was loaded under, which is the sentinel
            ' under "show all".
            stlvItem.Tag = strTokuisakiCodeWk '表示した得意先コード
            stlvItem.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            stlvItem.ForeColor = Color.Black

            stlvItem.SubItems.Add(stDetails.Rows(i).Item("得意先名_WK"))   '得意先名2列目
            stlvItem.SubItems.Add(stDetails.Rows(i).Item("件名_WK"))   '件名3列目

            ' Left-pads with spaces up to the width of the largest total; with width 9, "5,000"
            ' gets 4 spaces. Math.Max keeps the count from going negative when a formatted value
            ' is longer than the width.
            stlvItem.SubItems.Add(Space(Math.Max(0, intKingakuLength - Format(stDetails.Rows(i).Item("合計金額_WK"), "#,##0").Length)) & Format(stDetails.Rows(i).Item("合計金額_WK"), "#,##0"))       '合計金額4列目
            stlvItem.SubItems.Add(strDensyuNam)   '伝票名5列目
            ' Written as plain digits with no separators, because the double-click and selection
            ' handlers read it back with CInt and the sorter compares this column as a number.
            stlvItem.SubItems.Add(Format(stDetails.Rows(i).Item("伝票番号"), "0"))   '伝票番号6列目
            stlvItem.SubItems.Add(strNyukinFlagWk)   '入金フラグ7列目
            stlvItem.SubItems.Add(strCreateDate)   '更新日時8列目

            Me.DetailsListView.Items.Add(stlvItem)

        Next

        ' Counts the rows actually added, which is fewer than the query returned if the loop
        ' stopped early.
        DetailsCountLabel.Text = "表示データ数：" & Format(Me.DetailsListView.Items.Count, "#,##0")

        ' Fills the bar briefly, then hides it and restores its defaults of 0 and 100 for other
        ' users of the shared progress bar.
        MainForm.Instance.ProgressBar.Value = MainForm.Instance.ProgressBar.Maximum
        MainForm.Instance.ProgressBar.Visible = False
        MainForm.Instance.ProgressBar.Value = 0
        MainForm.Instance.ProgressBar.Maximum = 100
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""

        ' Action states are set again from the rows actually in the list, which can differ from
        ' the query result when the loop stopped early.
        If Me.DetailsListView.Items.Count > 0 Then
            MainForm.Instance.Tool_Copy.Enabled = True
            MainForm.Instance.Tool_Edit.Enabled = True
            MainForm.Instance.Tool_Delete.Enabled = True
            MainForm.Instance.Tool_Print_Denpyo.Enabled = True
            MainForm.Instance.FileMenu_Copy.Enabled = True
            MainForm.Instance.EditMenu_Edit.Enabled = True
            MainForm.Instance.EditMenu_Delete.Enabled = True
            MainForm.Instance.FileMenu_Print.Enabled = True
        Else
            MainForm.Instance.Tool_Copy.Enabled = False
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = False
            MainForm.Instance.Tool_Print_Denpyo.Enabled = False
            MainForm.Instance.FileMenu_Copy.Enabled = False
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = False
            MainForm.Instance.FileMenu_Print.Enabled = False
        End If

        'アクティブにしたコントロールを強制的に描画する
        DetailsListView.Select()
        DetailsListView.Focus()
        ' EndUpdate ends the BeginUpdate from the start of the method and lets the rebuilt list
        ' paint.
        Me.DetailsListView.EndUpdate()

        If Me.DetailsListView.Items.Count > 0 Then
            ' Selecting the first slip raises SelectedIndexChanged, which fills the detail panel.
            Me.DetailsListView.Items(0).Selected = True
        End If

        Watch.Stop()

        ' Covers both queries and the fill loop, including time spent in DoEvents.
        ProcessTimeLabel.Text = Watch.ElapsedMilliseconds() & " ms"

    End Sub

    ''' <summary>
    ''' 作成済みデータの削除.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteSlip(ByVal denpyobn As Integer, ByVal denpyono As Integer)

        ' Shows the slip header's date, subtotal, tax and total for confirmation, then on OK
        ' deletes the header row from TT_伝票H and its lines from TT_伝票M, and reloads the slip list.
        ' The three cases differ only in the slip type number and its label; any other denpyobn
        ' does nothing.
        Dim strSQL As String
        Dim stSLIP_H As DataTable = New DataTable()
        Dim strConfirm As String
        Select Case denpyobn

            Case 1
                strSQL = "SELECT * " & vbCrLf
                strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                strSQL &= "WHERE TTH.伝票種=1 AND TTH.伝票番号=" & denpyono & vbCrLf
                DataHelpers.TryFillDataTable(stSLIP_H, strDbNm, strSQL) '該当データの取得

                strConfirm = "以下の伝票を削除します。" & vbCrLf
                strConfirm &= "よろしいですか？" & vbCrLf & vbCrLf & vbCrLf & vbCrLf
                strConfirm &= "伝票種類：見積り" & vbCrLf
                ' Reads the header row fetched above, so the confirmation shows values from the
                ' database rather than from the list text.
                strConfirm &= "日付：" & Format(stSLIP_H.Rows(0).Item("日付"), "yyyy/MM/dd") & vbCrLf
                strConfirm &= "小計：" & Format(stSLIP_H.Rows(0).Item("小計"), "#,##0") & vbCrLf
                strConfirm &= "消費税：" & Format(stSLIP_H.Rows(0).Item("消費税"), "#,##0") & vbCrLf
                strConfirm &= "合計金額：" & Format(stSLIP_H.Rows(0).Item("合計金額"), "#,##0") & vbCrLf & vbCrLf

                If MessageBox.Show(strConfirm, "伝票削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    ' Header and lines are matched by the same type and number pair, as the detail
                    ' panel's line count query does.
                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                    strSQL &= "WHERE TTH.伝票種=1 AND TTH.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票M AS TTM " & vbCrLf
                    strSQL &= "WHERE TTM.伝票種=1 AND TTM.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    ' Reloading rebuilds the list from the database, so the deleted slip
                    ' disappears and the first remaining one is selected.
                    LoadSlips()
                End If

            Case 2
                strSQL = "SELECT * " & vbCrLf
                strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                strSQL &= "WHERE TTH.伝票種=2 AND TTH.伝票番号=" & denpyono & vbCrLf
                DataHelpers.TryFillDataTable(stSLIP_H, strDbNm, strSQL) '該当データの取得

                strConfirm = "以下の伝票を削除します。" & vbCrLf
                strConfirm &= "よろしいですか？" & vbCrLf & vbCrLf & vbCrLf & vbCrLf
                strConfirm &= "伝票種類：納品" & vbCrLf
                strConfirm &= "日付：" & Format(stSLIP_H.Rows(0).Item("日付"), "yyyy/MM/dd") & vbCrLf
                strConfirm &= "小計：" & Format(stSLIP_H.Rows(0).Item("小計"), "#,##0") & vbCrLf
                strConfirm &= "消費税：" & Format(stSLIP_H.Rows(0).Item("消費税"), "#,##0") & vbCrLf
                strConfirm &= "合計金額：" & Format(stSLIP_H.Rows(0).Item("合計金額"), "#,##0") & vbCrLf & vbCrLf

                If MessageBox.Show(strConfirm, "伝票削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                    strSQL &= "WHERE TTH.伝票種=2 AND TTH.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票M AS TTM " & vbCrLf
                    strSQL &= "WHERE TTM.伝票種=2 AND TTM.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    LoadSlips()
                End If
            Case 3

                strSQL = "SELECT * " & vbCrLf
                strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                strSQL &= "WHERE TTH.伝票種=3 AND TTH.伝票番号=" & denpyono & vbCrLf
                DataHelpers.TryFillDataTable(stSLIP_H, strDbNm, strSQL) '該当データの取得

                strConfirm = "以下の伝票を削除します。" & vbCrLf
                strConfirm &= "よろしいですか？" & vbCrLf & vbCrLf & vbCrLf & vbCrLf
                strConfirm &= "伝票種類：請求" & vbCrLf
                strConfirm &= "日付：" & Format(stSLIP_H.Rows(0).Item("日付"), "yyyy/MM/dd") & vbCrLf
                strConfirm &= "小計：" & Format(stSLIP_H.Rows(0).Item("小計"), "#,##0") & vbCrLf
                strConfirm &= "消費税：" & Format(stSLIP_H.Rows(0).Item("消費税"), "#,##0") & vbCrLf
                strConfirm &= "合計金額：" & Format(stSLIP_H.Rows(0).Item("合計金額"), "#,##0") & vbCrLf & vbCrLf

                If MessageBox.Show(strConfirm, "伝票削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                    strSQL &= "WHERE TTH.伝票種=3 AND TTH.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    strSQL = "DELETE * " & vbCrLf
                    strSQL &= "FROM TT_伝票M AS TTM " & vbCrLf
                    strSQL &= "WHERE TTM.伝票種=3 AND TTM.伝票番号=" & denpyono & vbCrLf
                    DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                    LoadSlips()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' 得意先データの削除.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteCustomer()

        ' Deletes the selected customer along with all its slips and slip lines after
        ' confirmation, then refreshes both lists with the current search. The sentinel entry
        ' cannot be deleted.
        Dim strSQL As String
        Dim strConfirm As String

        ' Uses the six-digit tag as the code and the item text as the name.
        Dim tokuisaki_SEQ As String = Me.CustomerListView.SelectedItems(0).Tag
        Dim tokuisaki_Name As String = Me.CustomerListView.SelectedItems(0).SubItems(0).Text

        ' An empty tag or the "show all" sentinel leaves without asking.
        If tokuisaki_SEQ = "" Or tokuisaki_SEQ = "9999999" Then
            '選択されていない場合は終了
            Exit Sub
        Else

            strConfirm = "以下の得意先情報を削除します。" & vbCrLf
            strConfirm &= "よろしいですか？" & vbCrLf & vbCrLf
            strConfirm &= "※見積り・納品・請求データも同時に削除されます。" & vbCrLf & vbCrLf
            strConfirm &= "得意先コード：" & tokuisaki_SEQ & vbCrLf
            strConfirm &= "得意先名：" & tokuisaki_Name & vbCrLf & vbCrLf

            If MessageBox.Show(strConfirm, "得意先情報削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                ' Lines are deleted first, via a join from headers filtered on the customer,
                ' because they carry no customer code of their own; deleting the headers first
                ' would leave no join path to find them.
                strSQL = "DELETE TTM.* " & vbCrLf
                strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                strSQL &= "LEFT JOIN TT_伝票M AS TTM ON TTH.伝票種 = TTM.伝票種 AND TTH.伝票番号 = TTM.伝票番号 " & vbCrLf
                strSQL &= "WHERE (((TTH.得意先コード) = " & tokuisaki_SEQ & ")) " & vbCrLf

                DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                strSQL = "DELETE TTH.* " & vbCrLf
                strSQL &= "FROM TT_伝票H AS TTH " & vbCrLf
                strSQL &= "WHERE (((TTH.得意先コード) = " & tokuisaki_SEQ & ")) " & vbCrLf

                DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)


                strSQL = "DELETE * " & vbCrLf
                strSQL &= "FROM TM_得意先 " & vbCrLf
                ' tokuisaki_SEQ is the six-digit tag text, for example "000123", which Jet reads as the
                ' number 123 in this comparison.
                strSQL &= "WHERE SEQ = " & tokuisaki_SEQ & vbCrLf

                DataHelpers.TryExecuteNonQuery(strDbNm, strSQL)

                ' The customer list is rebuilt first, and its first-item selection already runs
                ' LoadSlips, so the list ends up refreshed under the kept search.
                ALLGridView(strWhere)
                LoadSlips()
            End If

        End If


    End Sub

    Private Sub LV_Details_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsListView.DoubleClick
        ' Opens the double-clicked slip in an edit form inside the main MDI window, activating an
        ' already open form for the same slip instead, and allowing at most five such forms at
        ' once.
        Dim denpyoubn As Integer
        Dim denpyonum As Integer = 0
        Dim intForms As Integer = 0
        Dim strDenpyoubn As String

        If Me.DetailsListView.SelectedItems Is Nothing Then
            Exit Sub
        End If
        ' Column 4 holds the type label and column 5 the plain slip number written by LoadSlips.
        strDenpyoubn = Me.DetailsListView.SelectedItems(0).SubItems(4).Text
        '文字列で来たものを数値に変更
        If strDenpyoubn = "見積" Then
            denpyoubn = 1
        ElseIf strDenpyoubn = "納品" Then
            denpyoubn = 2
        ElseIf strDenpyoubn = "請求" Then
            denpyoubn = 3
        End If
        denpyonum = CInt(Me.DetailsListView.SelectedItems(0).SubItems(5).Text)


        '********************************************************
        'すでにフォームが開かれている場合はそのフォームをアクティブに
        'する処理
        For Each frm As System.Windows.Forms.Form In My.Forms.MainForm.MdiChildren
            ' An open edit form matches only when both its number and its slip type are equal,
            ' because slips of different types can share a number.
            If frm.Name = "frm_20_DenpyoInput" Then
                ' denpyonum is overwritten with each open form's number in this loop, which is why
                ' the selected row's number is read again before a new form is created.
                denpyonum = CInt(CType(frm, DeliveryNoteForm).txt_DenpyoNo.Text)

                If denpyonum = CInt(Me.DetailsListView.SelectedItems(0).SubItems(5).Text) And denpyoubn = CType(frm, DeliveryNoteForm).DenpyoKbn Then
                    frm.Activate()
                    Exit Sub
                End If
            End If
        Next
        'すでにフォームが開かれている場合はそのフォームをアクティブに
        'する処理終了
        '********************************************************

        '********************************************************
        'すでにフォームが5個開かれていたら追加させないための対処
        For Each frm As System.Windows.Forms.Form In My.Forms.MainForm.MdiChildren
            ' Edit forms are counted by their Name, the same name the activation check above looks
            ' for.
            If frm.Name = "frm_20_DenpyoInput" Then
                intForms = intForms + 1
            End If
        Next
        ' With five or more open, a message is shown and nothing opens.
        If intForms >= 5 Then
            '5以上のフォームが開かれている状態では新しい伝票入力が行なえない
            MsgBox("伝票編集画面は最大5つまで開くことができます。" & vbCrLf & vbCrLf & _
                   "不要な画面を閉じて再度実行してください。", MsgBoxStyle.Critical, Me.Text)
        Else
            'すでにフォームが5個開かれていたら追加させないための対処終了

            denpyonum = CInt(Me.DetailsListView.SelectedItems(0).SubItems(5).Text)
            ' The form is only filled and shown when the last mouse-up over the list, recorded in
            ' clickedMouseButtons, was the left button.
            Dim frm_20_DenpyoInput As New DeliveryNoteForm
            'ダブルクリックの場合
            If clickedMouseButtons.Equals(MouseButtons.Left) = True Then
                frm_20_DenpyoInput.DenpyoKbn = denpyoubn : frm_20_DenpyoInput.SyoriKubun = 2 : frm_20_DenpyoInput.DenpyoNo = denpyonum

                ' The caption names the slip kind and appends the edit form's DenpyoNoText; other
                ' type values leave the default caption.
                Select Case denpyoubn
                    Case 1
                        frm_20_DenpyoInput.Text = "見積伝票 - 編集 - " & frm_20_DenpyoInput.DenpyoNoText
                    Case 2
                        frm_20_DenpyoInput.Text = "納品伝票 - 編集 - " & frm_20_DenpyoInput.DenpyoNoText
                    Case 3
                        frm_20_DenpyoInput.Text = "請求伝票 - 編集 - " & frm_20_DenpyoInput.DenpyoNoText
                End Select

                ' Opened as an MDI child of the main form, so the open-form checks above can find
                ' it among MdiChildren.
                frm_20_DenpyoInput.MdiParent = My.Forms.MainForm
                'フォームの表示
                frm_20_DenpyoInput.txt_DenpyoNo.Enabled = False
                frm_20_DenpyoInput.Show()
                frm_20_DenpyoInput.WindowState = FormWindowState.Normal
                frm_20_DenpyoInput.WindowState = FormWindowState.Maximized

                '項目の設定
                MainForm.Instance.Tool_Copy.Enabled = True
                ' The slip just opened is already being edited, so Edit is disabled while Copy and
                ' Delete stay available.
                MainForm.Instance.Tool_Edit.Enabled = False
                MainForm.Instance.Tool_Delete.Enabled = True
            End If
        End If

    End Sub

    Private Sub LV_Details_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Passes the clicked column index to the sorter, and Sort reorders the rows using that
        ' column's SortKind.
        _lvwColumnSorter.ColumnToSort = e.Column
        DetailsListView.Sort()
    End Sub

    Private Sub LV_Details_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles DetailsListView.DrawColumnHeader, CustomerListView.DrawColumnHeader
        ' Draws both lists' headers by hand in bold royal blue, centred, shortening any title that
        ' does not fit. TextMeasureLabel is used as a measuring tool: its width after its text is
        ' set is taken as the text's width.
        Dim fnt As Font = New Font("MS UI Gothic", 11.25, FontStyle.Bold)
        Dim strFormatFlags As StringFormat = New StringFormat()
        Dim txtLength As Integer = 0
        Dim txtContent As String = ""
        Dim rectLeft As Integer
        Dim rectTop As Integer

        TextMeasureLabel.Text = e.Header.Text
        txtContent = e.Header.Text

        ' Drops one character at a time and appends "…" until the label is narrower than the
        ' column; a five-character title in a narrow column is tried as four characters plus "…",
        ' then three, and so on.
        If e.Bounds.Width < TextMeasureLabel.Width Then
            For txtLength = e.Header.Text.Length - 1 To 0 Step -1
                txtContent = Mid(e.Header.Text, 1, txtLength) & "…"
                TextMeasureLabel.Text = txtContent
                If e.Bounds.Width > TextMeasureLabel.Width Then
                    Exit For
                End If
            Next
        End If

        '余白を挟んで、中央寄せ表示
        If e.Bounds.Width < TextMeasureLabel.Width Then
            ' If even "…" alone does not fit, the header is left blank.
            txtContent = ""
        End If
        ' Centring example: a 100-pixel column and a 60-pixel text give an offset of 20 from the
        ' column's left edge.
        rectLeft = (e.Bounds.Width - TextMeasureLabel.Width) / 2
        rectTop = (e.Bounds.Height - TextMeasureLabel.Height) / 2

        e.DrawBackground()
        e.Graphics.DrawString(txtContent, fnt, Brushes.RoyalBlue, e.Bounds.Left + rectLeft, rectTop)
        ' The font and StringFormat are created on every header paint, so they are disposed here
        ' each time.
        fnt.Dispose()
        strFormatFlags.Dispose()

    End Sub

    Private Sub LV_Details_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles DetailsListView.DrawItem, CustomerListView.DrawItem
        ' Only headers are painted by hand; rows and subitems use the default drawing.
        e.DrawDefault = True
    End Sub

    Private Sub LV_Details_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles DetailsListView.DrawSubItem, CustomerListView.DrawSubItem

        e.DrawDefault = True

    End Sub

    Private Sub LV_Details_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsListView.SelectedIndexChanged
        ' Fills the detail panel for the highlighted slip from its header row and line count, lays
        ' the labels out left to right, and enables the slip actions. All actions are disabled
        ' first, so they stay off whenever nothing is selected.
        Dim denpyono As Integer = 0
        Dim denpyoubn As Integer = 0
        Dim intLeft As Integer
        Dim strSQL As String = ""
        Dim strDenpyoubn As String

        Dim stDetails As DataTable = New DataTable()
        Dim stMeisai As DataTable = New DataTable()

        intLeft = 0

        ' The panel is blanked first so a failed lookup never shows the previous slip's details.
        SlipTypeIcon.Image = Nothing
        DetailTitleLabel.Text = ""
        DetailSlipTypeLabel.Text = ""
        DetailCustomerLabel.Text = ""
        DetailSlipDateLabel.Text = ""
        DetailLineCountLabel.Text = ""
        DetailUpdatedLabel.Text = ""
        DetailCreatedLabel.Text = ""

        MainForm.Instance.Tool_Copy.Enabled = False
        MainForm.Instance.FileMenu_Copy.Enabled = False
        MainForm.Instance.Tool_Edit.Enabled = False
        MainForm.Instance.Tool_Delete.Enabled = False
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        MainForm.Instance.FileMenu_Print.Enabled = False
        MainForm.Instance.EditMenu_Edit.Enabled = False
        MainForm.Instance.EditMenu_Delete.Enabled = False

        ' Selection change also fires when a selection is removed, for example during Items.Clear
        ' in LoadSlips, and then the panel simply stays blank.
        If Me.DetailsListView.SelectedItems.Count = 0 Then
            '表示データがない場合
            Exit Sub
        End If

        ' Turns the list label back into type 1 to 3 and shows the full form name, for example
        ' "見積" becomes 1 and "見積書".
        strDenpyoubn = Me.DetailsListView.SelectedItems(0).SubItems(4).Text
        '文字列で来たものを数値に変更
        If strDenpyoubn = "見積" Then
            denpyoubn = 1
            DetailSlipTypeLabel.Text = "見積書"
        ElseIf strDenpyoubn = "納品" Then
            denpyoubn = 2
            DetailSlipTypeLabel.Text = "納品書"
        ElseIf strDenpyoubn = "請求" Then
            denpyoubn = 3
            DetailSlipTypeLabel.Text = "請求書"
        End If
        ' Types 1 to 3 pick large images 0 to 2.
        SlipTypeIcon.Image = DetailLargeImageList.Images(denpyoubn - 1)

        denpyono = CInt(Me.DetailsListView.SelectedItems(0).SubItems(5).Text)

        ' Looks up the header by the type and number pair, the same key used by DeleteSlip.
        strSQL = "SELECT * FROM TT_伝票H AS TTH WHERE TTH.伝票種=" & denpyoubn & " AND TTH.伝票番号=" & denpyono & ""

        stDetails.Rows.Clear()
        DataHelpers.TryFillDataTable(stDetails, strDbNm, strSQL)

        ' Counts the line rows in TT_伝票M for the same slip; the alias TTH here names the line
        ' table.
        strSQL = "SELECT COUNT(*) AS 明細数 FROM TT_伝票M AS TTH WHERE TTH.伝票種=" & denpyoubn & " AND TTH.伝票番号=" & denpyono & ""
        stMeisai.Rows.Clear()
        DataHelpers.TryFillDataTable(stMeisai, strDbNm, strSQL)

        ' Name and subject are trimmed, and each date label is filled only when its column is not
        ' DBNull.
        DetailTitleLabel.Text = stDetails.Rows(0).Item("件名").ToString.Trim
        DetailCustomerLabel.Text = stDetails.Rows(0).Item("得意先名").ToString.Trim
        If Not IsDBNull(stDetails.Rows(0).Item("日付")) Then
            DetailSlipDateLabel.Text = "伝票日付：" & Format(stDetails.Rows(0).Item("日付"), "yyyy/MM/dd HH:mm:ss")
        End If
        DetailLineCountLabel.Text = "明細行数：" & Format(stMeisai.Rows(0).Item("明細数"), "#,##0")
        If Not IsDBNull(stDetails.Rows(0).Item("更新日")) Then
            DetailUpdatedLabel.Text = "更新日付：" & Format(stDetails.Rows(0).Item("更新日"), "yyyy/MM/dd HH:mm:ss")
        End If
        If Not IsDBNull(stDetails.Rows(0).Item("追加日")) Then
            DetailCreatedLabel.Text = "作成日付：" & Format(stDetails.Rows(0).Item("追加日"), "yyyy/MM/dd HH:mm:ss")
        End If


        'ラベルの開始位置は間隔を置いて並べる
        intLeft = DetailTitleLabel.Left + DetailTitleLabel.Width + 10
        ' Labels are laid out in columns with 10-pixel gaps. For example, a title ending at 210
        ' and a type label ending at 80 put the customer and date labels at 220; a type label
        ' ending at 250 would put them at 260.
        If intLeft < DetailSlipTypeLabel.Left + DetailSlipTypeLabel.Width Then
            intLeft = DetailSlipTypeLabel.Left + DetailSlipTypeLabel.Width + 10
        End If

        DetailCustomerLabel.Left = intLeft
        DetailSlipDateLabel.Left = intLeft

        ' The line count label starts after the wider of the customer and date labels, and the
        ' update and creation labels follow it 10 pixels further on.
        intLeft = DetailCustomerLabel.Left + DetailCustomerLabel.Width
        If intLeft < DetailSlipDateLabel.Left + DetailSlipDateLabel.Width Then
            intLeft = DetailSlipDateLabel.Left + DetailSlipDateLabel.Width + 10
        End If

        DetailLineCountLabel.Left = intLeft

        intLeft = DetailLineCountLabel.Left + DetailLineCountLabel.Width + 10
        DetailUpdatedLabel.Left = intLeft
        DetailCreatedLabel.Left = intLeft

        Me.DetailTitleLabel.ForeColor = Color.Black

        '項目の設定
        Me.WindowState = FormWindowState.Maximized
        ' A slip is selected, so copy, edit, delete and print are all enabled.
        MainForm.Instance.Tool_Copy.Enabled = True
        MainForm.Instance.FileMenu_Copy.Enabled = True
        MainForm.Instance.Tool_Edit.Enabled = True
        MainForm.Instance.Tool_Delete.Enabled = True
        MainForm.Instance.Tool_Print_Denpyo.Enabled = True
        MainForm.Instance.FileMenu_Print.Enabled = True
        MainForm.Instance.EditMenu_Edit.Enabled = True
        MainForm.Instance.EditMenu_Delete.Enabled = True

    End Sub


    ''' <summary>
    ''' Records the button of the last mouse-up over the slip list; the double-click handler opens
    ''' the edit form only when it was the left button.
    ''' </summary>
    Private Sub LV_Details_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailsListView.MouseUp
        'クリックされたマウスのボタンの状態を取得
        clickedMouseButtons = e.Button
    End Sub

    ''' <summary>
    ''' The search icon is shown again after any resize of the search border.
    ''' </summary>
    Private Sub SearchBorder_Resized(ByVal sizeType As BorderContainer.BorderContainer.ResizeType) Handles SearchBorder.Resized
        SearchIcon.Visible = True
    End Sub

    Private Sub PB_Search_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchIcon.DoubleClick
        ' Double-clicking the icon acts exactly like clicking the main window's Search tool.
        MainForm.Instance.Tool_Search.PerformClick()
    End Sub


End Class
