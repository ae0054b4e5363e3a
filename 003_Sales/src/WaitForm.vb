Partial Public Class WaitForm

    '**************************************************************
    '* Procedure  : WaitForm::New
    '* Description: 
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Public Sub New()
        MyBase.New()

        InitializeComponent()   'この呼び出しは、Windows フォーム デザイナで必要です。
        Me.StartPosition = FormStartPosition.CenterScreen   'スタート位置の決定
    End Sub

    '**************************************************************
    '* Procedure  : ProgressMaximum
    '* Description: バーの最大値
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Public Property ProgressMaximum() As Integer
        Get
            Return ProgressBar.Maximum
        End Get
        Set(ByVal myValue As Integer)
            ' A maximum below the current value pulls the value down to it; a negative one throws.
            ProgressBar.Maximum = myValue
        End Set
    End Property

    '**************************************************************
    '* Procedure  : ProgressValue
    '* Description: バーの現在値
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Public Property ProgressValue() As Integer
        Get
            Return ProgressBar.Value
        End Get
        Set(ByVal myValue As Integer)
            ' Every value update clears the message, so set Message after ProgressValue if it
            ' should stay visible.
            MessageLabel.Text = ""                '念のためメッセージエリアをクリア
            ' Set ProgressMaximum first; a value past it (1 of 0 rows) shows a full bar.
            ProgressBar.Value = Math.Min(myValue, ProgressBar.Maximum)
            ' Repaints at once, so the bar moves even while the caller keeps the UI thread busy.
            ProgressBar.Refresh()           '表示の更新
        End Set
    End Property

    '**************************************************************
    '* Procedure  : Message
    '* Description: プログレスバーのメッセージを設定する
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Public WriteOnly Property Message() As String
        Set(ByVal myValue As String)
            MessageLabel.Text = myValue
        End Set
    End Property

    '**************************************************************
    '* Procedure  : Title
    '* Description: フォームのキャプションを指定する
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Public WriteOnly Property Title() As String
        Set(ByVal myValue As String)
            Me.Text = myValue
        End Set
    End Property

    '**************************************************************
    '* Procedure  : frm_EtcWait_Load
    '* Description: ﾛｰﾄﾞ時
    '* 　[引  数] : 
    '* [戻り値]  : 
    '**************************************************************
    Private Sub frm_EtcWait_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'ｳｨﾝﾄﾞｳｻｲｽﾞ変更禁止処理
        Me.MinimumSize = New System.Drawing.Size(Me.Width, Me.Height)
        ' Equal minimum and maximum pin the window at its loaded size.
        Me.MaximumSize = New System.Drawing.Size(Me.Width, Me.Height)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ' Under Mono the button whose Click shows this window keeps the mouse grabbed until its
        ' handler returns, so clicks meant for Cancel reach that button again. Taking the capture
        ' and giving it back frees the mouse.
        Me.Capture = True
        Me.Capture = False

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton.Click

        ' Setting DialogResult closes the form only when it was opened with ShowDialog; a form
        ' opened with Show stays open.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub
End Class
