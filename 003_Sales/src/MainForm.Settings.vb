' Sets up the main window's startup and database configuration. HandleFormLoad restores the window
' bounds and connection settings from the ini file at _configFilePath. It then checks the license
' and the data file, and enables the menus only when this computer is recorded in TM_ConnectPC.
' LoadSettings, InitializeConnection and CreateNewDataFile share the fields _connectionString,
' _connectionString2, _databaseFolder, _serverName, _companyName, _defaultDbName and
' _dataFileLabel, and they call one another when no data file is found. The database password is
' kept in the ini file as Base64 AES ciphertext, which EncryptText and DecryptText handle with a
' key derived by DeriveKeyAndIv. SaveWindowPosition writes the window bounds back when the form
' closes.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Utilities

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "メンバー宣言"


    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' During form load, HandleFormLoad points HelpNamespace at the .chm file in the application's
    ''' startup folder.
    ''' </summary>
    Friend WithEvents ContextHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents NewMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewCustomerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewItemSoloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseKeyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomePageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconImageList As System.Windows.Forms.ImageList

#End Region

#Region "関数名 : CheckDriveType "
    '//********************************************************************
    '//
    '// 機能 : CheckDriveType()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Sub CheckDriveType()

        ' Sets StatusFlags(0) from how many slip-header rows exist. It also looks up the drive
        ' that holds the database folder when the server is this machine, so it needs DbConnection
        ' and _databaseFolder to be set first (LoadSettings does this).
        Dim w_Sql As String = ""
        Dim adotable As New DataTable
        ReDim StatusFlags(0)

        w_Sql = "SELECT * " & vbCrLf
        w_Sql = w_Sql & "FROM TT_伝票H " & vbCrLf
        adotable.Rows.Clear()
        Call DataHelpers.TryFillDataTable(adotable, DbConnection, w_Sql)
        ' StatusFlags(0) is True only when TT_伝票H has more rows than _rowThreshold. An empty
        ' table, or one at exactly the threshold, gives False.
        If adotable.Rows.Count <= _rowThreshold Then
            StatusFlags(0) = False
        Else
            StatusFlags(0) = True
        End If
        ' ReDim Preserve keeps element 0 and adds element 1, which this method never assigns.
        ReDim Preserve StatusFlags(1)
        If _serverName = _localHostName Then
            ' Mid(..., 1, 2) takes the drive part of the folder path, for example "C:" from
            ' "C:\App\Database".
            Dim di As New System.IO.DriveInfo(Microsoft.VisualBasic.Mid(_databaseFolder, 1, 2))
            Console.WriteLine("ドライブの名前:{0}", di.Name)
            Dim Drive_Style As String = ""
            ' Drive_Style gets a Japanese description of the drive kind and is only assigned
            ' within this block.
            Select Case di.DriveType
                Case System.IO.DriveType.CDRom
                    Drive_Style = "光ディスクドライブ(CD-ROM,DVD-ROMなど)"
                Case System.IO.DriveType.Fixed
                    Drive_Style = "固定ディスク"
                Case System.IO.DriveType.Network
                    Drive_Style = "ネットワークドライブ"
                Case System.IO.DriveType.NoRootDirectory
                    Drive_Style = "ルートディレクトリがない"
                Case System.IO.DriveType.Ram
                    Drive_Style = "RAMディスク"
                Case System.IO.DriveType.Removable
                    Drive_Style = "リムーバブルストレージデバイスフロッピーディスクドライブ、USBフラッシュドライブなど"
                Case System.IO.DriveType.Unknown
                    Drive_Style = "不明"
            End Select
        End If
    End Sub
#End Region

#Region "プロパティ"
    Public Property ApplicationTitle() As String
        Get
            Return _appTitle
        End Get
        Set(ByVal Value As String)
            _appTitle = Value
        End Set
    End Property

    Public Property DatabaseFolder() As String
        Get
            Return _databaseFolder
        End Get
        Set(ByVal Value As String)
            _databaseFolder = Value
        End Set
    End Property

    Public Property DbConnection() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal Value As String)
            _connectionString = Value
        End Set
    End Property

    Public Property ServerName() As String
        Get
            Return _serverName
        End Get
        Set(ByVal Value As String)
            _serverName = Value
        End Set
    End Property

    Public Property ConfigPath() As String
        Get
            Return _configFilePath
        End Get
        Set(ByVal Value As String)
            _configFilePath = Value
        End Set
    End Property

    Public Property DataFileLabel() As String
        Get
            Return _dataFileLabel
        End Get
        Set(ByVal Value As String)
            _dataFileLabel = Value
        End Set
    End Property

    ''' <summary>
    ''' Password reads and writes _filterName. LoadSettings stores the decrypted database password
    ''' here.
    ''' </summary>
    Public Property Password() As String
        Get
            Return _filterName
        End Get
        Set(ByVal Value As String)
            _filterName = Value
        End Set
    End Property

    Public Property DefaultDbName() As String
        Get
            Return _defaultDbName
        End Get
        Set(ByVal Value As String)
            _defaultDbName = Value
        End Set
    End Property

    ''' <summary>
    ''' ShopCode returns _companyName, which LoadSettings and CreateNewDataFile set to the four
    ''' digits from the data file name.
    ''' </summary>
    Public Property ShopCode() As String
        Get
            Return _companyName
        End Get
        Set(ByVal Value As String)
            _companyName = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shared, so other code can reach the running main window. HandleFormLoad sets it before
    ''' loading the settings.
    ''' </summary>
    Public Shared Property Instance() As MainForm
        Get
            Return _instance
        End Get
        Set(ByVal Value As MainForm)
            _instance = Value
        End Set
    End Property

#Region "関数名 : LoadSettings"
    '//********************************************************************/
    '//
    '// 機能 : LoadSettings 'ローカルDBのパラメータ設定()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************/
    Public Sub LoadSettings()
        Dim w_sp1 As String = ""
        Dim w_Provider As String = ""
        Dim w_Datasource As String = ""
        Dim w_Pass As String = ""
        Dim w_DB As String = ""
        Dim w_DB_dt As New DataTable
        Dim w_sp As String = ""
        Dim gs2 As New System.Text.StringBuilder
        Dim pyint As Integer = 0
        ' The same 256-character builder is used as the buffer for every profile string read
        ' below.
        gs2.Capacity = 256

        'INIファイル
        Me.Top = DataHelpers.GetPrivateProfileInt("frm_MDI", "Top", 0, _configFilePath)
        ' Window bounds come from the frm_MDI section that SaveWindowPosition writes on closing.
        ' Top (read just above) and Left default to 0, and the size defaults to 1024 by 768 when a
        ' key is missing.
        Me.Left = DataHelpers.GetPrivateProfileInt("frm_MDI", "Left", 0, _configFilePath)
        Me.Width = DataHelpers.GetPrivateProfileInt("frm_MDI", "Width", 1024, _configFilePath)
        Me.Height = DataHelpers.GetPrivateProfileInt("frm_MDI", "Height", 768, _configFilePath)

        Tool_New.Visible = True
        Tool_New.Enabled = False
        FileMenu_New.Enabled = False

        'プロバイダー
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "Provider", "", gs2, gs2.Capacity, _configFilePath)
        ' The buffer is overwritten by each read, so every value is copied out with ToString right
        ' after its own read.
        w_Provider = gs2.ToString()
        ' The provider text is pasted straight before " Data Source=", so the default carries its
        ' own trailing semicolon. A provider set in the ini file must end with one too.
        If w_Provider.Trim() = "" Then
            w_Provider = "Microsoft.Jet.OLEDB.4.0;"
        End If
        'データソース
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "DataSource", "", gs2, gs2.Capacity, _configFilePath)
        w_Datasource = gs2.ToString
        'パスワード
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "Password", "", gs2, gs2.Capacity, _configFilePath)
        w_Pass = gs2.ToString
        ' The ini file holds the password encrypted and Base64 encoded. It must be decrypted with
        ' the same passphrase EncryptText used, and a blank entry means the database has no
        ' password.
        If w_Pass.Trim().Length > 0 Then
            w_Pass = DecryptText(w_Pass, "<CONFIG_PASSPHRASE>")
        Else
            w_Pass = ""
        End If
        Password = w_Pass

        'デフォールトDB
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "DefaultDB", "", gs2, gs2.Capacity, _configFilePath)
        w_DB = gs2.ToString

        ' An empty DataSource means the data file is looked for or made under the Database folder
        ' beside the executable.
        If w_Datasource = "" Then
            'Databaseフォルダー存在チェック

            If Directory.Exists(Application.StartupPath & "\Database\") Then
                ' The New commands stay disabled on this path and are enabled only once an
                ' existing data file has been connected.
                Tool_New.Visible = True
                Tool_New.Enabled = False
                FileMenu_New.Enabled = False
                If w_DB = "" Then
                    'iniファイルにデフォールトDBの設定がないケース

                    If File.Exists(_databaseFolder & "\" & w_DB) = False Then
                        ' CreateNewDataFile makes a data file, records it in the ini file and
                        ' reconnects through InitializeConnection, so the rest of this method is
                        ' skipped.
                        Call CreateNewDataFile(New Object(), New EventArgs())
                        Exit Sub
                    End If
                End If
            Else
                'Databaseフォルダーを作成
                Directory.CreateDirectory(Application.StartupPath & "\Database")

                ' Running for the first time: the folder was just made, so a first data file is
                ' created and connected, and setup ends here.
                Call ShowBasicSettings(New Object(), New EventArgs())
                Exit Sub
            End If

            ' Takes the four digits before ".mdb". For "Data0001.mdb", with length 12, Mid(w_DB,
            ' 5, 4) gives "0001". The name must be at least 8 characters long.
            _companyName = Mid(w_DB, w_DB.ToString.Length - 7, 4)
            _databaseFolder = Application.StartupPath & "\Database"
            ' From here on, the local branch builds the full path in the Database folder and
            ' treats the server as local.
            w_Datasource = _databaseFolder & "\" & w_DB
            _serverName = "(Local)"
            _defaultDbName = w_DB

            ' If the data file is missing, the template is copied in its place, overwriting if
            ' needed.
            If File.Exists(w_Datasource) = False Then
                File.Copy(Path.Combine(Application.StartupPath, "Default", "Data0001.mdb"), w_Datasource.Replace("\"c, Path.DirectorySeparatorChar), True)
            End If

            ' The connection string takes the form "Provider=Microsoft.Jet.OLEDB.4.0; Data
            ' Source=...\Data0001.mdb", with the Jet database password appended only when one is
            ' set.
            If w_Pass.Trim() = "" Then
                _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource
            Else
                _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource & ";Jet OLEDB:Database Password=" & w_Pass & ";"
            End If

            _connectionString = _connectionString2

            ' The last 12 characters of the path become the label, for example "Data0001.mdb".
            _dataFileLabel = Mid(w_Datasource, w_Datasource.Length - 11, 12)
            ' Writes the path and file name back so that later starts find this data file
            ' directly.
            pyint = DataHelpers.WritePrivateProfileString("DB_Connection", "DataSource", w_Datasource, _configFilePath)
            pyint = DataHelpers.WritePrivateProfileString("DB_Connection", "DefaultDB", w_DB, _configFilePath)
            ' TM_ConnectPC keeps a single registered PC at SEQ 1. If this computer's name is not
            ' there, that row is replaced with it. Single quotes in the name are doubled for the
            ' SQL literal. HandleFormLoad later checks this registration before enabling the
            ' menus.
            If _serverName = "(Local)" Then
                w_sp = "SELECT * FROM TM_ConnectPC WHERE ConnectPC='" & Replace(My.Computer.Name, "'", "''") & "'"
                w_DB_dt.Rows.Clear()
                Call DataHelpers.TryFillDataTable(w_DB_dt, DbConnection, w_sp)
                If w_DB_dt.Rows.Count = 0 Then
                    w_sp = "DELETE * FROM TM_ConnectPC WHERE SEQ=1"
                    Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                    w_sp = "INSERT INTO TM_ConnectPC (SEQ, ConnectPC) VALUES(1,'" & Replace(My.Computer.Name, "'", "''") & "')"
                    Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                End If
            End If

        Else
            '　データソースフォルダーに存在チェック
            If File.Exists(w_Datasource) = False Then

                ' The configured file is gone, so a new numbered data file is made and connected
                ' instead, and this method stops.
                Tool_New.Visible = True
                Tool_New.Enabled = False
                FileMenu_New.Enabled = False
                Call CreateNewDataFile(New Object(), New EventArgs())
                Exit Sub
            Else
                ' The same folder and four-digit code are derived, here from the configured path.
                _companyName = Mid(w_DB, w_DB.ToString.Length - 7, 4)
                ' Removes the last 13 characters, which are the backslash and a 12-character file
                ' name. "D:\Data\Data0002.mdb" gives "D:\Data".
                _databaseFolder = Mid(w_Datasource, 1, w_Datasource.ToString.Length - 13)

                ' For a UNC path, the loop collects the characters from position 3 up to the next
                ' backslash. "\\PC01\share\Data0001.mdb" gives "PC01".
                If w_Datasource Like "\\*" Then
                    '他PCにおくケース
                    w_sp1 = ""
                    For i As Integer = 3 To w_Datasource.Length
                        If Mid(w_Datasource, i, 1) = "\" Then
                            Exit For
                        Else
                            w_sp1 = w_sp1 & Mid(w_Datasource, i, 1)
                        End If
                    Next i
                    ' A UNC path that names this computer still counts as local, so the
                    ' TM_ConnectPC registration below runs.
                    If w_sp1 <> My.Computer.Name Then
                        _serverName = w_sp1
                    Else
                        _serverName = "(Local)"
                    End If
                Else
                    _serverName = "(Local)"

                End If

                _defaultDbName = w_DB

                If File.Exists(w_Datasource) = False Then
                    File.Copy(Path.Combine(Application.StartupPath, "Default", "Data0001.mdb"), w_Datasource.Replace("\"c, Path.DirectorySeparatorChar), True)
                End If

                If w_Pass.Trim() = "" Then
                    _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource
                Else
                    _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource & ";Jet OLEDB:Database Password=" & w_Pass & ";"
                End If

                _connectionString = _connectionString2


                _dataFileLabel = Mid(w_Datasource, w_Datasource.Length - 11, 12)
                pyint = DataHelpers.WritePrivateProfileString("DB_Connection", "DataSource", w_Datasource, _configFilePath)
                pyint = DataHelpers.WritePrivateProfileString("DB_Connection", "DefaultDB", w_DB, _configFilePath)
                If _serverName = "(Local)" Then
                    w_sp = "SELECT * FROM TM_ConnectPC WHERE ConnectPC='" & Replace(My.Computer.Name, "'", "''") & "'"
                    w_DB_dt.Rows.Clear()
                    Call DataHelpers.TryFillDataTable(w_DB_dt, DbConnection, w_sp)
                    If w_DB_dt.Rows.Count = 0 Then
                        w_sp = "DELETE * FROM TM_ConnectPC WHERE SEQ=1"
                        Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                        w_sp = "INSERT INTO TM_ConnectPC (SEQ, ConnectPC) VALUES(1,'" & Replace(My.Computer.Name, "'", "''") & "')"
                        Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                    End If
                End If
                ' A usable existing data file was found, so creating new records is allowed.
                Tool_New.Visible = True
                Tool_New.Enabled = True
                FileMenu_New.Enabled = True
            End If
        End If

    End Sub

#End Region

#Region "関数名 : InitializeConnection "
    '//********************************************************************
    '//
    '// 機能 : InitializeConnection '//※環境設定DB()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Sub InitializeConnection()
        ' Builds the connection from the ini DB_Connection section alone, without the path checks
        ' in LoadSettings. CreateNewDataFile calls it after writing DataSource, and that is what
        ' keeps the two calls from repeating.
        Dim w_ConnectSource As String = ""
        Dim yint As Integer = 0
        Dim ytable As New DataTable
        Dim w_Provider As String = ""
        Dim w_Datasource As String = ""
        Dim w_sp As String = ""
        Dim w_Pass As String = ""

        Dim gs2 As New System.Text.StringBuilder
        Dim pyint As Integer = 0
        gs2.Capacity = 256



        'プロバイダー
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "Provider", "", gs2, gs2.Capacity, _configFilePath)
        w_Provider = gs2.ToString()
        If w_Provider.Trim() = "" Then
            w_Provider = "Microsoft.Jet.OLEDB.4.0;"
        End If

        'データソース
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "DataSource", "", gs2, gs2.Capacity, _configFilePath)
        w_Datasource = gs2.ToString
        'パスワード
        pyint = DataHelpers.GetPrivateProfileString("DB_Connection", "Password", "", gs2, gs2.Capacity, _configFilePath)
        w_Pass = gs2.ToString
        If w_Pass.Trim().Length > 0 Then
            w_Pass = DecryptText(w_Pass, "<CONFIG_PASSPHRASE>")
        Else
            w_Pass = ""
        End If

        ' The server is always treated as local here, so the TM_ConnectPC registration below runs
        ' whenever DataSource is set.
        _serverName = "(Local)"
        If w_Datasource = "" Then
            Tool_New.Visible = True
            Tool_New.Enabled = False
            FileMenu_New.Enabled = False
            ' With no DataSource, a new data file is made. CreateNewDataFile writes DataSource
            ' before calling back here, so the second pass takes the other branch.
            _databaseFolder = Application.StartupPath & "\Database"
            Call CreateNewDataFile(New Object(), New EventArgs())
        Else
            If w_Pass.Trim() = "" Then
                _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource
            Else
                _connectionString2 = "Provider=" & w_Provider & " Data Source=" & w_Datasource & ";Jet OLEDB:Database Password=" & w_Pass & ";"
            End If
            Tool_New.Visible = True
            Tool_New.Enabled = True
            FileMenu_New.Enabled = True
            _databaseFolder = Application.StartupPath & "\Database"
            ' The connection string is published only after it is complete. The registration below
            ' reads with _connectionString2 and writes through DbConnection, and at this point the
            ' two are equal.
            _connectionString = _connectionString2
            _dataFileLabel = Mid(w_Datasource, w_Datasource.Length - 11, 12)
            If _serverName = "(Local)" Then
                w_sp = "SELECT * FROM TM_ConnectPC WHERE ConnectPC='" & Replace(My.Computer.Name, "'", "''") & "'"

                ytable.Rows.Clear()
                Call DataHelpers.TryFillDataTable(ytable, _connectionString2, w_sp)
                If ytable.Rows.Count = 0 Then
                    w_sp = "DELETE * FROM TM_ConnectPC WHERE SEQ=1"
                    Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                    w_sp = "INSERT INTO TM_ConnectPC (SEQ, ConnectPC) VALUES(1,'" & Replace(My.Computer.Name, "'", "''") & "')"
                    Call DataHelpers.TryExecuteNonQuery(DbConnection, w_sp)
                End If
            End If

        End If

    End Sub
#End Region

#Region "関数名 : CreateNewDataFile "
    ''' <summary>
    ''' Makes the next free DataNNNN.mdb in the Database folder from the template
    ''' Default\Data0001.mdb, writes it to Config.ini as the data file in use and reconnects.
    ''' </summary>
    Public Sub CreateNewDataFile(ByVal sender As Object, ByVal e As EventArgs)
        Dim folder As String = Path.Combine(Application.StartupPath, "Database")
        Dim no As Integer = 1
        ' Finds the lowest free number. If Data0001.mdb and Data0002.mdb exist, no ends as 3 and
        ' the new file is Data0003.mdb.
        Do While File.Exists(Path.Combine(folder, "Data" & Format(no, "0000") & ".mdb"))
            no += 1
        Loop
        Dim fileName As String = "Data" & Format(no, "0000") & ".mdb"
        ' The copy does not overwrite, which the loop above allows for by choosing a name that
        ' does not exist yet.
        File.Copy(Path.Combine(Application.StartupPath, "Default", "Data0001.mdb"), Path.Combine(folder, fileName))
        DataHelpers.WritePrivateProfileString("DB_Connection", "DataSource", Path.Combine(folder, fileName), _configFilePath)
        DataHelpers.WritePrivateProfileString("DB_Connection", "DefaultDB", fileName, _configFilePath)
        _companyName = Format(no, "0000")
        _defaultDbName = fileName
        ' Reconnects through InitializeConnection, which reads back the DataSource just written.
        Call InitializeConnection()
    End Sub

    ''' <summary>
    ''' First run: LoadSettings has just made the Database folder, so the first data file is made
    ''' in it and connected.
    ''' </summary>
    Public Sub ShowBasicSettings(ByVal sender As Object, ByVal e As EventArgs)
        Call CreateNewDataFile(sender, e)
    End Sub
#End Region

#Region "関数名 : EncryptText "
    '//********************************************************************
    '//
    '// 機能 : String文字列をAES暗号化, Base64文字列にして返す()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Shared Function EncryptText(ByVal Value As String, ByVal Pass As String) As String
        ' The passphrase is stretched by DeriveKeyAndIv with a fixed salt and 1000 PBKDF2
        ' iterations. It yields KeySize\8 key bytes (32 for the default 256-bit key) and then
        ' BlockSize\8 IV bytes (16). The same passphrase therefore always gives the same key and
        ' IV.
        Dim byteCode() As Byte
        Dim sw As System.Security.Cryptography.ICryptoTransform

        Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

        Dim key() As Byte = Nothing
        Dim iv() As Byte = Nothing
        DeriveKeyAndIv(Pass, rijndael.KeySize, key, rijndael.BlockSize, iv)
        rijndael.Key = key
        rijndael.IV = iv


        ' The text is encrypted as UTF-8 with the RijndaelManaged defaults (CBC mode, PKCS7
        ' padding). DecryptText reverses these exact steps.
        Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(Value)

        sw = rijndael.CreateEncryptor()
        byteCode = sw.TransformFinalBlock(buffer, 0, buffer.Length)
        sw.Dispose()

        ' Base64 output lets the ciphertext be stored as a plain ini value.
        Return System.Convert.ToBase64String(byteCode)
    End Function
#End Region

#Region "関数名 : DecryptText"
    '//********************************************************************
    '//
    '// 機能 : Base64の暗号文をAESで複合化して返す()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Shared Function DecryptText(ByVal Value As String, ByVal Pass As String) As String

        ' This is the reverse of EncryptText. It needs the same passphrase so that DeriveKeyAndIv
        ' gives the same key and IV.
        Dim byteCode() As Byte
        Dim sw As System.Security.Cryptography.ICryptoTransform

        Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

        Dim key() As Byte = Nothing
        Dim iv() As Byte = Nothing
        DeriveKeyAndIv(Pass, rijndael.KeySize, key, rijndael.BlockSize, iv)
        rijndael.Key = key
        rijndael.IV = iv

        ' Input that is not valid Base64 makes FromBase64String throw a FormatException.
        Dim e As Byte() = System.Convert.FromBase64String(Value)

        sw = rijndael.CreateDecryptor()
        ' With the wrong passphrase, the padding check here normally fails with a
        ' CryptographicException instead of returning text.
        byteCode = sw.TransformFinalBlock(e, 0, e.Length)
        sw.Dispose()

        Return System.Text.Encoding.UTF8.GetString(byteCode)
    End Function
#End Region

#Region "関数名 : DeriveKeyAndIv"
    '//********************************************************************
    '//
    '// 機能 : DeriveKeyAndIv()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Private Shared Sub DeriveKeyAndIv(ByVal passPhrase As String, _
            ByVal keyLength As Integer, ByRef key() As Byte, _
            ByVal ivLength As Integer, ByRef iv() As Byte)

        'Saltが必要ならここの文字列を適当に変更する
        Dim saltValue As Byte() = System.Text.Encoding.UTF8.GetBytes("saltは必ず8バイト以上")

        'パスワードから共有キーと初期化ベクタを生成する
        Dim deriveBytes As New System.Security.Cryptography.Rfc2898DeriveBytes(passPhrase, saltValue)
        'IterationCountは1000以上にすることが推奨されている
        deriveBytes.IterationCount = 1000

        '共有キーを作成する
        key = deriveBytes.GetBytes(keyLength \ 8)
        '初期化ベクタを作成する
        iv = deriveBytes.GetBytes(ivLength \ 8)
    End Sub

#End Region

#Region "関数名 : CheckLicense"
    '//********************************************************************
    '//
    '// 機能 : CheckLicense()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Sub CheckLicense()
        ' Sets IsLicensed from the license file in the startup folder. Any missing file or key not
        ' on the list leaves the program unlicensed.
        Dim w_LicenseKey As String = ""
        Dim w_filePath As String = ""

        w_filePath = Application.StartupPath & "\MNSV2010.lic"

        If System.IO.File.Exists(w_filePath) Then
            Dim r As New IO.StreamReader(w_filePath.Replace("\"c, Path.DirectorySeparatorChar), System.Text.Encoding.GetEncoding("Shift_Jis"))
            Dim w_ss As String = r.ReadToEnd()
            r.Close()
            ' The file is read as Shift_JIS and trimmed, so surrounding spaces and line breaks do
            ' not affect the match.
            w_LicenseKey = w_ss.Trim
            Select Case w_LicenseKey
                Case "<LICENSE_KEY_01>", "<LICENSE_KEY_02>", "<LICENSE_KEY_03>", _
                    "<LICENSE_KEY_04>", "<LICENSE_KEY_05>", "<LICENSE_KEY_06>", "<LICENSE_KEY_06>", _
                    "<LICENSE_KEY_07>", "<LICENSE_KEY_08>", "<LICENSE_KEY_09>", "<LICENSE_KEY_10>", "<LICENSE_KEY_11>"
                    IsLicensed = True
                Case Else
                    IsLicensed = False
            End Select

        Else
            IsLicensed = False

        End If

    End Sub
#End Region

#Region "関数名 : SaveWindowPosition"
    '//********************************************************************
    '//
    '// 機能 : SaveWindowPosition()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Private Sub SaveWindowPosition(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on FormClosing and stores the current bounds in the frm_MDI section, which
        ' LoadSettings applies on the next start.
        Dim pyi As Integer = 0
        Dim w_sp1 As String = ""

        w_sp1 = Me.Top.ToString()

        pyi = DataHelpers.WritePrivateProfileString("frm_MDI", "Top", w_sp1, _configFilePath)

        w_sp1 = Me.Left.ToString()

        pyi = DataHelpers.WritePrivateProfileString("frm_MDI", "Left", w_sp1, _configFilePath)

        w_sp1 = Me.Width.ToString()
        pyi = DataHelpers.WritePrivateProfileString("frm_MDI", "Width", w_sp1, _configFilePath)

        w_sp1 = Me.Height.ToString()
        pyi = DataHelpers.WritePrivateProfileString("frm_MDI", "Height", w_sp1, _configFilePath)

    End Sub

#End Region

#Region "関数名 : HandleFormLoad "
    '//********************************************************************
    '//
    '// 機能 : HandleFormLoad()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the ini file must exist before the license check and LoadSettings.
        ' LoadSettings must set the connection before CheckDriveType and the TM_ConnectPC check
        ' run.
        Dim k_wat As New LoadingForm
        ToolStripStatusLabel_L1.Text = ""
        ProgressBar.Value = 0
        ProgressBar.Visible = False
        ' Copies the default Config.ini only to the startup folder, so this supplies the settings
        ' file only when _configFilePath is that path.
        If File.Exists(_configFilePath) = False Then
            File.Copy(Path.Combine(Application.StartupPath, "Default", "Config.ini"), Path.Combine(Application.StartupPath, "Config.ini"))
        End If

        ContextHelp.HelpNamespace = Path.Combine(Application.StartupPath, "MNSV2010.chm")

        Call CheckLicense()

        k_wat.StartPosition = FormStartPosition.CenterScreen
        k_wat.Show(Me)
        WindowState = FormWindowState.Maximized
        ' The loading form is shown and closed again right away. IsInitializing stays True while
        ' startup work runs and is cleared afterwards.
        IsInitializing = True
        k_wat.Close()
        k_wat.Dispose()

        Instance = Me

        Call LoadSettings()   '//データベースのパラメーター
        Call CheckDriveType()

        TabStrip.MdiWindowState = MdiTabStrip.MdiChildWindowState.Maximized
        Me.Text = _appTitle & " - [" & _localHostName & "]"

        ' The work menus are enabled only when this computer is registered in TM_ConnectPC of the
        ' connected data file. Otherwise the toolbar and menus are disabled.
        If DataHelpers.IsConnectPcRegistered(_connectionString2) Then

            Call CheckCompanyName()

            If IsInitializing = True Then
                EditMenu_Grid.Enabled = True
                FileMenu_Print.Enabled = True
                FileMenu_Save.Enabled = True
                FileMenu_Copy.Enabled = True
                EditMenu_Search.Enabled = True
                EditMenu_Edit.Enabled = True
                EditMenu_Delete.Enabled = True
                EditMenu_Grid.Enabled = True
                ViewMenu_Menu.Enabled = True
                ViewMenu_Denpyo.Enabled = True
                ViewMenu_Tokuisaki.Enabled = True
                ViewMenu_Item.Enabled = True
                ViewMenu_Sum.Enabled = True
                ViewMenu_Nyukin.Enabled = True
                ToolsMenu_DB_Util.Enabled = True
                ToolsMenu_Import.Enabled = True
                ToolsMenu_Options.Enabled = True


                Dim gfrm_Next As New MainMenuForm
                gfrm_Next.MdiParent = Me
                gfrm_Next.Show()

                ' Setting Normal before Maximized makes maximizing a real state change even if the
                ' child opened maximized.
                gfrm_Next.WindowState = FormWindowState.Normal
                gfrm_Next.WindowState = FormWindowState.Maximized


            End If
            IsInitializing = False
        Else

            ' When this PC is not registered, every working command is disabled. Tool_New is
            ' included, even if LoadSettings had enabled it.
            Tool_View.Enabled = False

            Tool_Search.Enabled = False
            Tool_Save.Enabled = False
            Tool_New.Enabled = False
            Tool_Copy.Enabled = False
            Tool_Edit.Enabled = False
            Tool_Delete.Enabled = False
            Tool_Print_Denpyo.Enabled = False
            Tool_Print_Etc.Enabled = False
            Tool_Grid.Enabled = False
            Tool_DB_Util.Enabled = False
            Tool_Company.Enabled = False
            Tool_View.Enabled = False

            EditMenu_Grid.Enabled = False
            FileMenu_Print.Enabled = False
            FileMenu_Save.Enabled = False
            FileMenu_Copy.Enabled = False
            EditMenu_Search.Enabled = False
            EditMenu_Edit.Enabled = False
            EditMenu_Delete.Enabled = False
            EditMenu_Grid.Enabled = False
            ViewMenu_Menu.Enabled = False
            ViewMenu_Denpyo.Enabled = False
            ViewMenu_Tokuisaki.Enabled = False
            ViewMenu_Item.Enabled = False
            ViewMenu_Sum.Enabled = False
            ViewMenu_Nyukin.Enabled = False
            ToolsMenu_DB_Util.Enabled = False
            ToolsMenu_Import.Enabled = False
            ToolsMenu_Options.Enabled = False

        End If

    End Sub

#End Region

#Region "関数名 : CheckCompanyName"
    '//********************************************************************
    '//
    '// 機能 : CheckCompanyName()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Private Sub CheckCompanyName()
        ' Warns once at startup when the company record at SEQ 1 has an empty or null 自社名. No
        ' message is shown when the row itself is missing.
        Dim ytable As New DataTable
        Dim w_sp As String = ""
        Dim Box_Message As String = ""

        w_sp = "SELECT * FROM TM_自社 WHERE SEQ=1"
        ytable.Rows.Clear()
        Call DataHelpers.TryFillDataTable(ytable, DbConnection, w_sp)


        If ytable.Rows.Count = 0 Then
        Else
            ' A DBNull name is treated as an empty string before the comparison, so both cases
            ' give the same message.
            If IIf(IsDBNull(ytable.Rows(0)("自社名")), "", ytable.Rows(0)("自社名")) = "" Then
                Box_Message = "自社名が登録されていません。" & vbCrLf & vbCrLf
                Box_Message = Box_Message & "[ツール]-[自社情報]から編集を行ってください。" & vbCrLf
                MsgBox(Box_Message, MsgBoxStyle.Information, Me.ApplicationTitle)
            End If
        End If


    End Sub


#End Region

#Region "関数名 : ShowMenuWindow"
    '//********************************************************************
    '//
    '// 機能 : ShowMenuWindow()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Sub ShowMenuWindow(ByVal sender As System.Object, ByVal e As EventArgs) Handles Tool_View_Menu.Click

        ' Only one menu window is kept. An open one is activated and its summary is reloaded
        ' instead of a second one being created.
        For Each form_Loopc As Form In Me.MdiChildren

            If form_Loopc.Name = "frm_00_Menu" Then
                form_Loopc.Activate()
                Dim newMDIChild As MainMenuForm
                ' Any child named frm_00_Menu is assumed to be a MainMenuForm. Otherwise the cast
                ' would throw.
                newMDIChild = CType(form_Loopc, MainMenuForm)
                newMDIChild.LoadSummary()
                Exit Sub
            End If
        Next

        Dim newMDIChild1 As New MainMenuForm
        newMDIChild1.MdiParent = Me
        newMDIChild1.Show()
        newMDIChild1.WindowState = FormWindowState.Normal
        newMDIChild1.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "関数名 : ShowSlipDetails"
    '//********************************************************************
    '//
    '// 機能 : ShowSlipDetails()
    '//
    '// 返り : 
    '//
    '// 機能説明 :
    '//
    '//
    '//********************************************************************
    Public Sub ShowSlipDetails(ByVal sender As System.Object, ByVal e As EventArgs) Handles Tool_View_Denpyo.Click
        For Each form_Loopc As Form In Me.MdiChildren

            ' Only one slip-detail window is kept. An open one is activated (Focus does not
            ' activate an MDI child under Mono).
            If form_Loopc.Name = "frm_01_DenpyoDetails" Then
                form_Loopc.Activate()
                Exit Sub
            End If
        Next

        Dim newMDIChild As New DenpyoDetailsForm
        newMDIChild.MdiParent = Me
        ' Column settings are loaded before InitializeForm, and both happen before Show, so the
        ' form is ready when it first appears.
        newMDIChild.LoadColumnSettings()
        newMDIChild.InitializeForm()
        newMDIChild.Show()
        newMDIChild.WindowState = FormWindowState.Normal
        newMDIChild.WindowState = FormWindowState.Maximized
        ' After the child opens maximized, a Home keystroke is queued to whatever control has
        ' focus.
        SendKeys.Send("{Home}")
    End Sub
#End Region
End Class
