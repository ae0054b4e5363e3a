' Saves the slip being edited (estimate, delivery note or invoice, chosen by DenpyoKbn) as one
' header row in TT_伝票H and one row per filled grid line in TT_伝票M, adding typed-in customers and
' destinations to TM_得意先 first. SaveSlip checks for number clashes and for a newer saved version,
' moves any saved rows aside under the negated slip number, writes the new rows, and then deletes
' the set-aside rows or puts them back through RestoreSlip. GetNextSlipNumber and
' GetNextCustomerSeq supply numbers from the database, and GetNextCustomerSeq is read again for
' each insert. Form state (txt_DenpyoNo_OLD, txt_AddNewDate, _updatedDate, SyoriKubun,
' IsConfirmed) carries from one save to the next. The Activated and Deactivate handlers read that
' state to set MainForm's toolbar, menus and status bar, and the lookup methods fill code boxes
' and grid lines from the master tables.
Partial Public Class DeliveryNoteForm
    Inherits Form

#Region "Variable"

#End Region


#Region "DB関連"

    ''' <summary>
    ''' The result is True only when the header, every filled line and the counter update have all
    ''' been written. Each earlier exit shows a message and returns False. The steps run in a fixed
    ''' order: number clash, required name, newer-version check, new customers, header build,
    ''' set-aside, header write, line writes, set-aside delete, counter raise, form refresh.
    ''' </summary>
    Public Function SaveSlip() As Boolean

        ' Starts True, and every exit below sets it again explicitly.
        SaveSlip = True

        '伝票番号をチェックする
        Dim slipNo As Integer        '計算用伝票番号
        ' Grid row index, 0-based; the saved 明細番号 is this index plus one.
        Dim rowIndex As Integer = 0    '明細ループ用カウント
        ' Reused: first for the required customer name check, then once for each grid line.
        Dim hasData As Boolean          '明細行にデータが存在すればTrue
        Dim checkSql As String = ""    '計算用SQL文
        Dim sql As String = ""
        Dim message As String = ""
        Dim customerSeq As Integer = 0
        Dim deliverySeq As Integer = 0
        hasData = False
        ' Taken just before the header stamps are built. After a successful save it becomes the
        ' created stamp shown on a first save and the new _updatedDate.
        Dim updateTime As DateTime       '更新日時をセットする
        Dim updatePcName As String         '追加PC名に登録する名称 

        '---------------------------------------------------------------
        '伝票種の「新規作成」「コピー新規」モードの時、伝票番号が重複している時は最大値を付番
        If Trim(txt_DenpyoNo_OLD.Text) <> Trim(txt_DenpyoNo.Text) Then
            '登録しようとしている伝票番号がすでに存在するか確認する
            checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & DenpyoKbn & " AND 伝票番号=" & CStr(Val(txt_DenpyoNo.Text)) & " "
            ' The clash check runs only when the number differs from the loaded one. Val turns the
            ' text into a plain number, for example "0012" into 12, before it is compared in SQL.
            If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
                '同一伝票番号の伝票が存在する
                message = "すでに同一伝票番号の伝票が保存されてます。" & Chr(13) & Chr(10)
                message = message & "伝票番号を確認後、再度実行してください。" & Chr(13) & Chr(10)
                message = message & "使用可能な伝票番号を設定しますか？" & Chr(13) & Chr(10)
                message = message & Chr(13) & Chr(10)
                message = message & "キャンセルボタンをクリックした場合は、伝票番号は更新されません。" & Chr(13) & Chr(10)
                If MessageBox.Show(message, _
                                   "保存時エラー", _
                                   MessageBoxButtons.OKCancel, _
                                   MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                    ' A slip with no loaded number (a new one) takes the next free number. An
                    ' edited slip goes back to the number it was loaded with.
                    If Trim(txt_DenpyoNo_OLD.Text) = "" Then
                        txt_DenpyoNo.Text = GetNextSlipNumber()
                    Else
                        txt_DenpyoNo.Text = txt_DenpyoNo_OLD.Text
                    End If
                End If
                ' Even after OK, the save stops here; the user sees the corrected number and must
                ' save again.
                SaveSlip = False
                Return SaveSlip
            End If
        End If

        '-------------------------------------------------------------------------------
        Select Case DenpyoKbn
            ' On an estimate (1) or an invoice (3) the destination is cleared and amount output
            ' reset before saving. No destination row is added below, and the header stores an
            ' empty destination with code 0.
            Case 1, 3
                txt_NouhinsakiCode.Text = ""               '納品先コード
                txt_NouhinsakiName.Text = ""               '納品先名
                cmb_Keisyo2.Text = ""               '納品先敬称
                ' Index 0 is written below as amount output flag 0.
                cmb_Kingaku_Out.SelectedIndex = 0
        End Select

        '------------------------------------------------------------------
        '入力データに不足がないかチェックする
        If txt_TokuisakiName.Text.Trim <> "" Then
            hasData = True
        End If
        ' The customer name is the only required field; every other box may be blank.
        If Not hasData Then
            MessageBox.Show("伝票データを保存するには、「得意先名」を入力する必要があります。", _
                            "保存時エラー", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            SaveSlip = False
            Return SaveSlip
        End If

        '-----------------------------------------------------------------
        '伝票データを登録する
        If IsNumeric(txt_DenpyoNo.Text) = True Then
            ' A numeric box is used as typed. Anything else, such as a blank box, takes
            ' GetNextSlipNumber.
            slipNo = CInt(txt_DenpyoNo.Text)
        Else
            slipNo = GetNextSlipNumber()
        End If

        '入力された伝票番号と更新日時をもとにデータを追加する
        checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & DenpyoKbn & " AND 伝票番号=" & CStr(slipNo) & " AND 更新日>#" _
                & Format(_updatedDate, "yyyy/MM/dd HH:mm:ss") & "#"
        ' This is a version check: a saved row of this kind and number with 更新日 later than
        ' _updatedDate means another save happened after this editor loaded or last saved. For
        ' example, loaded at 10:00 and saved elsewhere at 10:05 gives a count of 1. A row whose
        ' 更新日 is NULL, as a first save writes, never satisfies the comparison.
        If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
            '同一伝票番号の伝票が存在する
            message = "同一伝票番号で更新日時の新しい伝票が保存されてます。" & Chr(13) & Chr(10)
            message = message & "最新の伝票番号を設定し保存しますか？" & Chr(13) & Chr(10)
            message = message & Chr(13) & Chr(10)
            message = message & "伝票内容を確認するには、キャンセルボタンをクリックし伝票一覧から確認してください。" & Chr(13) & Chr(10)
            If MessageBox.Show(message, _
                               "保存時エラー", _
                               MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                ' OK moves this slip to a fresh number so the newer saved slip is left untouched.
                txt_DenpyoNo.Text = GetNextSlipNumber()
                slipNo = CInt(txt_DenpyoNo.Text)
                ' Clearing the created stamp makes the header below be written as a new slip, with
                ' a created stamp of now and a NULL 更新日.
                txt_AddNewDate.Text = ""
            Else
                SaveSlip = False
                Return SaveSlip
            End If
        End If
        ' One time and PC name are shared by both master inserts below.
        Dim addTime As DateTime = System.DateTime.Now
        Dim addPcName As String = My.Computer.Name

        '------------------------------------------------------------------
        '新規得意先データであれば得意先の追加を行う
        If txt_TokuisakiCode.Text = "" And txt_TokuisakiName.Text <> "" Then
            '得意先データの最後を割り振る
            customerSeq = GetNextCustomerSeq()

            ' A customer typed by name with an empty code is added with only its name and
            ' honorific. The other text columns get empty strings and 更新日 gets NULL.
            sql = "INSERT INTO " & Chr(13) & Chr(10)
            sql = sql & "TM_得意先 " & Chr(13) & Chr(10)
            sql = sql & "( " & Chr(13) & Chr(10)
            sql = sql & "SEQ, " & Chr(13) & Chr(10)
            sql = sql & "得意先名, " & Chr(13) & Chr(10)
            sql = sql & "得意先名カナ, " & Chr(13) & Chr(10)
            sql = sql & "敬称, " & Chr(13) & Chr(10)
            sql = sql & "代表者名, " & Chr(13) & Chr(10)
            sql = sql & "郵便番号, " & Chr(13) & Chr(10)
            sql = sql & "住所1, " & Chr(13) & Chr(10)
            sql = sql & "住所2, " & Chr(13) & Chr(10)
            sql = sql & "TEL, " & Chr(13) & Chr(10)
            sql = sql & "FAX, " & Chr(13) & Chr(10)
            sql = sql & "担当者1, " & Chr(13) & Chr(10)
            sql = sql & "追加日, " & Chr(13) & Chr(10)
            sql = sql & "追加PC名, " & Chr(13) & Chr(10)
            sql = sql & "更新日, " & Chr(13) & Chr(10)
            sql = sql & "更新PC名 " & Chr(13) & Chr(10)
            sql = sql & ") " & Chr(13) & Chr(10)
            sql = sql & "VALUES " & Chr(13) & Chr(10)
            sql = sql & "( " & Chr(13) & Chr(10)
            ' An unquoted number from GetNextCustomerSeq.
            sql = sql & customerSeq & ", " & Chr(13) & Chr(10)                                           'SEQ
            sql = sql & "'" & txt_TokuisakiName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)            '得意先名

            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先カナ
            sql = sql & "'" & cmb_Keisyo.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)            '得意先敬称
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先代表者名
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先郵便番号
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先住所1
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先住所2
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先TEL
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先FAX
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先担当者
            ' A date literal in the #...# form, formatted to whole seconds.
            sql = sql & "#" & Format(addTime, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)      '得意先追加日
            sql = sql & "'" & addPcName & "', " & Chr(13) & Chr(10)               '追加PC名
            sql = sql & "NULL, " & Chr(13) & Chr(10)                        '得意先更新日（新規追加時は未入力）
            sql = sql & "'' " & Chr(13) & Chr(10)                           '更新PC名（新規追加時未入力）
            sql = sql & ") " & Chr(13) & Chr(10)

            'SQL文を実行する
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
                ' Nothing of the slip itself has been written yet when this exit is taken.
                MessageBox.Show("新規得意先データの保存に失敗しました。", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                SaveSlip = False
                Return SaveSlip
            End If
            ' The slip now names the added customer, so a later save does not add it again.
            txt_TokuisakiCode.Text = Format(customerSeq, "000000")
        End If

        ' Destinations go into the same TM_得意先 table, so they share the customer SEQ range. For
        ' kinds 1 and 3 the name was cleared above, so this branch is skipped. If MAX(SEQ) is 41
        ' and both a customer and a destination are new, the customer gets 42 and, because it is
        ' inserted first, the destination gets 43.
        If txt_NouhinsakiCode.Text = "" And txt_NouhinsakiName.Text <> "" Then
            '納品先データの最後を割り振る
            deliverySeq = GetNextCustomerSeq()


            ' Same column list and defaults as the customer insert, filled from the destination
            ' boxes.
            sql = "INSERT INTO " & Chr(13) & Chr(10)
            sql = sql & "TM_得意先 " & Chr(13) & Chr(10)
            sql = sql & "( " & Chr(13) & Chr(10)
            sql = sql & "SEQ, " & Chr(13) & Chr(10)
            sql = sql & "得意先名, " & Chr(13) & Chr(10)
            sql = sql & "得意先名カナ, " & Chr(13) & Chr(10)
            sql = sql & "敬称, " & Chr(13) & Chr(10)
            sql = sql & "代表者名, " & Chr(13) & Chr(10)
            sql = sql & "郵便番号, " & Chr(13) & Chr(10)
            sql = sql & "住所1, " & Chr(13) & Chr(10)
            sql = sql & "住所2, " & Chr(13) & Chr(10)
            sql = sql & "TEL, " & Chr(13) & Chr(10)
            sql = sql & "FAX, " & Chr(13) & Chr(10)
            sql = sql & "担当者1, " & Chr(13) & Chr(10)
            sql = sql & "追加日, " & Chr(13) & Chr(10)
            sql = sql & "追加PC名, " & Chr(13) & Chr(10)
            sql = sql & "更新日, " & Chr(13) & Chr(10)
            sql = sql & "更新PC名 " & Chr(13) & Chr(10)
            sql = sql & ") " & Chr(13) & Chr(10)
            sql = sql & "VALUES " & Chr(13) & Chr(10)
            sql = sql & "( " & Chr(13) & Chr(10)
            sql = sql & deliverySeq & ", " & Chr(13) & Chr(10)                                                  'SEQ
            sql = sql & "'" & txt_NouhinsakiName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                   '納品先名

            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先カナ
            sql = sql & "'" & cmb_Keisyo2.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                   '納品先敬称
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先代表者名
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先郵便番号
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先住所1
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先住所2
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先TEL
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先FAX
            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先担当者
            sql = sql & "#" & Format(addTime, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)      '納品先追加日
            sql = sql & "'" & addPcName & "', " & Chr(13) & Chr(10)               '追加PC名

            sql = sql & "NULL, " & Chr(13) & Chr(10)                        '納品先更新日（新規追加時は未入力）
            sql = sql & "'' " & Chr(13) & Chr(10)                           '更新PC名（新規追加時未入力）
            sql = sql & ") " & Chr(13) & Chr(10)

            'SQL文を実行する
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
                ' The customer added above stays in TM_得意先 even when this insert fails.
                MessageBox.Show("新規得意先データの保存に失敗しました。", _
                                "保存時エラー（納品先）", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                SaveSlip = False
                Return SaveSlip
            End If
            ' Six digits, for example 43 becomes "000043", as the picker formats codes.
            txt_NouhinsakiCode.Text = Format(deliverySeq, "000000")
        End If


        'データベースへの登録を行う
        '---------------------------------

        If IsNumeric(txt_TokuisakiCode.Text) Then
            ' CLng then CInt turns "000043" into 43. A non-numeric box leaves the value at 0, or
            ' at the SEQ just inserted above.
            customerSeq = CInt(CLng(txt_TokuisakiCode.Text))
        End If
        ' An empty destination code, as kinds 1 and 3 always have, leaves deliverySeq at 0, which
        ' the header stores.
        If IsNumeric(txt_NouhinsakiCode.Text) Then
            deliverySeq = CInt(CLng(txt_NouhinsakiCode.Text))
        End If

        ' The whole header INSERT is built before the old row is set aside. A conversion error in
        ' the text boxes therefore throws before anything is removed.
        sql = "INSERT INTO " & Chr(13) & Chr(10)
        ' The column list must stay in the same order as the VALUES built below, one value per
        ' column.
        sql = sql & "TT_伝票H  " & Chr(13) & Chr(10)
        sql = sql & "( " & Chr(13) & Chr(10)
        sql = sql & "伝票種, " & Chr(13) & Chr(10)
        sql = sql & "伝票番号, " & Chr(13) & Chr(10)
        sql = sql & "日付, " & Chr(13) & Chr(10)
        sql = sql & "得意先コード, " & Chr(13) & Chr(10)
        sql = sql & "得意先名, " & Chr(13) & Chr(10)
        sql = sql & "敬称, " & Chr(13) & Chr(10)
        sql = sql & "納品先コード, " & Chr(13) & Chr(10)
        sql = sql & "納品先名, " & Chr(13) & Chr(10)
        sql = sql & "敬称2, " & Chr(13) & Chr(10)
        sql = sql & "件名, " & Chr(13) & Chr(10)
        sql = sql & "受渡期日, " & Chr(13) & Chr(10)
        sql = sql & "受渡場所, " & Chr(13) & Chr(10)
        sql = sql & "取引方法, " & Chr(13) & Chr(10)
        sql = sql & "有効期限, " & Chr(13) & Chr(10)

        sql = sql & "金額出力フラグ, " & Chr(13) & Chr(10)
        sql = sql & "課税対象額, " & Chr(13) & Chr(10)
        sql = sql & "小計, " & Chr(13) & Chr(10)
        sql = sql & "消費税, " & Chr(13) & Chr(10)
        sql = sql & "合計金額, " & Chr(13) & Chr(10)
        sql = sql & "入金フラグ, " & Chr(13) & Chr(10)
        sql = sql & "消費税計算, " & Chr(13) & Chr(10)
        sql = sql & "消費税率, " & Chr(13) & Chr(10)
        sql = sql & "消費税計算方法, " & Chr(13) & Chr(10)
        sql = sql & "備考1, " & Chr(13) & Chr(10)
        sql = sql & "備考2, " & Chr(13) & Chr(10)
        sql = sql & "備考3, " & Chr(13) & Chr(10)
        sql = sql & "備考4, " & Chr(13) & Chr(10)
        sql = sql & "小数点以下桁数, " & Chr(13) & Chr(10)
        sql = sql & "追加日, " & Chr(13) & Chr(10)
        sql = sql & "追加PC名, " & Chr(13) & Chr(10)
        sql = sql & "更新日, " & Chr(13) & Chr(10)
        sql = sql & "更新PC名 " & Chr(13) & Chr(10)
        sql = sql & ") " & Chr(13) & Chr(10)
        sql = sql & "VALUES( " & Chr(13) & Chr(10)
        sql = sql & DenpyoKbn & "," & Chr(13) & Chr(10)                                       '伝票種
        sql = sql & slipNo & "," & Chr(13) & Chr(10)                                       '伝票番号
        ' The slip date is stored with its time part.
        sql = sql & "#" & Format(dtp_DenpyoDate.Value, "yyyy/MM/dd HH:mm:ss") & "#, " & Chr(13) & Chr(10)  '日付
        sql = sql & customerSeq & ", " & Chr(13) & Chr(10)                                    '得意先コード
        sql = sql & "'" & txt_TokuisakiName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '得意先名
        sql = sql & "'" & cmb_Keisyo.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '敬称

        sql = sql & deliverySeq & ", " & Chr(13) & Chr(10)                                    '納品先コード
        sql = sql & "'" & txt_NouhinsakiName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '納品先名
        sql = sql & "'" & cmb_Keisyo2.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '敬称

        sql = sql & "'" & txt_Title.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '件名
        sql = sql & "'" & txt_Nouki.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '受渡期日
        sql = sql & "'" & txt_Place.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '受渡場所
        sql = sql & "'" & txt_How.Text.Replace("'", "''") & "',"  & Chr(13) & Chr(10)       '取引方法
        sql = sql & "'" & txt_Kigen.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '有効期限
        '金額出力フラグ
        Select Case cmb_Kingaku_Out.SelectedIndex
            ' The combo index is written directly as the flag.
            Case 0
                sql = sql & "0, " & Chr(13) & Chr(10)
            Case 1
                sql = sql & "1, " & Chr(13) & Chr(10)
        End Select
        ' The totals come from the grid control as text and are stored as numbers, or NULL when
        ' not numeric, for example an empty string.
        If IsNumeric(Details_List1.KazeiKingaku) Then
            sql = sql & CDbl(Details_List1.KazeiKingaku) & ", " & Chr(13) & Chr(10)
        Else
            sql = sql & "NULL, " & Chr(13) & Chr(10)
        End If
        '小計金額
        If IsNumeric(Details_List1.SyoukeiKingaku) Then
            sql = sql & CDbl(Details_List1.SyoukeiKingaku) & ", " & Chr(13) & Chr(10)
        Else
            sql = sql & "NULL, " & Chr(13) & Chr(10)
        End If
        '消費税
        If IsNumeric(Details_List1.Zeigaku) Then
            sql = sql & CDbl(Details_List1.Zeigaku) & ", " & Chr(13) & Chr(10)
        Else
            sql = sql & "NULL, " & Chr(13) & Chr(10)
        End If
        '最終金額
        If IsNumeric(Details_List1.TotalKingaku) Then
            sql = sql & CDbl(Details_List1.TotalKingaku) & ", " & Chr(13) & Chr(10)
        Else
            sql = sql & "NULL, " & Chr(13) & Chr(10)
        End If
        '入金フラグ
        Select Case cmb_Nyukin.SelectedIndex
            Case 0
                sql = sql & "0, " & Chr(13) & Chr(10)
            Case 1
                sql = sql & "1, " & Chr(13) & Chr(10)
        End Select
        '消費税を入れるかどうかのフラグ
        Select Case Details_List1.ConsumptionTax
            Case False
                sql = sql & "0, " & Chr(13) & Chr(10)
            Case True
                ' VB's True is -1, so the flag is stored that way.
                sql = sql & "-1, " & Chr(13) & Chr(10)  '-1でTrue
        End Select
        ' Rate and method are concatenated without quotes, as numeric columns.
        sql = sql & Details_List1.Zeiritu & ", " & Chr(13) & Chr(10)               '消費税率
        sql = sql & Details_List1.HowToCalc & ", " & Chr(13) & Chr(10)               '消費税計算方法
        sql = sql & "'" & txt_Bikou1.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考1
        sql = sql & "'" & txt_Bikou2.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考2
        sql = sql & "'" & txt_Bikou3.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考3
        sql = sql & "'" & txt_Bikou4.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考4
        ' The company's decimal places are copied into the slip. Form_Load builds the quantity
        ' format from the same setting.
        sql = sql & _companySettings.Rows(0)("小数点以下桁数") & ", " & Chr(13) & Chr(10)            '小数点以下桁数

        '追加日時、追加PC、更新日時、更新PCの区分

        '追加日時にシステム日時を突っ込む
        updateTime = System.DateTime.Now
        updatePcName = My.Computer.Name
        ' An empty created stamp means the slip has never been saved, or was renumbered at the
        ' version check: created becomes now and 更新日 stays NULL. Otherwise the created stamp and
        ' PC are kept from the boxes, and the update is stamped now with this PC.
        If txt_AddNewDate.Text = "" Then    '履歴情報がないとき（新規追加）
            sql = sql & "#" & Format(updateTime, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)
            sql = sql & "'" & updatePcName & "', " & Chr(13) & Chr(10)
            sql = sql & "NULL, " & Chr(13) & Chr(10)
            sql = sql & "'' " & Chr(13) & Chr(10)
        Else
            ' The created stamp is parsed back from the text box, so it survives every later save
            ' unchanged.
            sql = sql & "#" & Date.Parse(txt_AddNewDate.Text) & "#,"
            sql = sql & Chr(13) & Chr(10)
            sql = sql & "'" & txt_AddNewPC.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                                       '追加PC名
            sql = sql & "#" & Format(System.DateTime.Now, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)   '更新日
            sql = sql & "'" & My.Computer.Name & "' " & Chr(13) & Chr(10)                                  '更新PC名
        End If
        sql = sql & ") " & Chr(13) & Chr(10)

        '保存するデータが存在していれば退避する
        ' With no transaction, the saved header and lines are set aside under the negative number
        ' until the new ones are written: a failed write puts them back (RestoreSlip), a finished
        ' save deletes them.
        checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & DenpyoKbn & " AND 伝票番号=" & CStr(slipNo)
        ' Example: saving slip 57 over a saved 57 moves the saved header to -57. The new header is
        ' then inserted at 57, and -57 is either deleted at the end or moved back by RestoreSlip.
        If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
            checkSql = "UPDATE TT_伝票H SET 伝票番号=? WHERE 伝票種=? AND 伝票番号=?"
            ' The parameters follow the placeholders: new number, kind, old number.
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, checkSql, New Object() {-slipNo, DenpyoKbn, slipNo}) = False Then
                MessageBox.Show("前回保存データの削除に失敗しました。" & Chr(13) & Chr(10) & "ヘッダ情報", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                ' The new header has not been written yet when this exit is taken.
                SaveSlip = False
                Return SaveSlip
            End If
        End If

        'SQL文を実行する
        If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
            MessageBox.Show("保存に失敗しました。" & Chr(13) & Chr(10) & "ヘッダ情報", _
                            "保存時エラー", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            ' Only the header was touched, so only TT_伝票H is restored: any row written at slipNo
            ' is removed and the -slipNo row goes back.
            RestoreSlip(slipNo, "TT_伝票H")
            SaveSlip = False
            Return SaveSlip
        End If
        '---------------------------------

        'データベースへの登録を行う
        '---------------------------------
        '保存するデータが存在していれば退避する
        checkSql = "SELECT COUNT(*) FROM TT_伝票M WHERE 伝票種=" & DenpyoKbn & " AND 伝票番号=" & CStr(slipNo)
        ' The lines are set aside after the new header is in, using the same negative-number
        ' scheme.
        If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
            checkSql = "UPDATE TT_伝票M SET 伝票番号=? WHERE 伝票種=? AND 伝票番号=?"
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, checkSql, New Object() {-slipNo, DenpyoKbn, slipNo}) = False Then
                MessageBox.Show("前回保存データの削除に失敗しました。" & Chr(13) & Chr(10) & "明細情報", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                ' The lines were not moved, so only the header is put back.
                RestoreSlip(slipNo, "TT_伝票H")
                SaveSlip = False
                Return SaveSlip
            End If
        End If
        ' A grid row is saved when any of columns 1 to 7 holds non-blank text; the tax kind in
        ' column 8 alone does not count.
        For rowIndex = 0 To Details_List1.MaxRows - 1
            hasData = False
            If Details_List1.DetailText(1, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(2, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(3, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(4, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(5, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(6, rowIndex).Trim <> "" Then hasData = True
            If Details_List1.DetailText(7, rowIndex).Trim <> "" Then hasData = True
            If hasData Then
                '明細データの登録を行う
                sql = "INSERT INTO " & Chr(13) & Chr(10)
                sql = sql & "TT_伝票M " & Chr(13) & Chr(10)
                sql = sql & "( " & Chr(13) & Chr(10)
                sql = sql & "伝票種, " & Chr(13) & Chr(10)
                sql = sql & "伝票番号, " & Chr(13) & Chr(10)
                sql = sql & "明細番号, " & Chr(13) & Chr(10)
                sql = sql & "項目番号, " & Chr(13) & Chr(10)
                sql = sql & "商品コード, " & Chr(13) & Chr(10)
                sql = sql & "品名, " & Chr(13) & Chr(10)
                sql = sql & "数量, " & Chr(13) & Chr(10)
                sql = sql & "単位, " & Chr(13) & Chr(10)
                sql = sql & "単価, " & Chr(13) & Chr(10)
                sql = sql & "金額, " & Chr(13) & Chr(10)
                sql = sql & "課税フラグ" & Chr(13) & Chr(10)
                sql = sql & ") " & Chr(13) & Chr(10)
                sql = sql & "VALUES " & Chr(13) & Chr(10)
                sql = sql & "( " & Chr(13) & Chr(10)
                sql = sql & DenpyoKbn & ", " & Chr(13) & Chr(10)                                                      '伝票種
                sql = sql & slipNo & ", " & Chr(13) & Chr(10)                                                      '伝票番号
                ' Blank rows leave gaps: if rows 0 and 2 are filled, 明細番号 1 and 3 are saved, and
                ' the loaded slip keeps that layout.
                sql = sql & (rowIndex + 1) & ", " & Chr(13) & Chr(10)                                                        '明細番号
                '項目番号
                sql = sql & "'" & Details_List1.DetailText(1, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '項目番号
                sql = sql & "'" & Details_List1.DetailText(2, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '商品コード
                sql = sql & "'" & Details_List1.DetailText(3, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '品名
                ' The quantity is stored as quoted text, unlike unit price and amount.
                sql = sql & "'" & Details_List1.DetailText(4, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)                      '数量
                sql = sql & "'" & Details_List1.DetailText(5, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '単位
                ' Unit price (column 6) and amount (column 7) are stored as numbers. Grouped text
                ' such as "1,200", which LookUpItem writes, reads as 1200.
                If IsNumeric(Details_List1.DetailText(6, rowIndex)) Then
                    sql = sql & CDbl(Details_List1.DetailText(6, rowIndex)) & ", " & Chr(13) & Chr(10)
                Else
                    sql = sql & "NULL, " & Chr(13) & Chr(10)
                End If
                If IsNumeric(Details_List1.DetailText(7, rowIndex)) Then
                    sql = sql & CDbl(Details_List1.DetailText(7, rowIndex)) & ", " & Chr(13) & Chr(10)
                Else
                    sql = sql & "NULL, " & Chr(13) & Chr(10)
                End If
                ' The same mapping LookUpItem reads back: 外税 is 0 and 非課税 is 1.
                Select Case Details_List1.DetailText(8, rowIndex)
                    Case "外税"
                        sql = sql & "0 " & Chr(13) & Chr(10)    '課税フラグ
                    Case "非課税"
                        sql = sql & "1 " & Chr(13) & Chr(10)    '課税フラグ
                    Case Else
                End Select
                sql = sql & ") " & Chr(13) & Chr(10)

                'SQL文を実行する
                If hasData Then
                    ' A failed line insert undoes the whole save in both tables. It deletes the
                    ' header and any lines already written at slipNo, then moves the -slipNo rows
                    ' back.
                    If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
                        MessageBox.Show("保存に失敗しました。" & Chr(13) & Chr(10) & "行番号:" & _
                                        rowIndex.ToString, _
                                        "保存時エラー", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                        RestoreSlip(slipNo, "TT_伝票H", "TT_伝票M")
                        SaveSlip = False
                        Return SaveSlip
                    End If
                End If
            End If
        Next
        ' The new header and lines are written: the set-aside ones go.
        Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, "DELETE FROM TT_伝票H WHERE 伝票種=? AND 伝票番号=?", New Object() {DenpyoKbn, -slipNo})
        ' When no lines were set aside, this delete removes nothing.
        Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, "DELETE FROM TT_伝票M WHERE 伝票種=? AND 伝票番号=?", New Object() {DenpyoKbn, -slipNo})


        '伝票番号最大値の更新
        ' Raised only: saving a slip below the counter (an older one) leaves the counter as it is.
        Select Case DenpyoKbn
            ' Example: with the stored start number at 58, saving 57 leaves it at 58 (58<=57 is
            ' false), while saving 58 raises it to 59.
            Case 1          '見積書
                sql = "UPDATE TM_自社 SET 開始伝票番号_見積=" & slipNo + 1 & " WHERE SEQ=1 AND 開始伝票番号_見積<=?"
            Case 2          '納品書
                sql = "UPDATE TM_自社 SET 開始伝票番号_納品=" & slipNo + 1 & " WHERE SEQ=1 AND 開始伝票番号_納品<=?"
            Case 3          '請求書
                sql = "UPDATE TM_自社 SET 開始伝票番号_請求=" & slipNo + 1 & " WHERE SEQ=1 AND 開始伝票番号_請求<=?"
        End Select
        ' When this exit is taken, the header and lines are already written and the set-aside rows
        ' already deleted.
        If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql, New Object() {slipNo}) = False Then
            MessageBox.Show("保存に失敗しました。" & Chr(13) & Chr(10) & "伝票番号最大値設定", _
                            "保存時エラー", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            SaveSlip = False
            Return SaveSlip
        End If
        '------------------------------------------------------------------
        '保存ボタンのクリックが終わった後、再読み込みは行わず現在のデータを更新
        txt_DenpyoNo_OLD.Text = txt_DenpyoNo.Text
        ' A first save wrote the created stamp: the next save keeps it and stamps the update. The
        ' editor now holds a saved slip (SyoriKubun 2), with nothing left unsaved.
        If txt_AddNewDate.Text = "" Then
            ' The first save's stamps are copied into the boxes, so the next save takes the branch
            ' that keeps them.
            txt_AddNewDate.Text = Format(updateTime, "yyyy/MM/dd HH:mm:ss")
            txt_AddNewPC.Text = updatePcName
            _addedPcName = updatePcName
        End If
        ' The editor now counts as a saved slip: Form_Load's and the activation handler's
        ' SyoriKubun 2.
        SyoriKubun = 2
        ' Nothing is left unsaved, so MainForm will not ask for a save before it copies or prints.
        IsConfirmed = False

        '更新日
        If Not IsDBNull(updateTime) Then
            ' The time taken before the header was built is shown as the update time.
            txt_UpdateDate.Text = Format(updateTime, "yyyy/MM/dd HH:mm:ss")
            txt_UpdatePC.Text = CStr(IIf(IsDBNull(updatePcName), "", updatePcName))

            ' _updatedDate becomes the baseline for the next version check. _updatedPcName holds the
            ' update PC name that the activation handler shows in the status bar.
            _updatedDate = updateTime
            _updatedPcName = txt_UpdatePC.Text
            ' The status bar is rebuilt directly, as the activation handler does, with the PC name
            ' in brackets when there is one.
            MainForm.Instance.ToolStripStatusLabel_R2.Text = "更新日:" & txt_UpdateDate.Text & " "
            If txt_UpdatePC.Text.Trim <> "" Then MainForm.Instance.ToolStripStatusLabel_R2.Text = MainForm.Instance.ToolStripStatusLabel_R2.Text & "(" & txt_UpdatePC.Text.Trim & ") "
        Else
            MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
        End If
        ' The activation handler runs again so the toolbar reflects SyoriKubun 2, with copy and
        ' delete enabled.
        OnSlipActivated(Me, EventArgs.Empty)
        SaveSlip = True
        Return SaveSlip
    End Function

    ''' <summary>
    ''' After a failed save, removes what it wrote to the given tables under this kind and number and
    ''' puts back the rows SaveSlip set aside there under the negative number.
    ''' </summary>
    Private Sub RestoreSlip(ByVal slipNo As Integer, ByVal ParamArray tables() As String)
        ' The delete comes first: moving the -slipNo rows back before it would leave two sets of
        ' rows under slipNo. Example for 57: rows at 57 are deleted, then -57 becomes 57.
        For Each table As String In tables
            Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, "DELETE FROM " & table & " WHERE 伝票種=? AND 伝票番号=?", New Object() {DenpyoKbn, slipNo})
            Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, "UPDATE " & table & " SET 伝票番号=? WHERE 伝票種=? AND 伝票番号=?", New Object() {slipNo, DenpyoKbn, -slipNo})
        Next
    End Sub

    ''' <summary>
    ''' An editor opened on a saved slip (SyoriKubun 2) loads it. A new one that CopyDenpyo has not
    ''' filled takes the next number, unpaid and with no amounts printed.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only saved slips load from the database. A new editor with a number already set, as
        ' after CopyDenpyo, is left as filled.
        If SyoriKubun = 2 Then
            LoadSlip()
        ElseIf txt_DenpyoNo.Text = "" Then
            ' Quantities show with the decimal places SaveSlip stores from TM_自社, as a loaded slip's do.
            Dim decimalPlaces As Integer = Val(_companySettings.Rows(0)("小数点以下桁数").ToString)
            ' Example: 2 decimal places gives "#,##0.00", and 0 gives "#,##0".
            _quantityFormat = "#,##0" & If(decimalPlaces > 0, "." & StrDup(decimalPlaces, "0"), "")
            Details_List1.SuryoFormat = _quantityFormat
            ' The number is shown in the box and is used by SaveSlip if it stays numeric.
            txt_DenpyoNo.Text = GetNextSlipNumber()
            ' New slips start with the amount output and payment combos at index 0, written as
            ' flag 0.
            cmb_Kingaku_Out.SelectedIndex = 0
            cmb_Nyukin.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills this new editor from the saved slip of the given kind and number. The copy keeps this
    ''' editor's kind and takes the next number; it is not saved yet (IsConfirmed).
    ''' </summary>
    Public Sub CopyDenpyo(ByVal kind As Integer, ByVal number As Integer)
        Dim header As New DataTable
        Dim details As New DataTable
        ' The header and lines are read by the source kind and number. The lines are ordered by
        ' 明細番号 so the grid receives them in saved order.
        Utilities.DataHelpers.TryFillDataTable(header, _connectionString, "SELECT * FROM TT_伝票H WHERE 伝票種=? AND 伝票番号=?", New Object() {kind, number})
        Utilities.DataHelpers.TryFillDataTable(details, _connectionString, "SELECT * FROM TT_伝票M WHERE 伝票種=? AND 伝票番号=? ORDER BY 明細番号", New Object() {kind, number})
        ' The editor's own SyoriKubun is passed, not the source's, so the copy keeps this editor's
        ' mode.
        PopulateFromSlip(SyoriKubun, header, details)
        ' Set last, after filling, so the copy counts as unsaved.
        IsConfirmed = True
    End Sub

    ''' <summary>
    ''' The next number for this kind: the start number kept in TM_自社, or one past the highest
    ''' number already in TT_伝票H when that is larger.
    ''' </summary>
    Private Function GetNextSlipNumber() As Integer
        Dim lastSlip As New DataTable
        ' Choose is 1-based: kind 1 reads the 見積 column, 2 the 納品 column, 3 the 請求 column.
        Dim startColumn As String = Choose(DenpyoKbn, "開始伝票番号_見積", "開始伝票番号_納品", "開始伝票番号_請求")
        Utilities.DataHelpers.TryFillDataTable(lastSlip, _connectionString, "SELECT MAX(伝票番号) FROM TT_伝票H WHERE 伝票種=?", New Object() {DenpyoKbn})
        ' The stored start number is the default.
        GetNextSlipNumber = Val(_companySettings.Rows(0)(startColumn).ToString)
        ' MAX over no rows returns one NULL row, hence the check. Example: start 100 and highest
        ' 57 give 100; start 50 and highest 57 give 58.
        If Not IsDBNull(lastSlip.Rows(0)(0)) Then GetNextSlipNumber = Math.Max(GetNextSlipNumber, CInt(lastSlip.Rows(0)(0)) + 1)
    End Function

    ''' <summary>
    ''' One past the highest customer code in TM_得意先 (1 when it is empty).
    ''' </summary>
    Private Function GetNextCustomerSeq() As Integer
        ' MAX is read on every call, so a second call after an insert yields the next value, as
        ' SaveSlip relies on for customer then destination.
        Return Utilities.DataHelpers.GetLongScalar(_connectionString, "SELECT MAX(SEQ) FROM TM_得意先") + 1
    End Function

#End Region

#Region "クラス内関数"

    ''' <summary>
    ''' Puts focus back where deactivation recorded it, then sets the main window's buttons and
    ''' status bar for this slip. Tool_Search is enabled only when grid column 2 was current.
    ''' </summary>
    Private Sub OnSlipActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated '表示
        ' This editor is recorded in _current.
        _current = Me
        ' Focus goes back to the grid cell recorded on deactivation, and 検索 follows whether that
        ' cell is in column 2, the item code column.
        If Me.ActiveControl IsNot Nothing Then
            If _activeControlName = "Details_List1" Then
                Details_List1.Focus()
                Details_List1.SetCurrentCell(_focusedColumn, _focusedRow)
                If _focusedColumn = 2 Then
                    MainForm.Instance.Tool_Search.Enabled = True
                Else
                    MainForm.Instance.Tool_Search.Enabled = False
                End If
            End If
        End If

        ' These commands are on for every active editor, whatever its mode.
        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Save.Enabled = True
        MainForm.Instance.FileMenu_Save.Enabled = True
        MainForm.Instance.Tool_New.Visible = True
        MainForm.Instance.Tool_New.Enabled = True
        MainForm.Instance.EditMenu_Edit.Enabled = False
        MainForm.Instance.EditMenu_Delete.Enabled = True
        MainForm.Instance.Tool_Print_Etc.Visible = False

        MainForm.Instance.Tool_Print_Denpyo.Visible = True
        MainForm.Instance.Tool_Print_Denpyo.Enabled = True
        MainForm.Instance.FileMenu_Print.Enabled = True
        MainForm.Instance.EditMenu_Search.Enabled = True
        MainForm.Instance.Tool_Company.Enabled = True
        MainForm.Instance.Tool_DB_Util.Enabled = True

        ' SyoriKubun 1 is an unsaved editor: copy and delete stay off until the first save sets 2.
        If SyoriKubun = 1 Then
            MainForm.Instance.Tool_Copy.Enabled = False
            MainForm.Instance.FileMenu_Copy.Enabled = False
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = False
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = False
        Else
            MainForm.Instance.Tool_Copy.Enabled = True
            MainForm.Instance.FileMenu_Copy.Enabled = True
            MainForm.Instance.Tool_Edit.Enabled = False
            MainForm.Instance.Tool_Delete.Enabled = True
            MainForm.Instance.EditMenu_Edit.Enabled = False
            MainForm.Instance.EditMenu_Delete.Enabled = True
        End If

        ' The last grid guidance is restored, as kept by ColumnRowChanged.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = _statusText

        '作成日時、更新日時を更新する
        If IsDate(txt_AddNewDate.Text) Then
            ' The created stamp is shown with the created PC name kept in _addedPcName.
            MainForm.Instance.ToolStripStatusLabel_R1.Text = "作成日:" & Format(Date.Parse(txt_AddNewDate.Text), "yyyy/MM/dd HH:mm:ss") & " "
            If MainForm.Instance.ToolStripStatusLabel_R1.Text.Trim <> "" Then MainForm.Instance.ToolStripStatusLabel_R1.Text = MainForm.Instance.ToolStripStatusLabel_R1.Text & "(" & _addedPcName & ") "
        Else
            ' With no created stamp the slip has never been saved, so both stamp labels are
            ' cleared.
            MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
            MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
        End If
        If IsDate(txt_UpdateDate.Text) Then
            MainForm.Instance.ToolStripStatusLabel_R2.Text = "更新日:" & Format(Date.Parse(txt_UpdateDate.Text), "yyyy/MM/dd HH:mm:ss") & " "
            ' The PC name shown comes from _updatedPcName, which is kept equal to txt_UpdatePC after
            ' a save.
            If txt_UpdatePC.Text.Trim <> "" Then MainForm.Instance.ToolStripStatusLabel_R2.Text = MainForm.Instance.ToolStripStatusLabel_R2.Text & "(" & _updatedPcName & ") "
        Else
            MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Records whether the grid had focus and at which cell, for OnSlipActivated, then turns off
    ''' the commands that act on the current slip.
    ''' </summary>
    Private Sub OnSlipDeactivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate '非表示
        If Me.ActiveControl IsNot Nothing Then

            '============================記録
            If Me.ActiveControl.Name = "Details_List1" Then
                ' _activeControlName only marks that the grid had focus; it holds "Details_List1" or
                ' "".
                _activeControlName = "Details_List1"
                ' The column and row are read back by SetCurrentCell on the next activation.
                _focusedColumn = Details_List1.CurrentColumn
                _focusedRow = Details_List1.CurrentRow
            Else
                _activeControlName = ""
            End If
        End If

        MainForm.Instance.Tool_View.Enabled = True
        MainForm.Instance.Tool_Search.Enabled = False
        ' Save, copy, edit, delete, print and the grid line commands all need an active editor, so
        ' they go off.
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

        MainForm.Instance.Tool_Print_Denpyo.Visible = True
        MainForm.Instance.Tool_Print_Denpyo.Enabled = False
        MainForm.Instance.Tool_Print_Etc.Visible = False
        MainForm.Instance.FileMenu_Print.Enabled = False
        MainForm.Instance.Tool_Grid.Enabled = False
        MainForm.Instance.EditMenu_Grid.Enabled = False
        MainForm.Instance.Tool_Company.Enabled = True

        ' The guidance text stays, but the stamp labels are cleared while no editor is active.
        MainForm.Instance.ToolStripStatusLabel_L1.Text = _statusText
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""     '作成日時
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""     '更新日時
    End Sub

    ''' <summary>
    ''' Follows the grid's current cell: its guidance goes to the status bar, the line commands are
    ''' enabled while a cell has focus, and 検索 only in the item code column.
    ''' </summary>
    Private Sub Details_List1_ColumnRowChanged(ByVal Column As Integer, ByVal Row As Integer) Handles Details_List1.ColumnRowChanged
        ' Kept in _statusText so the activation handlers can show it again.
        _statusText = Details_List1.StatusText
        MainForm.Instance.ToolStripStatusLabel_L1.Text = _statusText
        ' The grid control decides whether its line commands apply at the current cell.
        MainForm.Instance.Tool_Grid.Enabled = Details_List1.ToolLineProcEnabled
        MainForm.Instance.EditMenu_Grid.Enabled = Details_List1.ToolLineProcEnabled
        ' Column 2 is the item code column that LookUpItem reads.
        MainForm.Instance.Tool_Search.Enabled = (Column = 2)
    End Sub

    ''' <summary>
    ''' A change to the slip leaves it unsaved (IsConfirmed), so MainForm asks for a save before it
    ''' copies or prints the slip; loading and saving clear the mark.
    ''' </summary>
    Private Sub OnSlipChanged() Handles txt_DenpyoNo.TextChanged, dtp_DenpyoDate.ValueChanged, txt_TokuisakiCode.TextChanged, txt_TokuisakiName.TextChanged, cmb_Keisyo.TextChanged,
            txt_NouhinsakiCode.TextChanged, txt_NouhinsakiName.TextChanged, cmb_Keisyo2.TextChanged, txt_Title.TextChanged, txt_Kigen.TextChanged, txt_Nouki.TextChanged,
            txt_Place.TextChanged, txt_How.TextChanged, cmb_Kingaku_Out.SelectedIndexChanged, cmb_Nyukin.SelectedIndexChanged, txt_Bikou1.TextChanged, txt_Bikou2.TextChanged,
            txt_Bikou3.TextChanged, txt_Bikou4.TextChanged, Details_List1.TotalKingakuChange
        ' The Details_List1 total change is included, so editing a grid line also marks the slip
        ' unsaved.
        IsConfirmed = True
    End Sub

    ''' <summary>
    ''' 検索 is offered while a customer or destination code box has focus.
    ''' </summary>
    Private Sub OnCodeBoxEnter() Handles txt_TokuisakiCode.Enter, txt_NouhinsakiCode.Enter
        ' Either code box can be looked up: LookUpCustomer or LookUpDestination.
        MainForm.Instance.Tool_Search.Enabled = True
    End Sub

    Private Sub OnCodeBoxLeave() Handles txt_TokuisakiCode.Leave, txt_NouhinsakiCode.Leave
        ' Leaving a code box turns 検索 off again; the grid handler turns it on for column 2.
        MainForm.Instance.Tool_Search.Enabled = False
    End Sub

    ''' <summary>
    ''' 検索 on the customer code: the customer list opens as a picker.
    ''' </summary>
    Public Sub LookUpCustomer()
        ' Fills the customer boxes that SaveSlip writes as 得意先.
        SelectCustomer(txt_TokuisakiCode, txt_TokuisakiName, cmb_Keisyo)
    End Sub

    ''' <summary>
    ''' 検索 on the delivery destination code: the customer list opens as a picker.
    ''' </summary>
    Public Sub LookUpDestination()
        ' Fills the destination boxes that SaveSlip writes as 納品先.
        SelectCustomer(txt_NouhinsakiCode, txt_NouhinsakiName, cmb_Keisyo2)
    End Sub

    ''' <summary>
    ''' The customer chosen in the picker fills the code, name and honorific boxes given.
    ''' </summary>
    Private Sub SelectCustomer(ByVal codeBox As TextBox, ByVal nameBox As TextBox, ByVal honorificBox As ComboBox)
        Dim frmCustomer As New CustomerDetailsForm
        Dim customer As New DataTable
        frmCustomer.Owner = Me
        frmCustomer.InitializeForm()
        frmCustomer.LoadCustomers()
        frmCustomer.SelectButton.Visible = True
        ' Cleared before the dialog so a picker closed without a choice leaves an empty code;
        ' Val("") is 0 in the query below.
        SelectedCustomerCode = ""
        ' Modal: the code is read only after the picker closes.
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' As the slip list does after its picker, the toolbar is set for this slip again.
        OnSlipActivated(Me, EventArgs.Empty)
        ' The chosen customer is read again from TM_得意先 by its numeric SEQ.
        If Utilities.DataHelpers.TryFillDataTable(customer, _connectionString, "SELECT * FROM TM_得意先 WHERE SEQ=?", New Object() {Val(SelectedCustomerCode)}) Then
            ' Six digits, matching the codes SaveSlip writes for new customers.
            codeBox.Text = Format(customer.Rows(0)("SEQ"), "000000")
            nameBox.Text = customer.Rows(0)("得意先名").ToString
            honorificBox.Text = customer.Rows(0)("敬称").ToString
        End If
    End Sub

    ''' <summary>
    ''' 検索 in the item code column: the item with that code in TM_商品 fills the rest of the line.
    ''' </summary>
    Public Sub LookUpItem()
        Dim item As New DataTable
        Dim row As Integer = Details_List1.CurrentRow
        ' The code text is turned into a number, for example "0012" into 12, to match 商品コード.
        If Utilities.DataHelpers.TryFillDataTable(item, _connectionString, "SELECT * FROM TM_商品 WHERE 商品コード=?", New Object() {Val(Details_List1.DetailText(2, row))}) Then
            Details_List1.DetailText(3, row) = item.Rows(0)("商品名").ToString
            Details_List1.DetailText(5, row) = item.Rows(0)("単位").ToString
            ' Formatted with grouping, for example 1200 as "1,200", which SaveSlip reads back as
            ' 1200.
            Details_List1.DetailText(6, row) = Format(item.Rows(0)("単価"), "#,##0")
            ' 課税フラグ 1 means 非課税 and any other value 外税, the reverse of SaveSlip's mapping.
            Details_List1.DetailText(8, row) = IIf(item.Rows(0)("課税フラグ") = 1, "非課税", "外税")
            ' The totals are recalculated so the footer amounts include the filled line.
            Details_List1.GetTotalKingaku()
        End If
    End Sub

    ''' <summary>
    ''' 削除 in the editor: the slip list opens on this slip, where 削除 deletes it.
    ''' </summary>
    Public Sub ShowInSlipList(ByVal kind As Integer, ByVal number As Integer)
        ' Opens the slip list first, so DenpyoDetailsForm.Current refers to it.
        MainForm.Instance.ShowSlipDetails(Me, EventArgs.Empty)
        ' The kind is used directly as the combo index.
        DenpyoDetailsForm.Current.SlipTypeComboBox.SelectedIndex = kind
        ' The same number at both ends of the range, so the search finds only this slip.
        DenpyoDetailsForm.Current.SlipNoFromTextBox.Text = number
        DenpyoDetailsForm.Current.SlipNoToTextBox.Text = number
        ' Runs the search as a click would, so the list shows the slip ready for 削除.
        DenpyoDetailsForm.Current.OnSearchClick(Me, EventArgs.Empty)
    End Sub


#End Region


End Class
