''' <summary>
''' Shows one splash window that checks the files the application needs at startup. ShowLoading
''' creates the window, keeps it in a shared field and hooks Application.Idle, so the window is
''' closed and the field cleared the first time the message loop goes idle; that handler then
''' unhooks itself. While the window loads, it checks a fixed list of paths under the startup
''' folder, showing each path as it goes. If any are missing, it lists them in a single message box
''' and ends the program. Instance returns the current window, or Nothing.
''' </summary>
Public Class LoadingForm

    ''' <summary>
    ''' Holds the single open window; Nothing means no window is currently shown.
    ''' </summary>
    Private Shared m_driver As LoadingForm = Nothing

    '***********************************************************************************************
    '関数名     :  ShowLoading
    '機能       :  ドライバーのインスタンスを作成する
    '返り値     :  
    '機能説明   :
    '備考       :
    '***********************************************************************************************
    Public Shared Sub ShowLoading()
        ' This guard stops repeated calls from creating a second window or adding a second Idle
        ' handler.
        If m_driver Is Nothing Then
            ' Show raises Load synchronously, so the file check finishes before the message loop
            ' can go idle and run this handler.
            AddHandler Application.Idle, AddressOf DestroyInstance
            m_driver = New LoadingForm()
            m_driver.Show()
        End If
    End Sub
    '***********************************************************************************************
    '関数名     :  DestroyInstance
    '機能       :  ドライバーのインスタンスを破棄する
    '返り値     :  
    '機能説明   :
    '               
    '               
    '引数       :  
    '備考       :
    '***********************************************************************************************
    Private Shared Sub DestroyInstance(ByVal sender As Object, ByVal e As EventArgs)
        If Not (m_driver Is Nothing) And Not (m_driver.IsDisposed) Then
            m_driver.Close()
        End If
        ' Clearing the field and removing the handler makes the cleanup run once and lets a later
        ' ShowLoading open a new window.
        m_driver = Nothing
        RemoveHandler Application.Idle, AddressOf DestroyInstance
    End Sub
    '***********************************************************************************************
    '関数名     :  Instance
    '機能       :  このドライバーのインスタンスを取得する
    '返り値     :  このドライバーのインスタンス
    '機能説明   :  
    '備考       :
    '***********************************************************************************************
    Public Shared ReadOnly Property Instance() As LoadingForm
        Get
            ' This is Nothing before ShowLoading and after the idle cleanup.
            Return m_driver
        End Get
    End Property

    ''' <summary>
    ''' In VB the bound 15 gives sixteen slots, indexes 0 to 15, one for each path filled in below.
    ''' </summary>
    Dim reg_lst(15) As String


    ''' <summary>
    ''' Load runs once, as MainForm shows this window, so the files are checked once at start.
    ''' </summary>
    Private Sub CheckStartupFiles(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim Err_Msg As String = ""
        CopyrightLabel.Text = My.Application.Info.Copyright
        Me.CopyrightLabel.Refresh()

        '確認ファイル登録
        reg_lst(0) = Application.StartupPath + "\Config.ini"
        reg_lst(1) = Application.StartupPath + "\Default\Data0001.mdb"
        reg_lst(2) = Application.StartupPath + "\Report\Report_M01.rpr"
        reg_lst(3) = Application.StartupPath + "\Report\Report_M02.rpr"
        reg_lst(4) = Application.StartupPath + "\Report\Report_MS01.rpr"
        reg_lst(5) = Application.StartupPath + "\Report\Report_MT01.rpr"
        reg_lst(6) = Application.StartupPath + "\Report\Report_N01.rpr"
        reg_lst(7) = Application.StartupPath + "\Report\Report_N02.rpr"
        reg_lst(8) = Application.StartupPath + "\Report\Report_N11.rpr"
        reg_lst(9) = Application.StartupPath + "\Report\Report_N12.rpr"
        reg_lst(10) = Application.StartupPath + "\Report\Report_S01.rpr"
        reg_lst(11) = Application.StartupPath + "\Report\Report_S02.rpr"
        reg_lst(12) = Application.StartupPath + "\Report\Report_SUM_01.rpr"
        reg_lst(13) = Application.StartupPath + "\Report\Report_SUM_02.rpr"
        reg_lst(14) = Application.StartupPath + "\Report\Report_SUM_03.rpr"
        reg_lst(15) = Application.StartupPath + "\Report\Report_SUM_04.rpr"

        For i = 0 To reg_lst.Length - 1
            MessageLabel.Text = reg_lst(i)
            ' Refresh repaints right away, because this loop blocks the message loop that would
            ' normally repaint the label.
            Me.MessageLabel.Refresh()
            If Not System.IO.File.Exists(reg_lst(i)) Then
                ' Each missing path is quoted on its own line, so two missing reports give two
                ' quoted lines.
                Err_Msg = Err_Msg + "'" + reg_lst(i) + "'" + vbNewLine
            End If
        Next i

        If Err_Msg <> "" Then
            Err_Msg = Err_Msg + vbNewLine + "が見つかりません。"
            ' End stops the process at once, without the normal form-closing sequence.
            MsgBox(Err_Msg, MsgBoxStyle.Exclamation, "販売ちゃん")
            End
        End If

        ' This is reached only when every listed file exists.
        MessageLabel.Text = "準備OK!"
        Me.MessageLabel.Refresh()
    End Sub

    Private Sub frm_00_Loading_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub frm_00_Loading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
