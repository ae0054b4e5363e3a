' Imports a Shift_JIS comma-separated file of customers, items or set items into the database
' through a three-page wizard shown in ImportPanel. Page 1 picks and previews the file. Next
' counts the first record's fields and loads every record into CheckDataList under headers that
' all start as "<なし>". On page 2 a header click opens ColumnCombo, and the chosen field name
' becomes the header text, which is the only mapping DataCheckText reads. Page 3 shows
' DataCheckText's report; a passing check enables RunButton_Click, which inserts one row per list
' item. m_FileKind selects the field list, checks and table throughout.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Utilities


''' <summary>
''' Only one page panel at a time is parented to ImportPanel, and the other two wait on
''' SelectFileTab, CheckDataTab or ConfirmTab. m_PageIndex records which of the three pages is
''' showing, and the Next and Prev handlers move it by one.
''' </summary>
Public Class DataImportForm

#Region "メンバー変数"

  ''' <summary>
  ''' Set to the loaded form in DataImportForm_Load and exposed through Instance, so other code can
  ''' reach the open import window.
  ''' </summary>
  Private Shared s_Form As DataImportForm

  ''' <summary>
  ''' Taken from MainForm.DbConnection on load and again whenever ImportKind is set. Every duplicate
  ''' lookup and insert in this form uses it.
  ''' </summary>
  Private m_ConnectString As String                                           'コネクト文字列
  ''' <summary>
  ''' 1 = file selection, 2 = column mapping, 3 = confirmation. NextButton_Click and
  ''' PrevButton_Click branch on it.
  ''' </summary>
  Private m_PageIndex As Long                                                 'ページインデックス
  ''' <summary>
  ''' True when the loaded data or a header mapping has changed since DataCheckText last ran. Page
  ''' 2's Next runs the check only while it is set, then clears it.
  ''' </summary>
  Private m_ChParentRunFlag As Boolean                                        '親画面の再表示フラグ
  ''' <summary>
  ''' Path of the file last loaded into CheckDataList. When Next is pressed with the same path the
  ''' list is not reloaded, so header mappings chosen earlier survive a trip back to page 1.
  ''' </summary>
  Private m_PastDataPath As String                                            '前回のファイルパス
  ''' <summary>
  ''' Physical line count of the preview text, set by NowDataListView while sizing its progress bar.
  ''' </summary>
  Private m_SrcRecCnt As Long                                                 'RecodeCount


  ''' <summary>
  ''' 1 customer, 2 item, 3 set item. It is written through ImportKind and read through ImportKind
  ''' or SelectedKind.
  ''' </summary>
  Private m_FileKind As Integer                                               'DataImport_Textで選択されたファイル種類を取得

  'ListView
  Private m_LV_WidthDef As Integer = 0                                        'ListViewの各カラムのデフォルト幅
  Private m_LV_WidthMax As Integer = 0                                        'ListViewの各カラム内の最大文字数

  'ListViewカラム設定用
  Private Structure ColumnSpec
    Public Title As String                                                    'カラム名
    Public Width As Integer                                                   'ListViewカラムのデフォルト幅
    Public Alignment As HorizontalAlignment                                   'ListViewカラムの文字寄せ
  End Structure

  ''' <summary>
  ''' Rebuilt by initiate_ListProgress with one entry per CheckDataList column: entry 0 for the row
  ''' number, then one per field of the first record.
  ''' </summary>
  Private m_LV_ColumnList() As ColumnSpec                                     'ListViewカラム設定

  '追加
  Private m_RecDataRecchk As Integer = 0                                      'RecDataTxtの行数    

  Private m_MouseButton As MouseButtons = MouseButtons.Left

  ''' <summary>
  ''' Each position is a CheckDataList column index, or 99 when no header carries that field name.
  ''' The checks skip a field whose position is 99, and the inserts write a default for it.
  ''' DataCheckText resets all of them to 99 before mapping.
  ''' </summary>
  Private m_ConColumnCode As Integer = 99                                     '得意先コード　カラム位置
  Private m_ConColumnName As Integer = 99                                     '得意先名　カラム位置
  Private m_ConColumnNameKana As Integer = 99                                 '得意先名カナ　カラム位置
  Private m_ConColumnKeisyou As Integer = 99                                  '敬称　カラム位置
  Private m_ConColumnDaihyoName As Integer = 99                               '代表者名　カラム位置
  Private m_ConColumnYubinNumber As Integer = 99                              '郵便番号　カラム位置
  Private m_ConColumnAddress1 As Integer = 99                                 '住所1　カラム位置
  Private m_ConColumnAddress2 As Integer = 99                                 '住所2　カラム位置
  Private m_ConColumnTel As Integer = 99                                      'TEL　カラム位置
  Private m_ConColumnFax As Integer = 99                                      'FAX　カラム位置
  Private m_ConColumnTantou As Integer = 99                                   '担当者　カラム位置

  ''' <summary>
  ''' Item positions are shared by kinds 2 and 3. Kind 3 also uses the two set positions below.
  ''' </summary>
  Private m_ItemColumnCode As Integer = 99                                    '商品コード　カラム位置
  Private m_ItemColumnName As Integer = 99                                    '商品名　カラム位置
  Private m_ItemColumnTani As Integer = 99                                    '単位　カラム位置
  Private m_ItemColumnPrice As Integer = 99                                   '単価　カラム位置
  Private m_ItemColumnZeiKbn As Integer = 99                                  '税区分　カラム位置
  Private m_ItemColumnJanCode As Integer = 99                                 'JANコード　カラム位置

  Private m_ItemColumnSetCode As Integer = 99                                 'セット構成商品コード　カラム位置
  Private m_ItemColumnSEQ As Integer = 99                                     '連番　カラム位置


#End Region


  ''' <summary>
  ''' Holds the form assigned by DataImportForm_Load, or whatever a caller assigns through the
  ''' setter.
  ''' </summary>
  Public Shared Property Instance() As DataImportForm
    Get
      Return s_Form
    End Get
    Set(ByVal Value As DataImportForm)
      s_Form = Value
    End Set
  End Property


  ''' <summary>
  ''' Same value as the ImportKind getter. SetAutoCmpListEmp and the header click handler read the
  ''' kind through it.
  ''' </summary>
  Public ReadOnly Property SelectedKind() As Integer
    Get
      SelectedKind = m_FileKind
    End Get
  End Property

  ''' <summary>
  ''' Puts the wizard on page 1. Only SelectFilePanel fills ImportPanel, and Next stays disabled
  ''' until FileNameBox_TextChanged finds text in the chosen file.
  ''' </summary>
  Private Sub DataImportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    'ボタンアレイのための設定
    s_Form = Me

    Me.KeyPreview = True

    'コネクト文字列を取得
    m_ConnectString = My.Forms.MainForm.DbConnection

    m_PageIndex = 1

    MessageLabel.Text = "「参照」ボタンよりテキストファイルを選択し、「次へ」ボタンをクリックしてください。"

    '画面初期化
    SelectFilePanel.Parent = ImportPanel
    SelectFilePanel.Dock = DockStyle.Fill

    ' CheckDataList and ConfirmPanel wait on their tabs until NextButton_Click moves them into
    ' ImportPanel.
    CheckDataList.Parent = CheckDataTab

    ConfirmPanel.Parent = ConfirmTab

    '画面初期値設定
    PrevButton.Enabled = False
    NextButton.Enabled = False
    RunButton.Enabled = False
    ' The header-row checkbox matters only while the record list is on screen, so NextButton_Click
    ' shows it on page 2 alone.
    FirstLineCheck.Visible = False


    ' Read-only together with the KeyPress handler below, so the path changes only through
    ' SelectFileButton_Click.
    FileNameBox.ReadOnly = True
  End Sub

  '＊＊＊引数のコンボボックスにオートコンプリートセット＊＊＊
  Private Sub SetAutoCmpListEmp()

    ' No header is being mapped now, so the SelectedIndexChanged raised below renames no column.
    m_SelectedColumnIndex = 0
    ColumnCombo.Items.Clear() 'リスト内部をクリア
    ColumnCombo.Items.Add("<なし>")
    ' Index 0, "<なし>", means the column is not imported. Kind 3 offers the set key fields first
    ' and then the item fields, because a set row carries both. Any other kind leaves only "<なし>".
    Select Case Me.SelectedKind
      Case 1
        ColumnCombo.Items.Add("得意先コード") '追加
        ColumnCombo.Items.Add("得意先名") '追加
        ColumnCombo.Items.Add("得意先名カナ") '追加
        ColumnCombo.Items.Add("敬称") '追加
        ColumnCombo.Items.Add("代表者名") '追加
        ColumnCombo.Items.Add("郵便番号") '追加
        ColumnCombo.Items.Add("住所1") '追加
        ColumnCombo.Items.Add("住所2") '追加
        ColumnCombo.Items.Add("TEL") '追加
        ColumnCombo.Items.Add("FAX") '追加
        ColumnCombo.Items.Add("担当者1") '追加
      Case 2
        ColumnCombo.Items.Add("商品コード") '追加
        ColumnCombo.Items.Add("商品名") '追加
        ColumnCombo.Items.Add("単位") '追加
        ColumnCombo.Items.Add("単価") '追加
        ColumnCombo.Items.Add("税区分") '追加
        ColumnCombo.Items.Add("JANコード") '追加
      Case 3
        ColumnCombo.Items.Add("セット商品コード") '追加
        ColumnCombo.Items.Add("連番") '追加
        ColumnCombo.Items.Add("商品コード") '追加
        ColumnCombo.Items.Add("商品名") '追加
        ColumnCombo.Items.Add("単位") '追加
        ColumnCombo.Items.Add("単価") '追加
        ColumnCombo.Items.Add("税区分") '追加
        ColumnCombo.Items.Add("JANコード") '追加
    End Select
    ColumnCombo.SelectedIndex = 0 '初期表示
  End Sub

  '＊＊＊ListView用進捗表示設定＊＊＊
  Private Sub initiate_ListProgress()
    'カテゴリ rec 
    ReDim m_LV_ColumnList(Me.m_RecDataRecchk)

    ' The ReDim to m_RecDataRecchk gives N+1 entries. For a first record "001,abc,xyz", N is 3 and
    ' the list gets 行数 plus three "<なし>" columns. When N is 0 the single entry keeps its default
    ' empty title and zero width.
    If Me.m_RecDataRecchk > 0 Then
      '先頭がALL 1 Count
      m_LV_ColumnList(0).Title = "行数"
      m_LV_ColumnList(0).Width = 50
      m_LV_ColumnList(0).Alignment = HorizontalAlignment.Left

      '残りは Rec全部
      For ii = 1 To Me.m_RecDataRecchk
        ' Every field column starts unmapped. Its header text is the mapping, and only
        ' ColumnCombo_SelectedIndexChanged changes it later.
        m_LV_ColumnList(ii).Title = "<なし>"
        m_LV_ColumnList(ii).Width = 100
        m_LV_ColumnList(ii).Alignment = HorizontalAlignment.Left
      Next
    End If
    '領域設定
    CheckDataList.View = View.Details                                                    'グリッド型ビュー設定
    CheckDataList.FullRowSelect = True
    CheckDataList.LabelEdit = False
    CheckDataList.GridLines = True
    CheckDataList.LargeImageList = DetailImages
    CheckDataList.SmallImageList = DetailImages

    ' Clearing and re-adding the columns discards any header names chosen before, so each reload
    ' starts with no mapping.
    CheckDataList.Columns.Clear() 'リスト内部をクリア
    For ii = 0 To UBound(m_LV_ColumnList)
      CheckDataList.Columns.Add(m_LV_ColumnList(ii).Title, m_LV_ColumnList(ii).Width, m_LV_ColumnList(ii).Alignment)
    Next

  End Sub


#Region "ページ制御系"

  ''' <summary>
  ''' The setter also reloads m_ConnectString from MainForm, so the connection is present even if
  ''' the kind is set before Load runs.
  ''' </summary>
  Public Property ImportKind() As Integer

    Get
      Return m_FileKind
    End Get

    Set(ByVal value As Integer)

      m_FileKind = value
      m_ConnectString = My.Forms.MainForm.DbConnection

    End Set
  End Property

  '  m_FileKind
  '　1:Cust
  '　2:Item
  '　3:Set

  ''' <summary>
  ''' 「次へ」ボタン制御
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click

    ' Page 1 goes to page 2 and page 2 to page 3. On page 3 Next is disabled, and any other value
    ' does nothing.
    Select Case m_PageIndex
      Case 1

        ' A new path triggers a full reload. The same path keeps the list and its header mapping
        ' as they are.
        If m_PastDataPath <> FileNameBox.Text Then

          'FlagOff
          'データ未加工時のみテキスト加工実行
          If TextFileCheck() = True Then
            MessageBox.Show("選択されたファイルに誤りがあります。" & vbNewLine & "「参照」ボタンより再度テキストファイルを選択してください。", "ファイル選択エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
          End If
          If NowDataListView() = True Then
            Exit Sub
          End If
          ' Recorded only after both steps succeed, so a failed load is tried again on the next
          ' click.
          m_PastDataPath = FileNameBox.Text
          ' Freshly loaded data has not been checked yet, so page 2's Next must run DataCheckText.
          m_ChParentRunFlag = True

        End If

        'データ選択が同じだった場合　フラグオフで終了
        MessageLabel.Text = "以下のデータでよろしければ「次へ」ボタンをクリックしてください。"
        MessageLabel.ForeColor = Color.Red

        ' Page 2 layout: CheckDataList takes ImportPanel while the other two panels go back to
        ' their tabs.
        SelectFilePanel.Parent = SelectFileTab
        CheckDataList.Parent = ImportPanel
        ConfirmPanel.Parent = ConfirmTab

        PrevButton.Enabled = True
        NextButton.Enabled = True                                                       '毎回更新
        FirstLineCheck.Visible = True

        m_PageIndex = 2
        ' Import stays disabled until DataCheckText passes on the way to page 3.
        RunButton.Enabled = False

      Case 2

        ' With no change since the last check, the earlier result is kept as it is, both in
        ' ConfirmBox and in RunButton.
        If m_ChParentRunFlag = True Then
          ' DataCheckText returns True only when every check passed, and RunButton follows that
          ' result.
          If DataCheckText() = True Then
            RunButton.Enabled = True
          Else
            RunButton.Enabled = False
          End If
          m_ChParentRunFlag = False
        End If

        SelectFilePanel.Parent = SelectFileTab
        CheckDataList.Parent = CheckDataTab
        ConfirmPanel.Parent = ImportPanel
        ConfirmPanel.Dock = DockStyle.Fill

        PrevButton.Enabled = True
        ' Page 3 is the last page, so Next is disabled and only Prev or 取込開始 remain.
        NextButton.Enabled = False
        FirstLineCheck.Visible = False

        m_PageIndex = 3
      Case Else

    End Select

  End Sub

  ''' <summary>
  ''' 「戻る」ボタン制御
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub PrevButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevButton.Click

    ' Prev moves one page back. On page 1 it has no case and is normally disabled.
    Select Case m_PageIndex
      Case 2

        MessageLabel.Text = "「参照」ボタンよりテキストファイルを選択し、「次へ」ボタンをクリックしてください。"

        SelectFilePanel.Parent = ImportPanel
        CheckDataList.Parent = CheckDataTab
        ConfirmPanel.Parent = ConfirmTab

        ' Going back to file selection turns 取込開始 off. It can come back only through page 2's Next
        ' and a passing check.
        PrevButton.Enabled = False
        NextButton.Enabled = True
        RunButton.Enabled = False

        m_PageIndex = 1

      Case 3

        ' Returning from page 3 restores page 2's layout without reloading the list, so the header
        ' mappings stay.
        MessageLabel.Text = "以下のデータで整合性の確認を行います。" & vbNewLine & _
                                "よろしければ「次へ」ボタンをクリックしてください。"

        SelectFilePanel.Parent = SelectFileTab
        CheckDataList.Parent = ImportPanel
        ConfirmPanel.Parent = ConfirmTab

        PrevButton.Enabled = True
        NextButton.Enabled = True
        ' A check that passed runs again on the way forward, so 取込開始 comes back with it.
        m_ChParentRunFlag = RunButton.Enabled
        RunButton.Enabled = False

        m_PageIndex = 2
    End Select
  End Sub
#End Region


  ''' <summary>
  ''' 参照ボタンのクリック時イベント.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub SelectFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectFileButton.Click

    Dim ofd As New OpenFileDialog()

    'はじめのファイル名を指定する
    'はじめに「ファイル名」で表示される文字列を指定する
    ofd.FileName = "*.txt;*.csv"
    'はじめに表示されるフォルダを指定する
    '指定しない（空の文字列）の時は、現在のディレクトリが表示される
    ofd.InitialDirectory = System.Windows.Forms.Application.StartupPath
    ' FilterIndex 1 opens on the .txt/.csv filter. The "all files" filter lets other extensions
    ' through, and they are parsed as comma-separated text all the same.
    ofd.Filter = "テキストファイル(*.txt,*.csv)|*.txt;*.csv|すべてのファイル(*.*)|*.*"
    ofd.FilterIndex = 1
    'ダイアログのタイトルを指定する
    ofd.Title = "テキストファイルを選択してください"
    'ダイアログを閉じる前に現在のディレクトリを復元するようにする
    ofd.RestoreDirectory = True
    'ファイルが存在しない時に警告メッセージを表示する
    'デフォルトでTrue
    ofd.CheckFileExists = True
    'パスが存在しない時に警告メッセージを表示する
    'デフォルトでTrue
    ofd.CheckPathExists = True

    'ダイアログを表示する
    If ofd.ShowDialog() = DialogResult.OK Then

      ' Clearing the path first makes the later assignment raise TextChanged even when the same
      ' file is chosen again, so the preview is always reread.
      FileNameBox.Text = ""
      FileDataBox.Text = ""

      'OKボタンがクリックされたとき、選択されたファイル名を表示する
      'ファイル選択
      FileNameBox.Text = ofd.FileName

      ' Prev is turned off here. FileNameBox_TextChanged then sets Prev and Next together from
      ' whether the file had any text.
      PrevButton.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' ※リッチテキストボックスにタブ、スペースなどの制御文字を入れさせないため
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub FileNameBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FileNameBox.KeyPress
    ' Every key press is marked handled, so nothing typed reaches the box and only code sets its
    ' text.
    e.Handled = True
  End Sub

  ''' <summary>
  ''' ※リッチテキストボックスにタブ、スペースなどの制御文字を入れさせないため
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub FileDataBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FileDataBox.KeyPress
    ' Like the path box, the preview box takes text only from FileNameBox_TextChanged.
    e.Handled = True
  End Sub

  'テキストファイル内容表示
  Private Sub FileNameBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNameBox.TextChanged

    Dim strLine As String
    Dim sr As StreamReader

    ' Clearing the path in SelectFileButton_Click raises this event with empty text. Returning
    ' here avoids opening an empty path.
    If FileNameBox.Text = "" Then
      Exit Sub
    End If

    'ファイルを読み込みモードで開く
    sr = New StreamReader(FileNameBox.Text, System.Text.Encoding.GetEncoding(932))
    'ファイルの内容を全て読み込む
    strLine = sr.ReadToEnd()
    ' The whole file is read into memory. NowDataListView later counts lines from this preview
    ' text.
    sr.Close()

    FileDataBox.Text = strLine
    'リッチテキストボックスに表示
    If FileDataBox.TextLength > 0 Then
      PrevButton.Enabled = True
      NextButton.Enabled = True
    Else
      PrevButton.Enabled = False
      NextButton.Enabled = False
    End If

  End Sub

  'Textファイル整形
  Private Function TextFileCheck() As Boolean

    Dim errFlg As Boolean = False

    Dim strLine As String = ""
    Dim iRecChk As Long = 0

    Dim PF As New WaitForm                                                          'プログレスバー作成

    PF.Title = "進捗状況"
    PF.ProgressMaximum = 1
    PF.ProgressValue = 1

    PF.Show()
    ' Only the first record is read. Its field count becomes m_RecDataRecchk, which fixes how many
    ' field columns CheckDataList gets. A first record "a,b,,d" gives 4, because empty fields
    ' still count.
    Try
      '------------1行目の項目数Check-----------------------------
      'CSVファイル開く
      Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileNameBox.Text, System.Text.Encoding.GetEncoding("Shift_JIS"))
        MyReader.TextFieldType = FileIO.FieldType.Delimited                   'デリミタ区切りを指定
        MyReader.SetDelimiters(",")
        While Not MyReader.EndOfData
          PF.Message = "データを抽出中です。しばらくお待ちください。"
          PF.Refresh()
          Application.DoEvents()
          ' A cancel before the first record leaves iRecChk at 0, so the list is later built with
          ' no field columns.
          If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit While
          End If
          'データ取得
          Dim currentRow As String() = MyReader.ReadFields()                  'データ取得
          iRecChk = 0
          For Each currentField As String In currentRow
            iRecChk += 1
          Next
          ' Leaves after one record. The rest of the file is read by NowDataListView.
          Exit While
        End While
        ' An empty file never enters the loop and also stores 0.
        Me.m_RecDataRecchk = CInt(iRecChk)
        PF.Close()
        PF.Dispose()
      End Using
      ' False means the count was taken. The Catch branch returns True instead, for example when
      ' TextFieldParser meets a malformed quoted field in the first record.
      TextFileCheck = False
    Catch oExcept As Exception
      MsgBox("テキストファイルに誤りがあります。" & vbNewLine & vbNewLine & _
              "内容を確認して再度実行してください。", MsgBoxStyle.Critical, Me.Text)
      PF.Close()
      PF.Dispose()
      TextFileCheck = True
    End Try

  End Function

  ''' <summary>
  ''' Loads every record of the file into the list and rebuilds the columns with no mapping. A
  ''' failure part way through leaves the rows added so far and returns True.
  ''' </summary>
  Private Function NowDataListView() As Boolean
    'データをテキストボックスから読み込む
    Dim delim As String = ","

    Dim PF As New WaitForm                                                         'プログレスバー作成

    Dim iRecChk As Integer = 0    'レコードカウント
    Dim jRow As Long = 0          '行数
    Dim srTxt As StreamReader = Nothing
    Try

      srTxt = New StreamReader(FileNameBox.Text, System.Text.Encoding.GetEncoding(932))
      ' Lines are counted from the preview text rather than the file, only to size the progress
      ' bar. "a\r\nb\r\n" counts 2, since ReadLine stops at the final line break.
      Dim msTxt As MemoryStream = New MemoryStream(System.Text.Encoding.GetEncoding(932).GetBytes(FileDataBox.Text))
      Dim sr As StreamReader = New StreamReader(msTxt)
      Me.m_SrcRecCnt = 0
      While sr.Peek > -1
        jRow += 1
        sr.ReadLine()
      End While
      sr.Close()

      Me.m_SrcRecCnt = jRow

      '-------------------
      'テキストデータ行数Check
      'CSVファイル開く
      '-------------------
      initiate_ListProgress()
      ' Columns are rebuilt and the combo refilled before any row is added, so every reload,
      ' including a FirstLineCheck toggle, drops the previous header mapping.
      SetAutoCmpListEmp()

      ' BeginUpdate holds repainting until EndUpdate. Both the normal path and the Catch branch
      ' call EndUpdate.
      CheckDataList.BeginUpdate()
      CheckDataList.Items.Clear()

      PF.Title = "進捗状況"
      PF.ProgressMaximum = CInt(jRow)
      PF.ProgressValue = 1
      PF.Show()

      Dim iRecChk2 As Long = 0

      'パーサーの設定

      'CSVファイル開く
      Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileNameBox.Text, System.Text.Encoding.GetEncoding("Shift_JIS"))
        MyReader.TextFieldType = FileIO.FieldType.Delimited                   'デリミタ区切りを指定
        MyReader.SetDelimiters(",")
        While Not MyReader.EndOfData
          iRecChk2 += 1
          PF.ProgressValue = CInt(iRecChk2)
          PF.ProgressMaximum = CInt(jRow)
          ' The counter shows finished records, iRecChk2 - 1, against the line count. A quoted
          ' field containing line breaks makes one record span several lines, so the two totals
          ' need not end equal.
          PF.Message = "データを加工してます。しばらくお待ちください。" & vbNewLine & _
                      vbNewLine & _
                      Format(iRecChk2 - 1, "#,##0").ToString & " / " & Format(jRow, "#,##0").ToString
          PF.Refresh()
          Application.DoEvents()
          ' A cancel ends the loop with the rows added so far, and it is not treated as a failure.
          If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit While
          End If

          'データ取得
          Dim currentRow As String() = MyReader.ReadFields()         'データ取得
          'データ配列設定
          Dim rowItems() As String = New String() {Format(iRecChk2, "0000").ToString}                'データ記憶場所
          'データ挿入位置
          iRecChk = 1

          ' Fields fill cells 1 onward in file order, so cell i lines up with column i and its
          ' header mapping.
          For Each curList As String In currentRow

            ' The field is kept as read, spaces and line breaks included; it is what gets checked
            ' and inserted.
            ReDim Preserve rowItems(iRecChk)
            rowItems(iRecChk) = curList

            iRecChk += 1

          Next
          ' A record shorter than the first gets empty fields up to the column count, so every
          ' mapped column has a cell in each row.
          Do While iRecChk <= Me.m_RecDataRecchk
            ReDim Preserve rowItems(iRecChk)
            rowItems(iRecChk) = ""
            iRecChk += 1
          Loop
          '１行目スキップするか
          If iRecChk2 = 1 And FirstLineCheck.Checked = True Then 'これで１行目がチェックできるはず
          Else
            ' With FirstLineCheck ticked, the first record is read but not listed. Numbering still
            ' counts it, so the first listed row is 0002 and matches its place in the file.
            CheckDataList.Items.Add(New ListViewItem(rowItems))
          End If
        End While

        PF.Close()
        PF.Dispose()

      End Using

      srTxt.Close()
      CheckDataList.EndUpdate()

    Catch
      MsgBox("データを加工中にエラーが発生しました。" & vbNewLine & vbNewLine & _
    "内容を確認して再度実行してください。", MsgBoxStyle.Critical, Me.Text)

      ' The wait form and the file reader are closed here too, because the failure skipped the
      ' Close calls on the normal path.
      PF.Close()
      PF.Dispose()
      If srTxt IsNot Nothing Then srTxt.Close()

      CheckDataList.EndUpdate()
      NowDataListView = True

    End Try

  End Function


#Region "補完リスト起動/ﾌｫｰｶｽ失なったら消える"

  'データチェック画面での連番などのカラム名のKeypressの処理を記載。
  ''' <summary>
  ''' ※リッチテキストボックスにタブ、スペースなどの制御文字を入れさせないため
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ConfirmBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ConfirmBox.KeyPress
    ' ConfirmBox holds the check report. Every key is swallowed, so only DataCheckText and
    ' RunButton_Click write to it.
    e.Handled = True
  End Sub

#End Region

#Region "DataCheckText"
  ''' <summary>
  ''' Checks the mapped data in four stages: required fields mapped, keys already in the database,
  ''' blank names, then byte lengths and formats. Each stage appends its result to ConfirmBox. A
  ''' missing required mapping returns False at once; after that every stage runs and collects its
  ''' errors, so the report lists all problems together. Returns True only when nothing was flagged
  ''' and no stage was cancelled.
  ''' </summary>
  Private Function DataCheckText() As Boolean
    ''データチェック必要項目追加
    ''等コード
    ''品名、品名検索、型式　（出庫）
    ''品名検索、型式　（入庫）

    Dim iY As Integer = 0

    Dim CommandText As String = ""
    Dim strName As String = ""                                                      'コード名記憶場所
    Dim strDtTable As DataTable = New DataTable

    Dim errFlg As Boolean = False

    Dim PF As WaitForm
    '---------------------------------------SQL検査変数--------------------------------
    m_ConColumnCode = 99
    m_ConColumnName = 99
    m_ConColumnNameKana = 99
    m_ConColumnKeisyou = 99
    m_ConColumnDaihyoName = 99
    m_ConColumnYubinNumber = 99
    m_ConColumnAddress1 = 99
    m_ConColumnAddress2 = 99
    m_ConColumnTel = 99
    m_ConColumnFax = 99
    m_ConColumnTantou = 99

    m_ItemColumnCode = 99
    m_ItemColumnName = 99
    m_ItemColumnTani = 99
    m_ItemColumnPrice = 99
    m_ItemColumnZeiKbn = 99
    m_ItemColumnJanCode = 99

    m_ItemColumnSetCode = 99
    m_ItemColumnSEQ = 99

    '---------------------------------------SQL検査用カラム位置取得--------------------

    For iY = 0 To Me.CheckDataList.Columns.Count - 1
      ' Mapping goes by header text only. IsColumnTitleUsed keeps each field title on at most one
      ' column, so each position is set once. "<なし>" matches nothing and leaves its column unused.
      Dim strListViewHeader As String = CheckDataList.Columns(iY).Text

      '得意先
      If strListViewHeader = "得意先コード" Then
        m_ConColumnCode = iY
      ElseIf strListViewHeader = "得意先名" Then
        m_ConColumnName = iY
      ElseIf strListViewHeader = "得意先名カナ" Then
        m_ConColumnNameKana = iY
      ElseIf strListViewHeader = "敬称" Then
        m_ConColumnKeisyou = iY
      ElseIf strListViewHeader = "代表者名" Then
        m_ConColumnDaihyoName = iY
      ElseIf strListViewHeader = "郵便番号" Then
        m_ConColumnYubinNumber = iY
      ElseIf strListViewHeader = "住所1" Then
        m_ConColumnAddress1 = iY
      ElseIf strListViewHeader = "住所2" Then
        m_ConColumnAddress2 = iY
      ElseIf strListViewHeader = "TEL" Then
        m_ConColumnTel = iY
      ElseIf strListViewHeader = "FAX" Then
        m_ConColumnFax = iY
      ElseIf strListViewHeader = "担当者1" Then
        m_ConColumnTantou = iY

        '商品
      ElseIf strListViewHeader = "商品コード" Then
        m_ItemColumnCode = iY
      ElseIf strListViewHeader = "商品名" Then
        m_ItemColumnName = iY
      ElseIf strListViewHeader = "単位" Then
        m_ItemColumnTani = iY
      ElseIf strListViewHeader = "単価" Then
        m_ItemColumnPrice = iY
      ElseIf strListViewHeader = "税区分" Then
        m_ItemColumnZeiKbn = iY
      ElseIf strListViewHeader = "JANコード" Then
        m_ItemColumnJanCode = iY

        'セット商品情報

      ElseIf strListViewHeader = "セット商品コード" Then
        m_ItemColumnSetCode = iY
      ElseIf strListViewHeader = "連番" Then
        m_ItemColumnSEQ = iY
      End If
    Next

    '必須項目の確認

    ConfirmBox.Text = ""
    ' The report is rebuilt from scratch on each run, starting with the file path.
    ConfirmBox.Text = "ファイル名：" & FileNameBox.Text

    Select Case m_FileKind

      Case 1   '得意先
        ' Kind 1 needs code and name, kind 2 code and name, kind 3 set code and 連番. Other fields
        ' may stay unmapped, and RunButton_Click then writes defaults for them.
        If (m_ConColumnCode = 99) Or (m_ConColumnName = 99) Then
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "必須項目が選択されていません。【得意先コード】【得意先名】"
          errFlg = True
        End If

      Case 2   '商品
        If (m_ItemColumnCode = 99) Or (m_ItemColumnName = 99) Then
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "必須項目が選択されていません。【商品コード】【商品名】"
          errFlg = True
        End If

        'セット商品情報
      Case 3
        If (m_ItemColumnSetCode = 99) Or (m_ItemColumnSEQ = 99) Then
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "必須項目が選択されていません。【セット商品コード】【連番】"
          errFlg = True
        End If

    End Select

    ' Returning before the row stages means those stages can index subitems with the required
    ' positions without meeting 99.
    If errFlg = True Then
      ConfirmBox.Text += vbNewLine & vbNewLine & _
              "テキストファイルを確認後再度実行してください。"
      Return False
    End If

    '-------------------------------------重複項目検査---------------------------------

    PF = New WaitForm
    PF.Title = "進捗状況"
    ' One WaitForm is reused for all three row loops. It is re-shown with a fresh count before
    ' each.
    PF.ProgressMaximum = CheckDataList.Items.Count
    PF.ProgressValue = 1
    PF.Show()

    iY = 0
    strName = ""

    ' A duplicate here is a key already present in the database. Two rows with the same new key in
    ' the file are not compared with each other.
    For iY = 0 To CheckDataList.Items.Count - 1

      PF.ProgressValue = iY + 1
      PF.ProgressMaximum = CheckDataList.Items.Count

      Select Case m_FileKind
        Case 1
          PF.Message = "得意先コードの重複をチェックしています。しばらくお待ちください。" & vbNewLine & _
                          vbNewLine & _
                          Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
        Case 2
          PF.Message = "商品コードの重複をチェックしています。しばらくお待ちください。" & vbNewLine & _
                          vbNewLine & _
                          Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
      End Select
      PF.Refresh()
      Application.DoEvents()
      If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Exit For
      End If

      Select Case m_FileKind
        Case 1
          ' Only numeric codes are looked up; the format stage reports a non-numeric code. A
          ' customer code is matched against SEQ, because RunButton_Click stores the code in that
          ' column.
          If IsNumeric(CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text) Then
            ' ToSqlNumber turns the text into an invariant number literal, so "0012" is queried as
            ' 12.
            CommandText = "SELECT * FROM TM_得意先 WHERE SEQ=" & ToSqlNumber(CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text) & ""
            ' The same table is reused for every lookup. Clearing its rows first makes Rows.Count
            ' reflect only this row's query.
            strDtTable.Rows.Clear()
            Call DataHelpers.TryFillDataTable(strDtTable, m_ConnectString, CommandText)
            If strDtTable.Rows.Count > 0 Then
              ' Hits are collected as lines such as "0003行目：120" and reported together after the
              ' loop.
              If strName <> "" Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text
              Else
                strName = CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text
              End If
            End If
          End If
        Case 2
          If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text) Then
            CommandText = "SELECT * FROM TM_商品 WHERE 商品コード=" & ToSqlNumber(CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text) & ""
            strDtTable.Rows.Clear()
            Call DataHelpers.TryFillDataTable(strDtTable, m_ConnectString, CommandText)
            If strDtTable.Rows.Count > 0 Then
              If strName <> "" Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text
              Else
                strName = CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text
              End If
            End If
          End If
        Case 3
          ' For a set row both parts must be numeric. The pair of set code and 連番 is the key,
          ' reported as "0005行目：10-2".
          If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text) And IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text) Then
            CommandText = "SELECT * FROM TM_セット情報 WHERE セット商品コード=" & ToSqlNumber(CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text) & " AND SEQ=" & ToSqlNumber(CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text)
            strDtTable.Rows.Clear()
            Call DataHelpers.TryFillDataTable(strDtTable, m_ConnectString, CommandText)
            If strDtTable.Rows.Count > 0 Then
              If strName <> "" Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text & "-" & CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text
              Else
                strName = CheckDataList.Items(iY).Text & "行目：" & CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text & "-" & CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text
              End If
            End If
          End If
      End Select
    Next
    ' Hidden rather than closed, so the same WaitForm can be shown again for the next stage.
    PF.Hide()

    ' At least one hit sets the error flag, but the remaining stages still run so that the report
    ' lists every problem.
    If strName <> "" Then

      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "得意先コード重複：あり" & vbNewLine & _
                  strName
          errFlg = True
        Case 2
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "商品コード重複：あり" & vbNewLine & _
                  strName
          errFlg = True
        Case 3
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "セット商品コード、連番重複：あり" & vbNewLine & _
                  strName
          errFlg = True
      End Select
    Else
      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "得意先コード重複：なし"
        Case 2
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "商品コード重複：なし"
        Case 3
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "セット商品コード、連番重複：なし"
      End Select
    End If

    '----------------------------------進捗ポップアップ用ｶｳﾝﾄ------------------------
    PF.Title = "進捗状況"
    PF.ProgressMaximum = CheckDataList.Items.Count
    PF.ProgressValue = 1
    PF.Show()

    '--------------------------------必須項目データ検査-----------------------------
    iY = 0
    ' strName is reused as the collector for each stage and cleared before it.
    strName = ""

    For iY = 0 To CheckDataList.Items.Count - 1

      PF.ProgressValue = iY + 1
      PF.ProgressMaximum = CheckDataList.Items.Count

      Select Case m_FileKind
        Case 1
          PF.Message = "得意先名の入力チェックをしています。しばらくお待ちください。" & vbNewLine & _
                         vbNewLine & _
                         Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
          ' A mapped but blank name cell counts as missing. This includes cells padded with "" for
          ' records shorter than the first in NowDataListView.
          If CheckDataList.Items(iY).SubItems(m_ConColumnName).Text = "" Then
            If strName <> "" Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目"
            Else
              strName = CheckDataList.Items(iY).Text & "行目"
            End If
          End If
        Case 2
          PF.Message = "商品名の入力チェックをしています。しばらくお待ちください。" & vbNewLine & _
                         vbNewLine & _
                         Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
          If CheckDataList.Items(iY).SubItems(m_ItemColumnName).Text = "" Then
            If strName <> "" Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目"
            Else
              strName = CheckDataList.Items(iY).Text & "行目"
            End If
          End If
      End Select
      PF.Refresh()


      '------------２重起動防止------------
      Application.DoEvents()                                               '二重処理を防ぐ
      If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Exit For
      End If
      '------------------------------------
    Next

    PF.Hide()
    If strName <> "" Then
      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                    "得意先名未入力：あり" & vbNewLine & _
                    strName
          errFlg = True
        Case 2
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                    "商品名未入力：あり" & vbNewLine & _
                    strName
          errFlg = True
      End Select
    Else
      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "得意先名未入力：なし"
        Case 2, 3
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "商品名未入力：なし"
      End Select
    End If

    '----------------------------------------------------------------------------------

    '----------------------------------進捗ポップアップ用ｶｳﾝﾄ------------------------
    PF.Title = "進捗状況"
    PF.ProgressMaximum = CheckDataList.Items.Count
    PF.ProgressValue = 1
    PF.Show()
    '----------------------------------------------------------------------------------

    '-------------------------------------文字数制限------------------------------------
    iY = 0
    strName = ""
    Dim sjisEnc As Encoding

    ' Lengths are measured in Shift_JIS bytes, so a full-width character counts 2 and a half-width
    ' one 1. A 21-character full-width name is 42 bytes and fails the 40-byte limit, while 40
    ' half-width letters pass.
    For iY = 0 To CheckDataList.Items.Count - 1

      PF.ProgressValue = iY + 1
      PF.ProgressMaximum = CheckDataList.Items.Count

      Select Case m_FileKind
        Case 1
          PF.Message = "得意先データの文字制限チェックをしています。しばらくお待ちください。" & vbNewLine & _
              vbNewLine & _
              Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
        Case 2, 3
          PF.Message = "商品データの文字制限チェックをしています。しばらくお待ちください。" & vbNewLine & _
              vbNewLine & _
              Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
      End Select
      PF.Refresh()
      '------------２重起動防止------------
      Application.DoEvents()                                               '二重処理を防ぐ
      If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Exit For
      End If
      '------------------------------------

      sjisEnc = Encoding.GetEncoding("Shift-Jis")

      Select Case m_FileKind
        Case 1

          ' Each check runs only for a mapped field. Unmapped fields are skipped rather than
          ' reported.
          If Not m_ConColumnCode = 99 Then
            ' Customer code must be at most 6 bytes and numeric: "123456" passes, "1234567" fails
            ' the length and "12A" the type.
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text) > 6 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：得意先コード文字数制限オーバー【半角6文字以内】"
            End If
            If Not IsNumeric(CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text) Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：得意先コード文字種エラー【数値】"
            End If
          End If
          If Not m_ConColumnName = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnName).Text) > 40 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：得意先名文字数制限オーバー【全角20文字(半角40文字)以内】"
            End If
          End If
          If Not m_ConColumnNameKana = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnNameKana).Text) > 40 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：得意先名カナ文字数制限オーバー【全角20文字(半角40文字)以内】"
            End If
          End If
          If Not m_ConColumnKeisyou = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnKeisyou).Text) > 4 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：敬称文字数制限オーバー【全角2文字(半角4文字)以内】"
            End If
          End If
          If Not m_ConColumnDaihyoName = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnDaihyoName).Text) > 30 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：代表者名文字数制限オーバー【全角15文字(半角30文字)以内】"
            End If
          End If
          If Not m_ConColumnYubinNumber = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnYubinNumber).Text) > 8 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：郵便番号文字数制限オーバー【半角8文字以内】"
            End If
            ' An empty postal code is allowed. Otherwise it must be 3 digits, an optional "-",
            ' then 4 digits: "1234567" and "123-4567" pass, while "123 4567" and "12-34567" fail.
            If CheckDataList.Items(iY).SubItems(m_ConColumnYubinNumber).Text.Length > 0 Then
              If Not (System.Text.RegularExpressions.Regex.IsMatch(CheckDataList.Items(iY).SubItems(m_ConColumnYubinNumber).Text, "^[0-9]{3}[\-]?[0-9]{4}$")) Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：郵便番号入力フォーマットエラー【9999999 999-9999】"
              End If
            End If
          End If
          If Not m_ConColumnAddress1 = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnAddress1).Text) > 40 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：住所1文字数制限オーバー【全角20文字(半角40文字)以内】"
            End If
          End If
          If Not m_ConColumnAddress2 = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnAddress2).Text) > 40 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：住所2文字数制限オーバー【全角20文字(半角40文字)以内】"
            End If
          End If
          If Not m_ConColumnTel = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnTel).Text) > 20 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：TEL文字数制限オーバー【半角20文字以内】"
            End If
          End If
          If Not m_ConColumnFax = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnFax).Text) > 20 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：FAX文字数制限オーバー【半角20文字以内】"
            End If
          End If
          If Not m_ConColumnTantou = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ConColumnTantou).Text) > 30 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：担当者名文字数制限オーバー【全角15文字(半角30文字)以内】"
            End If
          End If

        Case 2, 3
          '商品スキーマ
          '商品コード Char(6); 
          '商品名 Char(20)
          '単位 Char(2)
          '単価 Numeric(7, 0)
          '課税フラグ bit
          '存在可能記号 %#&@&_$-
          'ply Sjis

          If m_FileKind = 3 Then

            ' For kind 3 the early return has already made sure that both set code and 連番 are
            ' mapped, so their positions are real columns in these checks.
            If Not m_ItemColumnSetCode = 99 Then
              If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text) > 6 Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：セット商品コード文字数制限オーバー【半角6文字以内】"
              End If
              If Not IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text) Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：セット商品コード文字種エラー【数値】"
              End If
            End If

            If Not m_ItemColumnSetCode = 99 Then
              If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text) > 2 Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：連番文字数制限オーバー【半角2文字以内】"
              End If
              If Not IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text) Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：連番文字種エラー【数値】"
              End If
            End If
          End If
          If Not m_ItemColumnCode = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text) > 6 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：商品コード文字数制限オーバー【半角6文字以内】"
            End If
            ' Kind 2 requires a numeric item code on every row. Kind 3 accepts an empty one, since
            ' IsNumeric("") is False and would otherwise flag it.
            If (m_FileKind = 2) Or CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text.Length > 0 Then
              If Not IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text) Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：商品コード文字種エラー【数値】"
              End If
            End If
          End If
          If Not m_ItemColumnName = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnName).Text) > 40 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：商品名文字数制限オーバー【全角20文字(半角40文字)以内】"
            End If
          End If
          If Not m_ItemColumnTani = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnTani).Text) > 4 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：単位文字数制限オーバー【全角2文字(半角4文字)以内】"
            End If
          End If
          If Not m_ItemColumnPrice = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text) > 7 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：単価文字数制限オーバー【半角7文字以内】"
            End If
            ' Price may be empty; otherwise it must be numeric. "1234567" passes, and "12345678"
            ' fails the 7-byte limit.
            If Not CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text = "" Then
              If Not IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text) Then
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：単価文字種エラー【数値】"
              End If
            End If
          End If
          If Not m_ItemColumnZeiKbn = 99 Then
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text) > 1 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：税区分文字数制限オーバー【半角1文字以内】"
            End If
            ' Tax class, when present, must be exactly "0" or "1". RunButton_Click writes anything
            ' else as 0.
            If Not CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text = "" Then
              Dim strZeiKbn As String = CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text
              If strZeiKbn = "0" Or strZeiKbn = "1" Then
              Else
                strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：税区分文字種エラー【0：外税、1：非課税】"
              End If
            End If
          End If
          If Not m_ItemColumnJanCode = 99 Then
            ' JAN code has only its 13-byte limit checked. Its content is inserted as text.
            If sjisEnc.GetByteCount(CheckDataList.Items(iY).SubItems(m_ItemColumnJanCode).Text) > 13 Then
              strName = strName & vbNewLine & CheckDataList.Items(iY).Text & "行目：JANコード文字数制限オーバー【半角13文字以内】"
            End If
          End If
      End Select
    Next

    ' Closed after the last stage. Its DialogResult is still read below to tell whether a stage
    ' was cancelled.
    PF.Close()
    If strName <> "" Then
      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                   "得意先データ整合性エラー：あり" & vbNewLine & _
                   strName
          errFlg = True
        Case 2, 3
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                   "商品データ整合性エラー：あり" & vbNewLine & _
                   strName
          errFlg = True
      End Select

    Else
      Select Case m_FileKind
        Case 1
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "得意先データ整合性エラー：なし"
        Case 2, 3
          ConfirmBox.Text += vbNewLine & vbNewLine & _
                  "商品データ整合性エラー：なし"
      End Select
    End If

    '---------------------------------------------------------------------

    ' A check cancelled part way has not seen every row, so it does not pass.
    If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then errFlg = True
    ' On failure the message stays red, and NextButton_Click leaves 取込開始 disabled. Success turns
    ' the message black.
    If errFlg = True Then
      Select Case m_FileKind
        Case 1
          MessageLabel.Text = "得意先データに不適切なデータが存在しています。" & vbNewLine & _
                         "テキストファイルを修正後、再度実行してください。"
        Case 2, 3
          MessageLabel.Text = "商品データに不適切なデータが存在しています。" & vbNewLine & _
                           "テキストファイルを修正後、再度実行してください。"
      End Select
      MessageLabel.ForeColor = Color.Red
      Return False
    Else
      MessageLabel.Text = "以下の情報でデータベースに登録してよろしければ「取込開始」ボタンをクリックしてください。"
      MessageLabel.ForeColor = Color.Black
      Return True
    End If


  End Function

#End Region

#Region "Import? 得意先とか商品の画面に打ち込む系　テキスト含むし"

  ''' <summary>
  ''' 取込開始ボタン押下時、データベースへ登録する.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub RunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click

    Dim iY As Integer = 0

    Dim CommandText As String = ""
    Dim strName As String = ""                                                      'コード名記憶場所
    '------------データ存在Check-------------
    '------------登録Check-----------------
    '---------DB書込み---------------------

    If CheckDataList.Items.Count = 0 Then

      ' With every row filtered out there is nothing to insert, for example a one-record file with
      ' FirstLineCheck ticked.
      Dim strMsg As String = ""
      strMsg = "処理可能なデータが無いため処理を続行できません。" & vbNewLine & vbNewLine
      strMsg += "テキストファイルを確認し、再度実行してください。"
      MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)

      Exit Sub
    End If

    ' When DataHelpers.IsConnectPcRegistered returns False for this connection, nothing is written
    ' and the message shows My.Computer.Name.
    If DataHelpers.IsConnectPcRegistered(m_ConnectString) = False Then
      Dim strMsg As String = ""
      strMsg = "ライセンス登録がされていないため、保存できません。" & vbNewLine & vbNewLine & _
               "コンピュータ名:" & My.Computer.Name & vbNewLine & vbNewLine
      strMsg += "接続可能PCを確認後、再度実行してください。"
      MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End If

    'SQL初回画面処理

    Dim PF As New WaitForm

    PF.Title = "進捗状況"
    PF.ProgressMaximum = CheckDataList.Items.Count
    PF.ProgressValue = 1
    PF.Show()

    ' Each list row becomes its own INSERT, run through DataHelpers.TryExecuteNonQuery with no
    ' transaction in this method. Cancelling stops before the next row and leaves the earlier rows
    ' in the table.
    For iY = 0 To CheckDataList.Items.Count - 1

      PF.ProgressValue = iY + 1
      PF.ProgressMaximum = CheckDataList.Items.Count

      Select Case m_FileKind
        Case 1
          PF.Message = "得意先データの登録をしています。しばらくお待ちください。" & vbNewLine & _
                          vbNewLine & _
                          Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
        Case 2, 3
          PF.Message = "商品データの登録をしています。しばらくお待ちください。" & vbNewLine & _
                          vbNewLine & _
                          Format(iY + 1, "#,##0").ToString & " / " & Format(CheckDataList.Items.Count, "#,##0").ToString
      End Select

      PF.Refresh()
      Application.DoEvents()
      If PF.DialogResult = Windows.Forms.DialogResult.Cancel Then
        Exit For
      End If

      Select Case m_FileKind
        Case 1                                                 '----得意先
          ' The column list and the VALUES clause are built in step, one value per listed column.
          ' Adding a field means adding it to both, in the same position.
          CommandText = "INSERT INTO TM_得意先 " & vbCrLf
          CommandText += "( " & vbCrLf
          CommandText += "SEQ, " & vbCrLf
          CommandText += "得意先名, " & vbCrLf
          CommandText += "得意先名カナ, " & vbCrLf
          CommandText += "敬称, " & vbCrLf
          CommandText += "代表者名, " & vbCrLf
          CommandText += "郵便番号, " & vbCrLf
          CommandText += "住所1, " & vbCrLf
          CommandText += "住所2, " & vbCrLf
          CommandText += "TEL, " & vbCrLf
          CommandText += "FAX, " & vbCrLf
          CommandText += "担当者1, " & vbCrLf
          CommandText += "追加日, " & vbCrLf
          CommandText += "追加PC名, " & vbCrLf
          CommandText += "更新日, " & vbCrLf
          CommandText += "更新PC名 " & vbCrLf
          CommandText += ") " & vbCrLf
          CommandText += "VALUES ( " & vbCrLf

          If Not m_ConColumnCode = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ConColumnCode).Text
            ' The code is narrowed first so that full-width digits pass IsNumeric: "０１２" becomes
            ' "012" and is written as 12 by ToSqlNumber.
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            If IsNumeric(strName) Then
              CommandText += ToSqlNumber(strName) & "," & vbCrLf
            Else
              CommandText += "NULL," & vbCrLf
            End If
          Else
            CommandText += strName & "NULL," & vbCrLf
          End If

          If Not m_ConColumnName = 99 Then
            ' Text fields are wrapped in single quotes with each quote doubled, so ab'c becomes
            ' 'ab''c'. Unmapped text fields are written as ''.
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnName).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnNameKana = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ConColumnNameKana).Text
            CommandText += "'" & strName.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnKeisyou = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnKeisyou).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnDaihyoName = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnDaihyoName).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnYubinNumber = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ConColumnYubinNumber).Text
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            ' The postal code is narrowed and its hyphens are removed, so "123-4567" is stored as
            ' "1234567". The check accepted both forms.
            strName = strName.Replace("-", "")
            CommandText += "'" & strName.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnAddress1 = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnAddress1).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnAddress2 = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnAddress2).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnTel = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ConColumnTel).Text
            ' TEL and FAX are narrowed so full-width digits are stored half-width. Their hyphens
            ' are kept.
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            CommandText += "'" & strName.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnFax = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ConColumnFax).Text
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            CommandText += "'" & strName.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ConColumnTantou = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ConColumnTantou).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If
          ' 追加日 is written as a #yyyy/MM/dd HH:mm:ss# literal from the local clock and 追加PC名 as
          ' the computer name. The update columns get NULL and ''.
          CommandText += "#" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "#," & vbCrLf
          CommandText += "'" & My.Computer.Name & "', " & vbCrLf
          CommandText += "NULL, " & vbCrLf
          CommandText += "'' " & vbCrLf
          CommandText += ") " & vbCrLf

          DataHelpers.TryExecuteNonQuery(m_ConnectString, CommandText)
          '----商品---------------------------
        Case 2
          CommandText = "INSERT INTO TM_商品 " & vbCrLf
          CommandText += "( " & vbCrLf
          CommandText += "商品コード, " & vbCrLf
          CommandText += "商品名, " & vbCrLf
          CommandText += "単位, " & vbCrLf
          CommandText += "単価, " & vbCrLf
          CommandText += "課税フラグ, " & vbCrLf
          CommandText += "JANコード, " & vbCrLf
          CommandText += "追加日, " & vbCrLf
          CommandText += "追加PC名, " & vbCrLf
          CommandText += "更新日, " & vbCrLf
          CommandText += "更新PC名 " & vbCrLf
          CommandText += ") " & vbCrLf
          CommandText += "VALUES ( " & vbCrLf

          If Not m_ItemColumnCode = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text
            ' Item codes follow the same rule as customer codes: narrowed, then a number literal,
            ' or NULL when not numeric.
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            If IsNumeric(strName) Then
              CommandText += ToSqlNumber(strName) & "," & vbCrLf
            Else
              CommandText += "NULL," & vbCrLf
            End If
          Else
            CommandText += "NULL," & vbCrLf
          End If

          If Not m_ItemColumnName = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnName).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ItemColumnTani = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnTani).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ItemColumnPrice = 99 Then
            If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text) Then
              ' Price is converted through CDbl and written unquoted. A non-numeric or unmapped
              ' price becomes NULL.
              CommandText += CStr(CDbl(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text)) & ", " & vbCrLf
            Else
              CommandText += "NULL, " & vbCrLf
            End If
          Else
            CommandText += "NULL, " & vbCrLf
          End If

          If Not m_ItemColumnZeiKbn = 99 Then
            If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text) Then
              ' Tax class maps 0 to 0 and 1 to 1. Every other number, non-numeric text or an
              ' unmapped column gives 0, so "2" is stored as 0.
              Select Case CDbl(CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text)
                Case 0
                  CommandText += "0, " & vbCrLf
                Case 1
                  CommandText += "1, " & vbCrLf
                Case Else
                  CommandText += "0, " & vbCrLf
              End Select
            Else
              CommandText += "0, " & vbCrLf
            End If
          Else
            CommandText += "0, " & vbCrLf
          End If

          If Not m_ItemColumnJanCode = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnJanCode).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If
          CommandText += "#" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "#," & vbCrLf
          CommandText += "'" & My.Computer.Name & "', " & vbCrLf
          CommandText += "NULL, " & vbCrLf
          CommandText += "'' " & vbCrLf
          CommandText += ") " & vbCrLf

          DataHelpers.TryExecuteNonQuery(m_ConnectString, CommandText)

        Case 3                                                 '----セット商品---------------------------
          ' Set rows carry the set key (set code, SEQ) followed by the same item fields as kind 2,
          ' each converted the same way.
          CommandText = "INSERT INTO TM_セット情報 " & vbCrLf
          CommandText += "( " & vbCrLf
          CommandText += "セット商品コード, " & vbCrLf
          CommandText += "SEQ, " & vbCrLf
          CommandText += "商品コード, " & vbCrLf
          CommandText += "商品名, " & vbCrLf
          CommandText += "単位, " & vbCrLf
          CommandText += "単価, " & vbCrLf
          CommandText += "課税フラグ, " & vbCrLf
          CommandText += "JANコード, " & vbCrLf
          CommandText += "追加日, " & vbCrLf
          CommandText += "追加PC名, " & vbCrLf
          CommandText += "更新日, " & vbCrLf
          CommandText += "更新PC名 " & vbCrLf
          CommandText += ") " & vbCrLf
          CommandText += "VALUES ( " & vbCrLf

          If Not m_ItemColumnSetCode = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ItemColumnSetCode).Text
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            If IsNumeric(strName) Then
              CommandText += ToSqlNumber(strName) & "," & vbCrLf
            Else
              CommandText += "NULL," & vbCrLf
            End If
          Else
            CommandText += "NULL," & vbCrLf
          End If

          If Not m_ItemColumnSEQ = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ItemColumnSEQ).Text
            ' 連番 goes into SEQ as a number literal, or NULL when not numeric after narrowing.
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            If IsNumeric(strName) Then
              CommandText += ToSqlNumber(strName) & "," & vbCrLf
            Else
              CommandText += "NULL," & vbCrLf
            End If
          Else
            CommandText += "NULL," & vbCrLf
          End If

          If Not m_ItemColumnCode = 99 Then
            strName = CheckDataList.Items(iY).SubItems(m_ItemColumnCode).Text
            strName = StrConv(strName, VbStrConv.Narrow, 0)
            If IsNumeric(strName) Then
              CommandText += ToSqlNumber(strName) & "," & vbCrLf
            Else
              CommandText += "NULL," & vbCrLf
            End If
          Else
            CommandText += "NULL," & vbCrLf
          End If

          If Not m_ItemColumnName = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnName).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ItemColumnTani = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnTani).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If

          If Not m_ItemColumnPrice = 99 Then
            If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text) Then
              CommandText += CStr(CDbl(CheckDataList.Items(iY).SubItems(m_ItemColumnPrice).Text)) & ", " & vbCrLf
            Else
              CommandText += "NULL, " & vbCrLf
            End If
          Else
            CommandText += "NULL, " & vbCrLf
          End If

          If Not m_ItemColumnZeiKbn = 99 Then
            If IsNumeric(CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text) Then
              Select Case CDbl(CheckDataList.Items(iY).SubItems(m_ItemColumnZeiKbn).Text)
                Case 0
                  CommandText += "0, " & vbCrLf
                Case 1
                  CommandText += "1, " & vbCrLf
                Case Else
                  CommandText += "0, " & vbCrLf
              End Select
            Else
              CommandText += "0, " & vbCrLf
            End If
          Else
            CommandText += "0, " & vbCrLf
          End If

          If Not m_ItemColumnJanCode = 99 Then
            CommandText += "'" & CheckDataList.Items(iY).SubItems(m_ItemColumnJanCode).Text.Replace("'", "''") & "', " & vbCrLf
          Else
            CommandText += "''," & vbCrLf
          End If
          CommandText += "#" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "#," & vbCrLf
          CommandText += "'" & My.Computer.Name & "', " & vbCrLf
          CommandText += "NULL, " & vbCrLf
          CommandText += "'' " & vbCrLf
          CommandText += ") " & vbCrLf

          DataHelpers.TryExecuteNonQuery(m_ConnectString, CommandText)
      End Select
    Next
    '------------１レコード毎INSERT-------------------
    PF.Hide()

    PF.Dispose()

    ' After a run the cancel button becomes a close button and 取込開始 is turned off. Only another
    ' passing DataCheckText enables it again, so a second click cannot repeat the same inserts.
    CancelButton.Text = "閉じる"
    RunButton.Enabled = False

    ' Open MDI children are found by form Name and reloaded to show the new rows. The customer
    ' details form reloads after a customer import and the item details form after an item import.
    ' The menu summary reloads after any import, so a set import refreshes only the menu.
    Dim aForms() As Form = MainForm.Instance.MdiChildren
    Dim aForm As Form
    For Each aForm In aForms
      Select Case aForm.Name
        Case "frm_M02_TokuisakiDetails"

          If m_FileKind = 1 Then
            CType(aForm, CustomerDetailsForm).frm_M02_TokuisakiDetails_Load(New Object, New EventArgs)
          End If

        Case "frm_M03_ItemDetails"

          If m_FileKind = 2 Then
            CType(aForm, ItemDetailsForm).frm_M03_ItemDetails_Load(New Object, New EventArgs)
          End If

        Case "frm_00_Menu"

          CType(aForm, MainMenuForm).LoadSummary()


      End Select
    Next

    ' Appended last, so the message appears below the check report.
    ConfirmBox.Text += vbCrLf & vbCrLf & "終了しました。"

  End Sub

#End Region

#Region "ListViewSort"

#Region "プロパティや変数"

  ''' <summary>
  ''' Index of the header ColumnCombo is editing. 0 means none, since column 0 holds row numbers and
  ''' is never mapped.
  ''' </summary>
  Private m_SelectedColumnIndex As Integer = 0                                '選択中のカラム位置を格納

#End Region

#Region "処理系"
  ''' <summary>
  ''' ヘッダークリックイベント.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub CheckDataList_ColumnClick(ByVal sender As System.Object, _
              ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles CheckDataList.ColumnClick
    Dim ii As Integer = 0
    Dim iWidth As Integer = 0
    ' Cleared before the combo is refilled, so any SelectedIndexChanged raised during the refill
    ' returns without renaming a header.
    m_SelectedColumnIndex = 0
    '間違ってRec以外をクリックしたら終わり。
    If e.Column = 0 Then
      Exit Sub
    End If

    ' The combo is placed on ImportPanel, CheckDataList's parent on page 2, so it can be laid over
    ' the header.
    ColumnCombo.Parent = ImportPanel

    ColumnCombo.Items.Clear() 'リスト内部をクリア
    ColumnCombo.Items.Add("<なし>")
    Select Case Me.SelectedKind
      Case 1
        ' A field name is offered only if no header uses it yet, or if the clicked header is the
        ' one using it. With 得意先コード on column 2, a click on column 3 leaves it out of the list,
        ' which keeps each field on at most one column.
        If Not IsColumnTitleUsed("得意先コード") Or CheckDataList.Columns(e.Column).Text = "得意先コード" Then
          ColumnCombo.Items.Add("得意先コード") '追加
        End If
        If Not IsColumnTitleUsed("得意先名") Or CheckDataList.Columns(e.Column).Text = "得意先名" Then
          ColumnCombo.Items.Add("得意先名") '追加
        End If
        If Not IsColumnTitleUsed("得意先名カナ") Or CheckDataList.Columns(e.Column).Text = "得意先名カナ" Then
          ColumnCombo.Items.Add("得意先名カナ") '追加
        End If
        If Not IsColumnTitleUsed("敬称") Or CheckDataList.Columns(e.Column).Text = "敬称" Then
          ColumnCombo.Items.Add("敬称") '追加
        End If
        If Not IsColumnTitleUsed("代表者名") Or CheckDataList.Columns(e.Column).Text = "代表者名" Then
          ColumnCombo.Items.Add("代表者名") '追加
        End If
        If Not IsColumnTitleUsed("郵便番号") Or CheckDataList.Columns(e.Column).Text = "郵便番号" Then
          ColumnCombo.Items.Add("郵便番号") '追加
        End If
        If Not IsColumnTitleUsed("住所1") Or CheckDataList.Columns(e.Column).Text = "住所1" Then
          ColumnCombo.Items.Add("住所1") '追加
        End If
        If Not IsColumnTitleUsed("住所2") Or CheckDataList.Columns(e.Column).Text = "住所2" Then
          ColumnCombo.Items.Add("住所2") '追加
        End If
        If Not IsColumnTitleUsed("TEL") Or CheckDataList.Columns(e.Column).Text = "TEL" Then
          ColumnCombo.Items.Add("TEL") '追加
        End If
        If Not IsColumnTitleUsed("FAX") Or CheckDataList.Columns(e.Column).Text = "FAX" Then
          ColumnCombo.Items.Add("FAX") '追加
        End If
        If Not IsColumnTitleUsed("担当者1") Or CheckDataList.Columns(e.Column).Text = "担当者1" Then
          ColumnCombo.Items.Add("担当者1") '追加
        End If

      Case 2, 3
        If Me.SelectedKind = 3 Then
          If Not IsColumnTitleUsed("セット商品コード") Or CheckDataList.Columns(e.Column).Text = "セット商品コード" Then
            ColumnCombo.Items.Add("セット商品コード") '追加
          End If
          If Not IsColumnTitleUsed("連番") Or CheckDataList.Columns(e.Column).Text = "連番" Then
            ColumnCombo.Items.Add("連番") '追加
          End If
        End If
        If Not IsColumnTitleUsed("商品コード") Or CheckDataList.Columns(e.Column).Text = "商品コード" Then
          ColumnCombo.Items.Add("商品コード") '追加
        End If
        If Not IsColumnTitleUsed("商品名") Or CheckDataList.Columns(e.Column).Text = "商品名" Then
          ColumnCombo.Items.Add("商品名") '追加
        End If
        If Not IsColumnTitleUsed("単位") Or CheckDataList.Columns(e.Column).Text = "単位" Then
          ColumnCombo.Items.Add("単位") '追加
        End If
        If Not IsColumnTitleUsed("単価") Or CheckDataList.Columns(e.Column).Text = "単価" Then
          ColumnCombo.Items.Add("単価") '追加
        End If
        If Not IsColumnTitleUsed("税区分") Or CheckDataList.Columns(e.Column).Text = "税区分" Then
          ColumnCombo.Items.Add("税区分") '追加
        End If
        If Not IsColumnTitleUsed("JANコード") Or CheckDataList.Columns(e.Column).Text = "JANコード" Then
          ColumnCombo.Items.Add("JANコード") '追加
        End If
    End Select

    'カーソル位置を示す変数UI（0からi
    For ii = 0 To (e.Column - 1) Step 1
      ' iWidth is the sum of the widths to the left of the clicked column. Widths 50, 100, 100 and
      ' a click on column 2 give 150, so the combo sits at x 152 with width 98.
      iWidth = iWidth + CheckDataList.Columns(ii).Width
    Next

    m_SelectedColumnIndex = e.Column
    ' The clicked header's current text always appears among the items, either as "<なし>" or as the
    ' field it already carries. One index is therefore selected, and the combo is positioned
    ' inside this loop.
    For ii = 0 To (ColumnCombo.Items.Count - 1) Step 1
      If CheckDataList.Columns(e.Column).Text = ColumnCombo.Items(ii) Then
        ' This SelectedIndex change raises SelectedIndexChanged after m_SelectedColumnIndex is set.
        ' The current title is written back and m_ChParentRunFlag is set just by opening the
        ' combo.
        ColumnCombo.SelectedIndex = ii
        ColumnCombo.Top = CheckDataList.Top
        ColumnCombo.Left = iWidth + 2
        ColumnCombo.Width = CheckDataList.Columns(e.Column).Width - 2
      End If
    Next

    ColumnCombo.Visible = True

    ' The list goes behind and the combo in front so the dropdown covers the header.
    ' ColumnCombo_SelectedIndexChanged swaps them back.
    CheckDataList.SendToBack()
    ColumnCombo.BringToFront()

    ColumnCombo.Refresh()
    ColumnCombo.Focus()
    ColumnCombo.DroppedDown = True '自動でドロップダウン

  End Sub

  ''' <summary>
  ''' True when any column header, including the one being edited, has exactly the text s.
  ''' </summary>
  Private Function IsColumnTitleUsed(ByVal s As String) As Boolean

    For ii As Integer = 0 To CheckDataList.Columns.Count - 1
      If s = CheckDataList.Columns(ii).Text Then
        Return True
      End If
    Next
    Return False

  End Function

  '数値文字列をSQL用の数値リテラルに変換
  Private Shared Function ToSqlNumber(ByVal value As String) As String
    ' CDbl reads the text with the current culture and throws on text that is not a number, so
    ' callers check IsNumeric first. The "R" format with the invariant culture gives a literal
    ' with a "." decimal point that reads back as the same Double: "0012" gives 12 and "1.50"
    ' gives 1.5.
    Dim d As Double = CDbl(value)
    ' A value that is not finite has no SQL number literal, so it is written as NULL.
    If Double.IsNaN(d) OrElse Double.IsInfinity(d) Then
      Return "NULL"
    End If
    Return d.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
  End Function

  Private Sub CheckDataList_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles CheckDataList.ColumnWidthChanging

    ' Column 0 holds row numbers and never carries the combo.
    If e.ColumnIndex = 0 Then
      Exit Sub
    End If

    ' The combo follows the new width while a header is being resized.
    ColumnCombo.Width = e.NewWidth

  End Sub

#Region "ColumnPaint"
  ''' <summary>
  ''' ヘッダー文字列を描画する
  ''' </summary>
  Private Sub CheckDataList_DrawColumnHeader( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) _
          Handles CheckDataList.DrawColumnHeader

    'フォントの決定
    Dim fnt As New System.Drawing.Font( _
        "MS UI Gothic", _
        11.25, _
        System.Drawing.FontStyle.Bold)
    '幅に合わせた文字数計算するやつ
    Dim ji As Integer = 0
    '文字表示をひっくり返すやつ
    Dim sf As New StringFormat()
    ji = 0
    Dim movTxt As String = ""

    ' MeasureLabel serves as a ruler: its Width after Text is set is taken as the width of the
    ' header text.
    MeasureLabel.Text = e.Header.Text    'デフォルト値?
    movTxt = e.Header.Text

    ' A header that is too wide is shortened one character at a time with "…" appended until it
    ' fits. "得意先名カナ" tries "得意先名カ…", then "得意先名…", and so on.
    If e.Bounds.Width < MeasureLabel.Width Then
      For ji = e.Header.Text.Length - 1 To 0 Step -1
        movTxt = Mid(e.Header.Text, 1, ji) & "…"
        MeasureLabel.Text = movTxt
        If e.Bounds.Width > MeasureLabel.Width Then
          Exit For
        End If
      Next
    End If

    ' If even "…" alone does not fit, the header is drawn blank.
    If e.Bounds.Width < MeasureLabel.Width Then
      movTxt = ""
    End If
    '幅に合わせて位置関係のセット
    Dim iFX As Integer = CInt((e.Bounds.Width - MeasureLabel.Width) / 2)
    Dim iFY As Integer = CInt((e.Bounds.Height - MeasureLabel.Height) / 2)

    '背景を描く
    e.DrawBackground()
    '中央に文字列を描画する
    e.Graphics.DrawString(movTxt, _
        fnt, System.Drawing.Brushes.RoyalBlue, _
        e.Bounds.Left + iFX, iFY)
    fnt.Dispose()
    sf.Dispose()

  End Sub

  ''' <summary>
  ''' アイテムを描画する
  ''' </summary>
  Private Sub CheckDataList_DrawItem( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) _
      Handles CheckDataList.DrawItem
    ' Rows and cells use the built-in drawing, so only the headers are drawn by hand in owner-draw
    ' mode.
    e.DrawDefault = True
  End Sub
  ''' <summary>
  ''' サブアイテムを描画する
  ''' </summary>
  Private Sub CheckDataList_DrawSubItem( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) _
          Handles CheckDataList.DrawSubItem
    e.DrawDefault = True
  End Sub
#End Region 'Column Paint

#End Region

#End Region

#Region "btn_Cancel 画面終了処理"

  'キャンセルボタン画面閉じる処理
  Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
    ' Before an import this cancels the wizard; after one, the button reads 閉じる. Closing writes
    ' nothing.
    Me.Close()
  End Sub

#End Region

  'フォーカスを失ったらコンボボックスを隠す
  Private Sub ColumnCombo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnCombo.LostFocus
    ' Leaving the combo without a choice hides it, and the header keeps the text it had.
    ColumnCombo.Visible = False
  End Sub

  Private Sub ColumnCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnCombo.SelectedIndexChanged

    ' While m_SelectedColumnIndex is 0 the combo is being refilled or reset, so no header is
    ' renamed.
    If m_SelectedColumnIndex = 0 Then
      Exit Sub
    End If

    CheckDataList.Focus()
    ColumnCombo.SendToBack()
    CheckDataList.BringToFront()

    ' The chosen item becomes the header text, which is all DataCheckText reads to map fields.
    ' Choosing "<なし>" unmaps the column.
    CheckDataList.Columns(m_SelectedColumnIndex).Text = ColumnCombo.SelectedItem.ToString 'entryText
    ' Any rename, even to the same name, marks the check as stale for page 2's Next.
    m_ChParentRunFlag = True

  End Sub

#Region "7.11追加　1行目チェック除去"

  Private Sub FirstLineCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstLineCheck.CheckedChanged
    ' Reloads the whole list so that the first record is added or dropped. The reload rebuilds the
    ' columns, so every header mapping returns to "<なし>".
    NowDataListView()
  End Sub

#End Region

  Private Sub RunButton_ClickButtonArea(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RunButton.ClickButtonArea

  End Sub

End Class
