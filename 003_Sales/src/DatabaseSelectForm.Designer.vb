<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatabaseSelectForm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.CurrentLabel = New System.Windows.Forms.Label()
        Me.FileList = New System.Windows.Forms.ListBox()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MessageLabel
        '
        Me.MessageLabel.Location = New System.Drawing.Point(12, 12)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(296, 16)
        Me.MessageLabel.TabIndex = 0
        Me.MessageLabel.Text = "接続するデータファイルを選択してください。"
        '
        'CurrentLabel
        '
        Me.CurrentLabel.Location = New System.Drawing.Point(12, 32)
        Me.CurrentLabel.Name = "CurrentLabel"
        Me.CurrentLabel.Size = New System.Drawing.Size(296, 16)
        Me.CurrentLabel.TabIndex = 1
        '
        'FileList
        '
        Me.FileList.FormattingEnabled = True
        Me.FileList.ItemHeight = 12
        Me.FileList.Location = New System.Drawing.Point(12, 52)
        Me.FileList.Name = "FileList"
        Me.FileList.Size = New System.Drawing.Size(296, 160)
        Me.FileList.Sorted = True
        Me.FileList.TabIndex = 2
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(112, 224)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(96, 24)
        Me.ConnectButton.TabIndex = 3
        Me.ConnectButton.Text = "接続"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(212, 224)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(96, 24)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "キャンセル"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'DatabaseSelectForm
        '
        Me.AcceptButton = Me.ConnectButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(320, 260)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ConnectButton)
        Me.Controls.Add(Me.FileList)
        Me.Controls.Add(Me.CurrentLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DatabaseSelectForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "接続データベース変更"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents CurrentLabel As System.Windows.Forms.Label
    Friend WithEvents FileList As System.Windows.Forms.ListBox
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
