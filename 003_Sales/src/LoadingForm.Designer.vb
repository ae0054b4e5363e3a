<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoadingForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoadingForm))
        Me.LoadProgress = New System.Windows.Forms.ProgressBar
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.SidePanel = New System.Windows.Forms.Panel
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LoadProgress
        '
        Me.LoadProgress.Location = New System.Drawing.Point(-1, 118)
        Me.LoadProgress.Name = "ProgressBar"
        Me.LoadProgress.Size = New System.Drawing.Size(20, 20)
        Me.LoadProgress.Step = 1
        Me.LoadProgress.TabIndex = 0
        Me.LoadProgress.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Location = New System.Drawing.Point(10, 161)
        Me.MessageLabel.Name = "lbl_Message"
        Me.MessageLabel.Size = New System.Drawing.Size(324, 34)
        Me.MessageLabel.TabIndex = 1
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyrightLabel.Location = New System.Drawing.Point(25, 138)
        Me.CopyrightLabel.Name = "lbl_Copyright"
        Me.CopyrightLabel.Size = New System.Drawing.Size(191, 19)
        Me.CopyrightLabel.TabIndex = 2
        Me.CopyrightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LogoBox
        '
        Me.LogoBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoBox.Image = CType(resources.GetObject("PB_Logo.Image"), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(40, 32)
        Me.LogoBox.Name = "PB_Logo"
        Me.LogoBox.Size = New System.Drawing.Size(154, 28)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoBox.TabIndex = 99
        Me.LogoBox.TabStop = False
        '
        'SidePanel
        '
        Me.SidePanel.BackColor = System.Drawing.Color.Transparent
        Me.SidePanel.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.SidePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SidePanel.Location = New System.Drawing.Point(222, 12)
        Me.SidePanel.Name = "Panel1"
        Me.SidePanel.Size = New System.Drawing.Size(99, 146)
        Me.SidePanel.TabIndex = 100
        '
        'LoadingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(346, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me.SidePanel)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.LoadProgress)
        Me.Name = "frm_00_Loading"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LoadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
End Class
