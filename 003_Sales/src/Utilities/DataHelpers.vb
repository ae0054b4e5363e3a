Option Strict Off
Option Explicit On

Imports Sales
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Globalization


Namespace Global.Utilities
    ''' <summary>
    ''' Groups helpers for a Windows Forms database program: ini reads through kernel32, SQL
    ''' fragments built from search input, conversion between Japanese-era, yyyyMMdd and slash date
    ''' forms, key filtering in combo boxes, Shift_JIS byte counting and cutting, OleDb queries and
    ''' file dialogs. BuildSearchCondition yields an operator-and-literal fragment with no column
    ''' name, and BuildWhereClause joins finished conditions into one clause. Each database method
    ''' builds its own connection and closes it in a Finally block, except when TryExecuteReader
    ''' hands back a reader that owns the open connection. The module keeps no state between calls.
    ''' </summary>
    Module DataHelpers

#Region "WINAPI"
        ''' <summary>
        ''' 初期設定ファイル(iniファイル)入力サポート関数 
        ''' </summary>
        ''' <param name="lpApplicationName">[in]セクション名が含まれたString型変数を指定します。Null文字にすると、すべてのセクション名を取得します。</param>
        ''' <param name="lpKeyName">[in]取得したいキー名が含まれたString型変数を指定します。Null文字にすると、IpApplicationNameに指定したセクション内すべてのキー名を取得します。</param>
        ''' <param name="lpDefault">[in]IpKeyNameにキー名が見つからないときに代わりに返す値が含まれたString型変数を指定します。Null文字列にすることもできます。</param>
        ''' <param name="lpReturnedString">[out]取得した値を返します。配列のバイト数はnSizeの値を超えてはいけません。</param>
        ''' <param name="nSize">[in]lpRetrunedStringのサイズです。</param>
        ''' <param name="lpFileName">[in]初期設定ファイル名を指定します。Windowsフォルダにある時はファイル名だけでもよいですが、その他の場所にある時はそのフルパスを指定して下さい。</param>
        ''' <returns>0であれば初期設定ファイルが存在しないことを意味します。</returns>
        Public Declare Auto Function GetPrivateProfileString Lib "KERNEL32.DLL" ( _
                    ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpDefault As String, _
                    ByVal lpReturnedString As System.Text.StringBuilder, _
                    ByVal nSize As Integer, _
                    ByVal lpFileName As String) As Integer

        ''' <summary>
        ''' 初期設定ファイル(iniファイル)出力サポート関数 
        ''' </summary>
        ''' <param name="lpApplicationName">[in]書き込みたいデータのセクション名が含まれたString型変数を指定します。</param>
        ''' <param name="lpKeyName">[in]書き込みたいデータのキー名が含まれたString型変数を指定します。</param>
        ''' <param name="lpString">[in]書き込みたいデータが含まれたString型変数を指定します。</param>
        ''' <param name="lpFileName">[in]初期設定ファイル名を指定します。</param>
        ''' <returns>無事に書き込めた場合は0以外が返ります。</returns>
        Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" _
                    Alias "WritePrivateProfileString" ( _
                    ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal lpString As String, _
                    ByVal lpFileName As String) As Integer


        ''' <summary>
        ''' 初期設定ファイル(iniファイル)入力サポート関数 
        ''' </summary> <param name="lpApplicationName">[in]セクション名が含まれたString型変数を指定します。</param>
        ''' <param name="lpKeyName">[in]取得したいデータのキー名が含まれたString型変数を指定します。</param>
        ''' <param name="nDefault">[in]I IpKeyNameにキー名が見つからない場合に返す値を指定します。</param>
        ''' <param name="lpFileName">[in] 初期設定ファイル名を指定します。Windowsフォルダにある時はファイル名だけでもよいですが、その他の場所にある時はそのフルパスを指定してください。</param>
        ''' <returns>キー名に対応する値が返ります。キー名が見つからない場合は、IpDefaultの値が返ります。</returns>
        Public Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" ( _
                    ByVal lpApplicationName As String, _
                    ByVal lpKeyName As String, _
                    ByVal nDefault As Integer, _
                    ByVal lpFileName As String) As Integer
#End Region

        ''' <summary>
        '''  引数に指定される条件からWHERE句を作成します
        ''' </summary> 
        ''' <param name="conditions">引数にて指定された条件</param>
        ''' <returns>戻り値:文字列</returns>
        ''' <remarks>条件が複数の場合と単数の場合とで分けてます</remarks>
        Public Function BuildWhereClause(ByVal conditions As ArrayList) As String

            ' Joins the non-empty conditions with " and " in list order and adds " where " only if
            ' something was joined. Trace for {"a=1", "", "b=2"}: clause becomes "a=1", the empty
            ' entry is skipped, "b=2" is appended, giving " where a=1 and b=2". An empty list, or
            ' one holding only empty strings, returns "".
            Dim clause As String = ""
            Dim startIndex As Integer = 0

            For index As Integer = startIndex To conditions.Count - 1
                Dim condition As String = CStr(conditions.Item(index))
                If clause = "" Then
                    clause = clause & condition
                ElseIf clause <> "" And condition <> "" Then
                    clause = clause & " and " & condition
                End If
            Next
            If clause <> "" Then
                clause = " where " & clause
            End If
            Return clause
        End Function

        ''' <summary>
        ''' レンジ指定で指定された値に該当する文字列に変換
        ''' </summary> 
        ''' <param name="fromValue">レンジ先頭文字</param>
        ''' <param name="toValue">レンジ最終文字省略可能</param>
        ''' <returns>戻り値:文字列</returns>
        Public Function BuildSearchCondition( _
            ByVal fromValue As String, _
            Optional ByVal toValue As String = Nothing _
        ) As String
            ' Both arguments get the same mapping: half- and full-width * and ? become % and _,
            ' full-width % and _ become half-width, and single quotes are doubled. A non-blank
            ' toValue gives a BETWEEN range; otherwise the single value gives LIKE when it holds %
            ' or _, else equality.
            Dim condition As String = ""
            '=====================================
            'パラメータの詰め替え
            If IsNullOrBlank(fromValue) = True Then
                If IsNullOrBlank(toValue) = True Then
                    '-----------------
                    '両方ともNull
                    Return ""
                    '-----------------
                Else
                    '-----------------
                    'toValueを先頭に詰め替え
                    fromValue = toValue
                    ' Only toValue was given, so it becomes the single value. Example: ("", "AB*")
                    ' becomes "AB%" and returns " like 'AB%' ".
                    toValue = Nothing
                    '-----------------
                End If
            End If

            '=====================================
            ' 検索文字中の  "*","?" を "%","_" に変換 
            fromValue = fromValue.Replace("*", "%")    'ワイルドカード置換 (*-%)
            fromValue = fromValue.Replace("＊", "%")   'ワイルドカード置換 (*-%)
            fromValue = fromValue.Replace("％", "%")   'ワイルドカード置換 (*-%)
            fromValue = fromValue.Replace("?", "_")    'ワイルドカード置換 (?-_)
            fromValue = fromValue.Replace("？", "_")   'ワイルドカード置換 (?-_)
            fromValue = fromValue.Replace("＿", "_")   'ワイルドカード置換 (?-_)
            ' Doubling each single quote keeps a quote in the value from ending the SQL string
            ' literal it is placed in; "ab'c" becomes "ab''c".
            fromValue = fromValue.Replace("'", "''")   '引用符のエスケープ

            '=====================================
            ' Rangeタイプの処理

            If IsNullOrBlank(toValue) = False Then

                toValue = toValue.Replace("*", "%")    'ワイルドカード置換 (*-%)
                toValue = toValue.Replace("＊", "%")   'ワイルドカード置換 (*-%)
                toValue = toValue.Replace("％", "%")   'ワイルドカード置換 (*-%)
                toValue = toValue.Replace("?", "_")    'ワイルドカード置換 (?-_)
                toValue = toValue.Replace("？", "_")   'ワイルドカード置換 (?-_)
                toValue = toValue.Replace("＿", "_")   'ワイルドカード置換 (?-_)
                toValue = toValue.Replace("'", "''")   '引用符のエスケープ

                ' Both bounds are quoted literals, so any % or _ from the mapping is compared as
                ' an ordinary character, not as a pattern. Example: ("A", "C") gives " between 'A'
                ' and 'C' ".
                condition = " between '" & fromValue & "' and '" & toValue & "' "
            ElseIf IsNullOrBlank(fromValue) = False Then

                ' fromValue is always non-blank here, since both-blank input returned early. A
                ' typed or mapped % or _ switches to LIKE: "A?1" becomes " like 'A_1' ", while
                ' "A1" gives " = 'A1' ".
                If fromValue.IndexOf("%") >= 0 Or fromValue.IndexOf("_") >= 0 Then
                    condition = " like '" & fromValue & "' "
                Else
                    condition = " = '" & fromValue & "' "
                End If

            End If

            Return condition

        End Function

        ''' <summary>
        ''' 和暦日付(7桁)と西暦日付(yyyyMMdd)を相互に変換
        ''' </summary>
        ''' <param name="value">日付文字列</param>
        ''' <returns>変換後の日付文字列</returns>
        Public Function ConvertJapaneseDate(ByVal value As String) As String
            ' Seven characters are read as era number, era year, month and day and turned into
            ' yyyyMMdd; eight characters are read as yyyyMMdd and turned into that seven-character
            ' form, with era numbers as .NET's JapaneseCalendar defines them. Any other length,
            ' blank input, non-numeric text or an impossible date returns "".
            Dim result As String = ""
            If IsNullOrBlank(value) = False Then
                Try
                    Dim source As String, era As Integer
                    source = value
                    Dim calendar As New JapaneseCalendar
                    Dim converted As Date

                    Dim yearValue As Integer = 0, monthValue As Integer, dayValue As Integer = 0

                    Select Case source.Length
                        Case 7
                            ' Layout EYYMMDD: one era digit at index 0, then two digits each for
                            ' year, month and day.
                            era = Integer.Parse(source.Substring(0, 1))
                            yearValue = Integer.Parse(source.Substring(1, 2))
                            monthValue = Integer.Parse(source.Substring(3, 2))
                            dayValue = Integer.Parse(source.Substring(5, 2))
                            ' ToDateTime throws for values the calendar rejects, such as month 13
                            ' or a day past the month's end, and the Catch turns that into "".
                            converted = calendar.ToDateTime(yearValue, monthValue, dayValue, 0, 0, 0, 0, era)
                            result = converted.ToString("yyyyMMdd")

                        Case 8
                            ' A date earlier than the calendar's first supported era makes GetEra
                            ' throw, which also ends in "".
                            yearValue = Integer.Parse(source.Substring(0, 4))
                            monthValue = Integer.Parse(source.Substring(4, 2))
                            dayValue = Integer.Parse(source.Substring(6, 2))
                            converted = New DateTime(yearValue, monthValue, dayValue)
                            era = calendar.GetEra(converted)
                            yearValue = calendar.GetYear(converted)
                            monthValue = calendar.GetMonth(converted)
                            ' Output is the era number, the era year and month padded to two
                            ' digits, then the day, which is the same day of month in both
                            ' calendars.
                            result = era.ToString() & yearValue.ToString("00") & monthValue.ToString("00") & converted.ToString("dd")

                    End Select

                Catch
                    result = ""
                End Try
            Else
                result = ""
            End If
            Return result
        End Function

        ''' <summary>
        ''' 日付の画面表示形式とデータ内部形式を相互に変換
        ''' </summary>
        ''' <param name="value">日付文字列</param>
        ''' <returns>変換後の日付文字列</returns>
        Public Function FormatDate(ByVal value As String) As String
            ' A slash picks the direction: without one, yyyyMMdd becomes yyyy/MM/dd; with one, a
            ' parseable date becomes yyyyMMdd. Blank, too short or unparseable input returns "".
            Dim separatorIndex As Integer
            Dim parsedDate As Date
            Dim source As String

            source = value
            If IsNullOrBlank(source) = True Then
                Return ""
            End If

            '西暦での表記か否か
            separatorIndex = source.IndexOf("/", 0)

            If separatorIndex = -1 Then
                '略年月
                '年月日表示(yyyymmdd → yyyy/mm/dd 変換)
                If source.Length < 8 Then
                    ' Fewer than eight characters cannot fill yyyyMMdd and Substring would throw,
                    ' so this returns early.
                    Return ""
                End If
                ' Only the first eight characters are used; anything after them is dropped.
                source = source.Substring(0, 4) & "/" & _
                            source.Substring(4, 2) & "/" & _
                            source.Substring(6, 2)
                ' IsDate rejects the rebuilt text for an impossible month or day such as month 13,
                ' so Date.Parse never sees it.
                If IsDate(source) Then
                    parsedDate = Date.Parse(source)
                    Return parsedDate.ToString("yyyy/MM/dd")
                Else
                    Return ""
                End If
            Else
                '正式表記時(yyyy/mm/dd)
                If IsDate(source) Then
                    '"/"があった
                    parsedDate = Date.Parse(source)
                    ' IsDate and Date.Parse follow the current culture, so slash forms other than
                    ' yyyy/mm/dd may also be accepted here.
                    Return parsedDate.ToString("yyyyMMdd")
                Else
                    Return ""
                End If
            End If
        End Function


        ''' <summary>
        ''' 値がNullかEmptyかﾊﾞﾘｭｰ値かを確認し判定し値を返す
        ''' </summary>
        ''' <param name="value">入力項目</param>
        ''' <returns>判定結果（Boolean）</returns>
        ''' <remarks>True または、False を返す</remarks>
        Public Function IsNullOrBlank(ByVal value As String) As Boolean

            '' Nothing ?
            If IsNothing(value) Then
                Return True
            End If
            '' Empty ?
            If value Is String.Empty Then
                ' Is compares references, so this only matches the shared String.Empty instance;
                ' any other empty string is caught by the Trim test below.
                Return True
            End If
            '' ブランク ?
            If value.Trim = "" Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' 入力項目上にｶｰｿﾙが有る時、その文字を大文字(A～Z)にする。
        ''' </summary>
        ''' <param name="combo">コントロール名</param>
        ''' <param name="e">入力文字</param>
        Public Sub HandleUpperCaseKeyPress(ByVal combo As ComboBox, ByVal e As KeyPressEventArgs)

            ' ---- ソート
            If combo.DropDownStyle = ComboBoxStyle.DropDownList Then Exit Sub

            ' ---- Maxlengthオーバー
            If combo.Text.Length >= combo.MaxLength Then
                ' MaxLength 0 means no limit, so processing stops only when a real limit is
                ' reached; the key, quotes included, is then left to the combo box.
                If Not combo.MaxLength = 0 Then
                    Exit Sub
                End If
            End If

            Dim keyText As String
            Dim start As Integer

            keyText = CStr(e.KeyChar)
            ' Uppercasing first lets both lowercase and uppercase letter keys pass the A-Z test.
            keyText = keyText.ToString.ToUpper
            If (keyText >= "A" And keyText <= "Z") Then
                ' Handled stops the combo box inserting the original character; the code instead
                ' replaces the selection with the uppercase letter and puts the caret after it.
                ' Example: "abc", caret at 2, nothing selected, key "x" gives "abXc" with caret at
                ' 3.
                e.Handled = True
                start = combo.SelectionStart
                Dim text As String = combo.Text
                text = text.Remove(start, combo.SelectionLength)
                text = text.Insert(start, keyText.ToUpper)
                combo.Text = text
                combo.SelectionStart = start + 1

            End If

            ' - シングル,ダブルクオートは無効
            '-----------------------------------------------------------------------
            If keyText = "'" Or keyText = """" Then
                ' Single and double quotes are swallowed, so neither can be typed into the text.
                e.Handled = True
            End If

        End Sub

        ''' <summary>
        ''' 入力項目上にｶｰｿﾙが有る時、その文字を小文字(a～z)にする
        ''' </summary>
        ''' <param name="combo">コントロール名</param>
        ''' <param name="e">入力文字</param>
        Public Sub HandleLowerCaseKeyPress(ByVal combo As ComboBox, ByVal e As KeyPressEventArgs)

            ' ---- コンボボックス指定対象外処理
            If combo.DropDownStyle = ComboBoxStyle.DropDownList Then Exit Sub

            Dim keyText As String
            Dim start As Integer
            '---------------------------------------------------------------------
            keyText = CType(e.KeyChar, String)
            keyText = keyText.ToString.ToLower
            ' Works like the uppercase handler toward a-z, but with no MaxLength test, so a letter
            ' is inserted by this code even when the text has reached MaxLength.
            If keyText >= "a" And keyText <= "z" Then
                e.Handled = True

                start = combo.SelectionStart
                Dim text As String = combo.Text
                text = text.Remove(start, combo.SelectionLength)
                text = text.Insert(start, keyText)
                combo.Text = text
                combo.SelectionStart = start + 1
            End If

            ' - シングル,ダブルクオートは無効
            '-----------------------------------------------------------------------
            If keyText = "'" Or keyText = """" Then
                e.Handled = True
            End If

        End Sub

        ''' <summary>
        ''' 文字列のバイト数を返します
        ''' </summary>
        ''' <param name="value">入力文字</param>
        Public Function GetShiftJisByteCount(ByVal value As String) As Integer
            ' Shift_JIS stores ASCII in one byte and full-width characters such as kana and kanji
            ' in two, so "Aあ" counts 3.
            Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(value)
        End Function

        ''' <summary>
        ''' 指定されたバイト数までの文字列を取得します。
        ''' </summary>
        ''' <param name="value">入力文字</param>
        ''' <param name="byteCount">バイト数</param>
        Public Function TruncateToByteCount(ByVal value As String, ByVal byteCount As Integer) As String

            Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_Jis")
            Dim result As String = ""
            ' Only the first byteCount bytes are decoded; a cut inside a two-byte character leaves
            ' a lead byte that decodes to a substitute character, so the result is no longer a
            ' prefix of value.
            If encoding.GetByteCount(value) > byteCount Then
                result = New String(encoding.GetChars(encoding.GetBytes(value), 0, byteCount))
                '2バイト文字の途中で切れた時は、その文字を含めない
                Do While Not value.StartsWith(result, StringComparison.Ordinal)
                    ' Trailing characters are dropped until the result is a prefix of value again,
                    ' ending at "" at worst. Example: "aあい" is 5 bytes; limit 2 decodes "a" plus a
                    ' substitute, and one removal leaves "a".
                    result = result.Remove(result.Length - 1)
                Loop
            Else
                result = value
            End If

            Return result
        End Function

        ''' <summary>
        ''' データテーブルの取得を行います。
        ''' </summary>
        ''' <param name="table">格納するデータテーブル</param>
        ''' <param name="connectionString">DB接続文字</param>
        ''' <param name="sql">取得するSQL文</param>
        ''' <param name="values">values for the ? marks, in order [optional]</param>
        ''' <returns>1件以上取得できたかどうか</returns>
        Public Function TryFillDataTable( _
            ByRef table As DataTable, _
            Optional ByVal connectionString As String = "", _
            Optional ByVal sql As String = "", _
            Optional ByVal values As Object() = Nothing _
        ) As Boolean

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim adapter As New OleDb.OleDbDataAdapter
            Dim resultSet As New DataSet

            If connectionString = "" Then
                ' An empty or Nothing connection string falls back to the main form's
                ' DbConnection; reading My.Forms.MainForm creates that form's default instance if
                ' none exists yet.
                connectionString = Sales.My.Forms.MainForm.DbConnection
            End If

            ' Input Parameter Check
            If connectionString.Length = 0 Or sql.Length = 0 Then
                ' sql must not be Nothing, because Length is read before the Try; an empty sql
                ' returns False without touching the table.
                Return False
            End If

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()

                command.CommandText = sql
                ' OleDb binds parameters by position, so values must match the ? marks in sql in
                ' order and number.
                AddValues(command, values)

                'データアダプタを作る
                adapter.SelectCommand = command

                'データを取得
                adapter.Fill(table)

                ' Fill adds to rows the table already holds, so a table that arrives with rows
                ' reports True even when the query returns none.
                If table.Rows.Count > 0 Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                ' Any failure, from opening the connection to running the query, returns False,
                ' the same as an empty result.
                Return False

            Finally
                If Not connection Is Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' データリーダー取得を行います。
        ''' </summary>
        ''' <param name="reader">格納するデータリーダー</param>
        ''' <param name="connectionString">DB接続文字</param>
        ''' <param name="sql">取得するSQL文</param>
        ''' <returns>行があったかどうか</returns>
        Public Function TryExecuteReader( _
            ByRef reader As OleDb.OleDbDataReader, _
            Optional ByVal connectionString As String = "", _
            Optional ByVal sql As String = "" _
        ) As Boolean

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim dataReader As OleDb.OleDbDataReader
            Dim resultSet As New DataSet

            ' Input Parameter Check
            If connectionString.Length = 0 Or sql.Length = 0 Then
                ' There is no fallback connection here, so an empty connection string returns
                ' False; neither argument may be Nothing, since Length is read outside the Try.
                Return False
            End If

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()

                command.CommandText = sql
                ' CloseConnection ties the connection to the reader, so the caller closing the
                ' returned reader also closes the connection.
                dataReader = command.ExecuteReader(CommandBehavior.CloseConnection)

                If dataReader.HasRows = True Then
                    ' reader is set only on True; on False or failure the caller's variable keeps
                    ' what it held before.
                    reader = dataReader
                    connection = Nothing '返すリーダーが読む間、接続は閉じない（リーダーを閉じると閉じる）
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                Return False

            Finally
                If Not connection Is Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns the first column of the first row as text, or "" when there is no row, an
        ''' argument is empty or anything fails. A DBNull value also comes back as "", since its
        ''' ToString is empty.
        ''' </summary>
        Public Function GetFirstColumnValue( _
            Optional ByVal connectionString As String = "", _
            Optional ByVal sql As String = "" _
        ) As String

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim adapter As New OleDb.OleDbDataAdapter
            Dim reader As OleDb.OleDbDataReader
            Dim resultSet As New DataSet
            Dim value As String

            ' Input Parameter Check
            If connectionString.Length = 0 Or sql.Length = 0 Then
                Return ""
            End If

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()
                command.CommandText = sql
                reader = command.ExecuteReader

                If reader.Read Then
                    value = reader.Item(0).ToString
                    reader.Close()
                    Return value
                Else
                    reader.Close()
                    Return ""
                End If

            Catch ex As Exception
                Return ""

            Finally
                If Not connection Is Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns the first column of the first row as a Long, or 0 when there is no row, an
        ''' argument is empty or any step throws. The query runs twice: once through a reader to see
        ''' whether a row exists, then through ExecuteScalar for the value.
        ''' </summary>
        Public Function GetLongScalar( _
            Optional ByVal connectionString As String = "", _
            Optional ByVal sql As String = "" _
        ) As Long

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim adapter As New OleDb.OleDbDataAdapter
            Dim reader As OleDb.OleDbDataReader

            ' Input Parameter Check
            If connectionString.Length = 0 Or sql.Length = 0 Then
                Return 0
            End If

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()
                command.CommandText = sql
                reader = command.ExecuteReader

                '行があればリーダーを閉じて値を取得する
                If reader.Read Then
                    ' The reader is closed before ExecuteScalar because the connection cannot run
                    ' another command while a reader is open on it. A DBNull or non-numeric value
                    ' makes CLng throw, which the Catch turns into 0.
                    reader.Close()
                    Return CLng(command.ExecuteScalar)
                Else
                    reader.Close()
                    Return 0
                End If

            Catch ex As Exception
                Return 0

            Finally
                If Not connection Is Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' TM_ConnectPCにより使用PC判定
        ''' </summary>
        ''' <param name="connectionString">DB接続文字列</param>
        ''' <returns>True:検索、False：Nullまたは0件</returns>
        Public Function IsConnectPcRegistered(ByVal connectionString As String) As Boolean

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim reader As OleDb.OleDbDataReader
            Dim resultSet As New DataSet

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()

                ' The single ? receives My.Computer.Name; OleDb binds by position, so the
                ' @ConnectPC name plays no part in matching.
                command.CommandText = "SELECT * FROM TM_ConnectPC" & _
                                       " WHERE ConnectPC=?"
                command.Parameters.AddWithValue("@ConnectPC", Sales.My.Computer.Name)
                reader = command.ExecuteReader

                ' Only whether a matching row exists matters, so no row is read.
                If reader.HasRows = True Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                Return False

            Finally
                If Not connection Is Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' テーブルに対するInsert,Update,Deleteを実行します。
        ''' </summary>
        ''' <param name="connectionString">DB接続文字列</param>
        ''' <param name="sql">実行SQL文</param>
        ''' <param name="values">values for the ? marks, in order [optional]</param>
        ''' <returns>成功したかどうか</returns>
        Public Function TryExecuteNonQuery( _
            ByVal connectionString As String, _
            ByVal sql As String, _
            Optional ByVal values As Object() = Nothing _
        ) As Boolean

            Dim connection As New OleDb.OleDbConnection
            Dim command As New OleDb.OleDbCommand
            Dim affectedRows As Integer

            Try
                connection.ConnectionString = connectionString
                command.Connection = connection
                connection.Open()

                command.CommandText = sql
                AddValues(command, values)
                ' True means only that execution did not throw; an UPDATE or DELETE matching no
                ' rows still returns True. Each call uses its own connection and begins no
                ' transaction, so separate calls do not form one unit.
                affectedRows = command.ExecuteNonQuery
                Return True

            Catch ex As Exception
                Return False
            Finally
                If connection IsNot Nothing Then
                    connection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Passes the values to the ? marks of the command, in order.
        ''' </summary>
        Private Sub AddValues(ByVal command As OleDb.OleDbCommand, ByVal values As Object())
            If values Is Nothing Then Exit Sub
            For Each value As Object In values
                ' Every parameter is named "?"; OleDb matches them to the marks by position, so
                ' array order is binding order.
                command.Parameters.AddWithValue("?", value)
            Next
        End Sub

        ''' <summary>
        ''' Compares value with the trimmed last 50 characters of each item and returns the first
        ''' matching index, or -1. Example: a 60-character item gives keyStart 10, and Mid from 11
        ''' takes its final 50 characters. Empty items are skipped; a non-empty item shorter than 50
        ''' characters gives Mid a start below 1, which throws ArgumentException.
        ''' </summary>
        Public Function FindItemIndex(ByVal combo As ComboBox, ByVal value As String) As Integer

            Dim itemKey As String = ""
            Dim result As Integer
            Dim index As Integer
            Dim keyStart As Integer

            result = -1

            If combo.Items.Count = 0 Then
                Return result
            End If

            For index = 0 To combo.Items.Count - 1
                If Not combo.Items.Item(index).ToString = "" Then
                    keyStart = combo.Items.Item(index).ToString.Length - 50

                    itemKey = Mid(combo.Items.Item(index).ToString, keyStart + 1, combo.Items.Item(index).ToString.Length).Trim

                    If itemKey = value Then
                        result = index
                        Exit For
                    End If

                End If
            Next index

            FindItemIndex = result

        End Function

        ''' <summary>
        ''' コンボボックスの入力値に該当する項目の数値部分を返します
        ''' </summary>
        ''' <param name="combo">対象コンボボックス</param>
        ''' <returns>戻り値:見つけた項目の数値、見つからない場合は0</returns>
        Public Function FindItemNumericValue(ByVal combo As ComboBox) As Integer
            Dim textKey As String = ""
            Dim index As Integer
            Dim keyLength As Integer
            Dim itemKey As String = ""
            Dim valueText As String = ""

            If combo.Text.ToString = "" Then
                Return 0
            End If

            textKey = ""

            ' Typed text of 50 characters or more loses its last 50 to form the name; shorter text
            ' is used whole.
            keyLength = combo.Text.Length - 50
            If keyLength < 0 Then keyLength = combo.Text.Length '入力された名称だけの時は全体
            textKey = Left(combo.Text.ToString, keyLength).Trim

            For index = 0 To combo.Items.Count - 1
                If Not combo.Items.Item(index).ToString = "" Then
                    ' Each item splits the same way, its name being everything before the last 50
                    ' characters; an item shorter than 50 characters makes Left's length negative,
                    ' which throws ArgumentException.
                    keyLength = combo.Items.Item(index).ToString.Length - 50
                    itemKey = Left(combo.Items.Item(index).ToString, keyLength).Trim
                    If itemKey = textKey Then
                        ' Val reads the leading number of the last 50 characters, skipping blanks
                        ' and stopping at the first other non-digit, so "   12ab" yields 12 and
                        ' text with no number yields 0. CInt then rounds any fraction and throws
                        ' beyond Integer range.
                        valueText = CStr(Val(Mid(combo.Items.Item(index).ToString, keyLength + 1, combo.Items.Item(index).ToString.Length).Trim))
                        Return CInt(valueText)
                    End If
                End If
            Next index

            Return 0

        End Function

        ''' <summary>
        ''' Shows a single-selection open dialog with an all-files filter and returns the chosen
        ''' path, or "" unless the user confirms with OK.
        ''' </summary>
        Public Function ShowOpenFileDialog( _
            ByVal initialDirectory As String, _
            ByVal fileName As String, _
            Optional ByVal title As String = "入力ファイル名を指定してください" _
        ) As String

            Dim dialog As New OpenFileDialog
            Dim selectedFile As String

            selectedFile = ""
            dialog.Title = title
            dialog.InitialDirectory = initialDirectory
            dialog.FileName = fileName
            dialog.Filter = "すべてのファイル|*.*"
            dialog.FilterIndex = 1
            dialog.RestoreDirectory = True
            dialog.Multiselect = False
            dialog.ShowHelp = False
            dialog.ShowReadOnly = False
            dialog.ReadOnlyChecked = False
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                selectedFile = dialog.FileName
            End If
            dialog.Dispose()

            Return selectedFile

        End Function

        Public Function ShowSaveFileDialog( _
            ByVal initialDirectory As String, _
            ByVal fileName As String, _
            Optional ByVal title As String = "出力ファイル名を指定してください" _
        ) As String

            Dim dialog As New SaveFileDialog
            Dim selectedFile As String

            selectedFile = ""
            dialog.Title = title
            dialog.InitialDirectory = initialDirectory
            dialog.FileName = fileName
            dialog.Filter = "すべてのファイル|*.*"
            dialog.FilterIndex = 1
            ' Unlike the open dialog, the current directory is not restored, so it may stay at the
            ' folder the user browsed to.
            dialog.RestoreDirectory = False
            dialog.ShowHelp = False
            ' CreatePrompt asks the user before accepting a file name that does not exist yet.
            dialog.CreatePrompt = True
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                selectedFile = dialog.FileName
            End If
            dialog.Dispose()

            Return selectedFile

        End Function

        ''' <summary>
        ''' iniファイルから値を取り出す
        ''' </summary>
        ''' <param name="section">iniファイル内のセクション名</param>
        ''' <param name="iniPath">iniファイルのパス名</param>
        ''' <param name="key">iniファイル内のキー名</param>
        ''' <returns>戻り値:キー名に対応する値が返ります。キー名が見つからない場合は空文字が返ります</returns>
        Public Function ReadIniString( _
            ByVal section As String, _
            ByVal iniPath As String, _
            ByVal key As String) As String

            Dim buffer As System.Text.StringBuilder
            Dim length As Integer

            buffer = New System.Text.StringBuilder
            ' With nSize 256 the API copies at most 255 characters plus the terminating null, so
            ' longer values come back cut.
            buffer.Capacity = 256
            ' The empty default makes a missing section, key or file come back as "".
            length = GetPrivateProfileString(section, key, "", buffer, buffer.Capacity, iniPath)

            Return buffer.ToString

        End Function

    End Module
End Namespace
