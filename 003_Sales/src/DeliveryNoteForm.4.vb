Partial Public Class DeliveryNoteForm
    Inherits Form

#Region "Variable"

#End Region


#Region "DB関連"

    ''' <summary>
    ''' Writes new customer and destination rows, then replaces the header and detail rows for this
    ''' slip type and number. Returns True only after every write succeeds. Any check or write that
    ''' stops the save shows a message and returns False.
    ''' </summary>
    Public Function SaveSlip() As Boolean

        SaveSlip = True

        '伝票番号をチェックする
        Dim slipNo As Integer        '計算用伝票番号
        Dim rowIndex As Integer = 0    '明細ループ用カウント
        Dim hasData As Boolean          '明細行にデータが存在すればTrue
        Dim checkSql As String = ""    '計算用SQL文
        Dim sql As String = ""
        Dim message As String = ""
        Dim customerSeq As Integer = 0
        Dim deliverySeq As Integer = 0
        hasData = False
        Dim updateTime As DateTime       '更新日時をセットする
        Dim updatePcName As String         '追加PC名に登録する名称 

        '---------------------------------------------------------------
        '伝票種の「新規作成」「コピー新規」モードの時、伝票番号が重複している時は最大値を付番
        If Trim(txtOriginalSlipNo.Text) <> Trim(txtSlipNo.Text) Then
            '登録しようとしている伝票番号がすでに存在するか確認する
            checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(Val(txtSlipNo.Text)) & " "
            ' This check runs only when the number differs from the one loaded: a new or copied
            ' slip, or a hand-edited number. Even after OK sets a usable number, the save stops
            ' and returns False, so the user has to save again.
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
                    ' A blank original number means the slip was never saved, so it takes the next
                    ' free number. Otherwise it goes back to its own saved number.
                    If Trim(txtOriginalSlipNo.Text) = "" Then
                        txtSlipNo.Text = GetNextSlipNumber()
                    Else
                        txtSlipNo.Text = txtOriginalSlipNo.Text
                    End If
                End If
                SaveSlip = False
                Return SaveSlip
            End If
        End If

        '-------------------------------------------------------------------------------
        Select Case _editMode
            ' In edit modes 1 and 3 the destination is cleared and amount output reset before
            ' saving. No destination row is added below, and the header stores an empty
            ' destination with code 0.
            Case 1, 3
                txtDeliveryCode.Text = ""               '納品先コード
                txtDeliveryName.Text = ""               '納品先名
                txtDeliveryHonorific.Text = ""               '納品先敬称
                cmbAmountOutput.SelectedIndex = 0
        End Select

        '------------------------------------------------------------------
        '入力データに不足がないかチェックする
        If txtCustomerName.Text.Trim <> "" Then
            hasData = True
        End If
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
        If IsNumeric(txtSlipNo.Text) = True Then
            ' CInt rounds a fractional number and throws for values outside the Integer range.
            slipNo = CInt(txtSlipNo.Text)
        Else
            slipNo = GetNextSlipNumber()
        End If

        '入力された伝票番号と更新日時をもとにデータを追加する
        checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(slipNo) & " AND 更新日>#" _
                & Format(_deliveryDate, "yyyy/MM/dd HH:mm:ss") & "#"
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
                ' Choosing OK moves the slip to the next free number and clears the created date.
                ' The slip is then saved as a new one, with a fresh creation stamp and a NULL
                ' update stamp, and the newer row is not overwritten.
                txtSlipNo.Text = GetNextSlipNumber()
                slipNo = CInt(txtSlipNo.Text)
                txtCreatedDate.Text = ""
            Else
                SaveSlip = False
                Return SaveSlip
            End If
        End If
        ' One time and one PC name stamp both master rows added below.
        Dim addTime As DateTime = System.DateTime.Now
        Dim addPcName As String = My.Computer.Name

        '------------------------------------------------------------------
        '新規得意先データであれば得意先の追加を行う
        If txtCustomerCode.Text = "" And txtCustomerName.Text <> "" Then
            '得意先データの最後を割り振る
            customerSeq = GetNextCustomerSeq()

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
            sql = sql & customerSeq & ", " & Chr(13) & Chr(10)                                           'SEQ
            sql = sql & "'" & txtCustomerName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)            '得意先名

            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先カナ
            sql = sql & "'" & txtCustomerHonorific.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)            '得意先敬称
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先代表者名
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先郵便番号
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先住所1
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先住所2
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先TEL
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先FAX
            sql = sql & "'', " & Chr(13) & Chr(10)                          '得意先担当者
            sql = sql & "#" & Format(addTime, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)      '得意先追加日
            sql = sql & "'" & addPcName & "', " & Chr(13) & Chr(10)               '追加PC名
            ' New master rows leave 更新日 NULL and 更新PC名 empty until a later update.
            sql = sql & "NULL, " & Chr(13) & Chr(10)                        '得意先更新日（新規追加時は未入力）
            sql = sql & "'' " & Chr(13) & Chr(10)                           '更新PC名（新規追加時未入力）
            sql = sql & ") " & Chr(13) & Chr(10)

            'SQL文を実行する
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
                MessageBox.Show("新規得意先データの保存に失敗しました。", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                SaveSlip = False
                Return SaveSlip
            End If
        End If

        If txtDeliveryCode.Text = "" And txtDeliveryName.Text <> "" Then
            '納品先データの最後を割り振る
            deliverySeq = GetNextCustomerSeq()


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
            sql = sql & "'" & txtDeliveryName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                   '納品先名

            sql = sql & "'', " & Chr(13) & Chr(10)                      '納品先カナ
            sql = sql & "'" & txtDeliveryHonorific.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                   '納品先敬称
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
                MessageBox.Show("新規得意先データの保存に失敗しました。", _
                                "保存時エラー（納品先）", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                SaveSlip = False
                Return SaveSlip
            End If
        End If


        'データベースへの登録を行う
        '---------------------------------

        If IsNumeric(txtCustomerCode.Text) Then
            ' Values outside the Integer range throw on the CInt step.
            customerSeq = CInt(CLng(txtCustomerCode.Text))
        End If
        If IsNumeric(txtDeliveryCode.Text) Then
            deliverySeq = CInt(CLng(txtDeliveryCode.Text))
        End If

        ' The whole header INSERT is built before the old row is deleted. A conversion error in
        ' the text boxes therefore throws before anything is removed.
        sql = "INSERT INTO " & Chr(13) & Chr(10)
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
        sql = sql & _slipType & "," & Chr(13) & Chr(10)                                       '伝票種
        sql = sql & slipNo & "," & Chr(13) & Chr(10)                                       '伝票番号
        sql = sql & "#" & Format(dtpDate.Value, "yyyy/MM/dd HH:mm:ss") & "#, " & Chr(13) & Chr(10)  '日付
        sql = sql & customerSeq & ", " & Chr(13) & Chr(10)                                    '得意先コード
        sql = sql & "'" & txtCustomerName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '得意先名
        sql = sql & "'" & txtCustomerHonorific.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '敬称

        sql = sql & deliverySeq & ", " & Chr(13) & Chr(10)                                    '納品先コード
        sql = sql & "'" & txtDeliveryName.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '納品先名
        sql = sql & "'" & txtDeliveryHonorific.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '敬称

        sql = sql & "'" & txtSubject.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '件名
        sql = sql & "'" & txtDeliveryDeadline.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '受渡期日
        sql = sql & "'" & txtDeliveryPlace.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '受渡場所
        sql = sql & "'" & txtTradeTerms.Text.Replace("'", "''") & "',"  & Chr(13) & Chr(10)       '取引方法
        sql = sql & "'" & txtExpiry.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '有効期限
        '金額出力フラグ
        Select Case cmbAmountOutput.SelectedIndex
            Case 0
                sql = sql & "0, " & Chr(13) & Chr(10)
            Case 1
                sql = sql & "1, " & Chr(13) & Chr(10)
        End Select
        ' Totals from the grid are stored as numbers when numeric, otherwise as NULL.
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
        Select Case cmbPaymentFlag.SelectedIndex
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
                sql = sql & "-1, " & Chr(13) & Chr(10)  '-1でTrue
        End Select
        sql = sql & Details_List1.Zeiritu & ", " & Chr(13) & Chr(10)               '消費税率
        sql = sql & Details_List1.HowToCalc & ", " & Chr(13) & Chr(10)               '消費税計算方法
        sql = sql & "'" & txtRemarks1.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考1
        sql = sql & "'" & txtRemarks2.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考2
        sql = sql & "'" & txtRemarks3.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考3
        sql = sql & "'" & txtRemarks4.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)       '備考4
        ' Needs at least one row in _companySettings.
        sql = sql & _companySettings.Rows(0)("小数点以下桁数") & ", " & Chr(13) & Chr(10)            '小数点以下桁数

        '追加日時、追加PC、更新日時、更新PCの区分

        '追加日時にシステム日時を突っ込む
        updateTime = System.DateTime.Now
        updatePcName = My.Computer.Name
        ' No created date means a first save: the added stamp is now and the update stamp stays
        ' NULL. Otherwise the original creation date and PC are kept, and the update stamp is set
        ' to now.
        If txtCreatedDate.Text = "" Then    '履歴情報がないとき（新規追加）
            sql = sql & "#" & Format(updateTime, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)
            sql = sql & "'" & updatePcName & "', " & Chr(13) & Chr(10)
            sql = sql & "NULL, " & Chr(13) & Chr(10)
            sql = sql & "'' " & Chr(13) & Chr(10)
        Else
            ' The original creation date is kept, but it is written in the current culture's
            ' default date format, not in the fixed pattern used for the other date literals.
            sql = sql & "#" & Date.Parse(txtCreatedDate.Text) & "#,"
            sql = sql & Chr(13) & Chr(10)
            sql = sql & "'" & txtCreatedPc.Text.Replace("'", "''") & "', " & Chr(13) & Chr(10)                                       '追加PC名
            sql = sql & "#" & Format(System.DateTime.Now, "yyyy/MM/dd HH:mm:ss") & "#," & Chr(13) & Chr(10)   '更新日
            sql = sql & "'" & My.Computer.Name & "' " & Chr(13) & Chr(10)                                  '更新PC名
        End If
        sql = sql & ") " & Chr(13) & Chr(10)

        '保存するデータが存在していれば削除する
        checkSql = "SELECT COUNT(*) FROM TT_伝票H WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(slipNo)
        If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
            checkSql = "DELETE FROM TT_伝票H WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(slipNo)
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, checkSql) = False Then
                MessageBox.Show("前回保存データの削除に失敗しました。" & Chr(13) & Chr(10) & "ヘッダ情報", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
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
            SaveSlip = False
            Return SaveSlip
        End If
        '---------------------------------

        'データベースへの登録を行う
        '---------------------------------
        '保存するデータが存在していれば削除する
        checkSql = "SELECT COUNT(*) FROM TT_伝票M WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(slipNo)
        If (Utilities.DataHelpers.GetLongScalar(_connectionString, checkSql) > 0) Then
            checkSql = "DELETE FROM TT_伝票M WHERE 伝票種=" & _slipType & " AND 伝票番号=" & CStr(slipNo)
            If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, checkSql) = False Then
                MessageBox.Show("前回保存データの削除に失敗しました。" & Chr(13) & Chr(10) & "明細情報", _
                                "保存時エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                SaveSlip = False
                Return SaveSlip
            End If
        End If
        For rowIndex = 0 To Details_List1.MaxRows - 1
            ' A row is saved when any of columns 1 to 7 has non-blank text. Text only in column 8
            ' does not count.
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
                sql = sql & _slipType & ", " & Chr(13) & Chr(10)                                                      '伝票種
                sql = sql & slipNo & ", " & Chr(13) & Chr(10)                                                      '伝票番号
                sql = sql & (rowIndex + 1) & ", " & Chr(13) & Chr(10)                                                        '明細番号
                '項目番号
                sql = sql & "'" & Details_List1.DetailText(1, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '項目番号
                sql = sql & "'" & Details_List1.DetailText(2, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '商品コード
                sql = sql & "'" & Details_List1.DetailText(3, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '品名
                sql = sql & "'" & Details_List1.DetailText(4, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)                      '数量
                sql = sql & "'" & Details_List1.DetailText(5, rowIndex).Replace("'", "''") & "', " & Chr(13) & Chr(10)    '単位
                ' Unit price and amount are stored as numbers or NULL; quantity above is stored as
                ' text.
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
                ' The tax flag is the last value, and the amount before it ends in a comma. The
                ' row therefore relies on column 8 holding 外税 (stored as 0) or 非課税 (stored as 1).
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
                    If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
                        ' The row number shown is the zero-based grid index, one less than the
                        ' 明細番号 written.
                        MessageBox.Show("保存に失敗しました。" & Chr(13) & Chr(10) & "行番号:" & _
                                        rowIndex.ToString, _
                                        "保存時エラー", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                        SaveSlip = False
                        Return SaveSlip
                    End If
                End If
            End If
        Next


        '伝票番号最大値の更新
        Select Case _slipType
            Case 1          '見積書
                sql = "UPDATE TM_自社 SET 開始伝票番号_見積=" & slipNo + 1 & " WHERE SEQ=1"
            Case 2          '納品書
                sql = "UPDATE TM_自社 SET 開始伝票番号_納品=" & slipNo + 1 & " WHERE SEQ=1"
            Case 3          '請求書
                sql = "UPDATE TM_自社 SET 開始伝票番号_請求=" & slipNo + 1 & " WHERE SEQ=1"
        End Select
        If Utilities.DataHelpers.TryExecuteNonQuery(_connectionString, sql) = False Then
            MessageBox.Show("保存に失敗しました。" & Chr(13) & Chr(10) & "伝票番号最大値設定", _
                            "保存時エラー", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            SaveSlip = False
            Return SaveSlip
        End If
        '------------------------------------------------------------------
        '保存ボタンのクリックが終わった後、再読み込みは行わず現在のデータを更新
        txtOriginalSlipNo.Text = txtSlipNo.Text

        '更新日
        If Not IsDBNull(updateTime) Then
            txtUpdatedDate.Text = Format(updateTime, "yyyy/MM/dd HH:mm:ss")
            txtUpdatedPc.Text = CStr(IIf(IsDBNull(updatePcName), "", updatePcName))

            ' _deliveryDate becomes the baseline for the next version check. _expiryText holds the
            ' update PC name that the activation handler shows in the status bar.
            _deliveryDate = updateTime
            _expiryText = txtUpdatedPc.Text
            MainForm.Instance.StatusLabel02.Text = "更新日:" & txtUpdatedDate.Text & " "
            If txtUpdatedPc.Text.Trim <> "" Then MainForm.Instance.StatusLabel02.Text = MainForm.Instance.StatusLabel02.Text & "(" & txtUpdatedPc.Text.Trim & ") "
        Else
            MainForm.Instance.StatusLabel02.Text = ""
        End If
        SaveSlip = True
        Return SaveSlip
    End Function

#End Region

#Region "クラス内関数"

    ''' <summary>
    ''' Puts focus back where deactivation recorded it, then sets the main window's buttons and
    ''' status bar for this slip. ToolButton01 is enabled only when grid column 2 was current.
    ''' </summary>
    Private Sub OnSlipActivated(ByVal sender As Object, ByVal e As System.EventArgs) '表示
        If Me.ActiveControl IsNot Nothing Then
            If _customerCode = "Details_List1" Then
                Details_List1.Focus()
                Details_List1.SetCurrentCell(_amountOutCode, _focusedRow)
                If _amountOutCode = 2 Then
                    MainForm.Instance.ToolButton01.Enabled = True
                Else
                    MainForm.Instance.ToolButton01.Enabled = False
                End If
            End If
        End If

        MainForm.Instance.DropDownButton01.Enabled = True
        MainForm.Instance.ToolButton02.Enabled = True
        MainForm.Instance.MenuItem14.Enabled = True
        MainForm.Instance.DropDownButton02.Visible = True
        MainForm.Instance.DropDownButton02.Enabled = True
        MainForm.Instance.MenuItemTwentySeven.Enabled = False
        MainForm.Instance.MenuItemSixteen.Enabled = True
        MainForm.Instance.ToolButton05.Visible = False

        MainForm.Instance.ButtonThree.Visible = True
        MainForm.Instance.ButtonThree.Enabled = True
        MainForm.Instance.ToolButton06.Enabled = True
        MainForm.Instance.ButtonOne.Enabled = True

        If _rowCount = 1 Then
            MainForm.Instance.DropDownButton03.Enabled = False
            MainForm.Instance.MenuItemTwentyThree.Enabled = False
            MainForm.Instance.ToolButton03.Enabled = False
            MainForm.Instance.ToolButton04.Enabled = False
            MainForm.Instance.MenuItemTwentySeven.Enabled = False
            MainForm.Instance.MenuItemSixteen.Enabled = False
        Else
            MainForm.Instance.DropDownButton03.Enabled = True
            MainForm.Instance.MenuItemTwentyThree.Enabled = True
            MainForm.Instance.ToolButton03.Enabled = False
            MainForm.Instance.ToolButton04.Enabled = True
            MainForm.Instance.MenuItemTwentySeven.Enabled = False
            MainForm.Instance.MenuItemSixteen.Enabled = True
        End If

        MainForm.Instance.StatusLabel01.Text = _headerText

        '作成日時、更新日時を更新する
        If IsDate(txtCreatedDate.Text) Then
            MainForm.Instance.StatusLabel03.Text = "作成日:" & Format(Date.Parse(txtCreatedDate.Text), "yyyy/MM/dd HH:mm:ss") & " "
            If MainForm.Instance.StatusLabel03.Text.Trim <> "" Then MainForm.Instance.StatusLabel03.Text = MainForm.Instance.StatusLabel03.Text & "(" & _addedPcName & ") "
        Else
            MainForm.Instance.StatusLabel03.Text = ""
            MainForm.Instance.StatusLabel02.Text = ""
        End If
        If IsDate(txtUpdatedDate.Text) Then
            MainForm.Instance.StatusLabel02.Text = "更新日:" & Format(Date.Parse(txtUpdatedDate.Text), "yyyy/MM/dd HH:mm:ss") & " "
            ' The PC name shown comes from _expiryText, which is kept equal to txtUpdatedPc after
            ' a save.
            If txtUpdatedPc.Text.Trim <> "" Then MainForm.Instance.StatusLabel02.Text = MainForm.Instance.StatusLabel02.Text & "(" & _expiryText & ") "
        Else
            MainForm.Instance.StatusLabel02.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Records whether the grid had focus, with its current column and row, so activation can
    ''' return the cursor there. With no active control, the previous record is kept.
    ''' </summary>
    Private Sub OnSlipDeactivated(ByVal sender As Object, ByVal e As System.EventArgs) '非表示
        If Me.ActiveControl IsNot Nothing Then

            '============================記録
            If Me.ActiveControl.Name = "Details_List1" Then
                ' _customerCode only marks that the grid had focus; it holds "Details_List1" or
                ' "".
                _customerCode = "Details_List1"
                _amountOutCode = Details_List1.CurrentColumn
                _focusedRow = Details_List1.CurrentRow
            Else
                _customerCode = ""
            End If
        End If

        MainForm.Instance.DropDownButton01.Enabled = True
        MainForm.Instance.ToolButton01.Enabled = False
        MainForm.Instance.ToolButton02.Enabled = False
        MainForm.Instance.MenuItem14.Enabled = False
        MainForm.Instance.DropDownButton02.Visible = True
        MainForm.Instance.DropDownButton02.Enabled = True

        MainForm.Instance.DropDownButton03.Enabled = False
        MainForm.Instance.MenuItemTwentyThree.Enabled = False
        MainForm.Instance.ToolButton03.Enabled = False
        MainForm.Instance.ToolButton04.Enabled = False
        MainForm.Instance.MenuItemTwentySeven.Enabled = False
        MainForm.Instance.MenuItemSixteen.Enabled = False

        MainForm.Instance.ButtonThree.Visible = True
        MainForm.Instance.ButtonThree.Enabled = False
        MainForm.Instance.ToolButton05.Visible = False
        MainForm.Instance.MenuItem09.Enabled = False
        MainForm.Instance.DropDownButton04.Enabled = False
        MainForm.Instance.MenuItemSix.Enabled = False
        MainForm.Instance.ToolButton06.Enabled = True

        MainForm.Instance.StatusLabel01.Text = _headerText
        MainForm.Instance.StatusLabel03.Text = ""     '作成日時
        MainForm.Instance.StatusLabel02.Text = ""     '更新日時
    End Sub


#End Region


End Class
