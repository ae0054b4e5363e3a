<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_11_ChangeHankakuZenkaku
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
        Me.SourceTextBox = New System.Windows.Forms.TextBox()
        Me.ToZenkakuButton = New System.Windows.Forms.Button()
        Me.ToHankakuButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SourceTextBox
        '
        Me.SourceTextBox.Location = New System.Drawing.Point(12, 12)
        Me.SourceTextBox.Multiline = True
        Me.SourceTextBox.Name = "SourceTextBox"
        Me.SourceTextBox.Size = New System.Drawing.Size(396, 100)
        Me.SourceTextBox.TabIndex = 0
        '
        'ToZenkakuButton
        '
        Me.ToZenkakuButton.Location = New System.Drawing.Point(12, 124)
        Me.ToZenkakuButton.Name = "ToZenkakuButton"
        Me.ToZenkakuButton.Size = New System.Drawing.Size(120, 24)
        Me.ToZenkakuButton.TabIndex = 1
        Me.ToZenkakuButton.Text = "半角→全角"
        '
        'ToHankakuButton
        '
        Me.ToHankakuButton.Location = New System.Drawing.Point(140, 124)
        Me.ToHankakuButton.Name = "ToHankakuButton"
        Me.ToHankakuButton.Size = New System.Drawing.Size(120, 24)
        Me.ToHankakuButton.TabIndex = 2
        Me.ToHankakuButton.Text = "全角→半角"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(332, 124)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(76, 24)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Text = "閉じる"
        '
        'frm_11_ChangeHankakuZenkaku
        '
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(420, 160)
        Me.Controls.Add(Me.SourceTextBox)
        Me.Controls.Add(Me.ToZenkakuButton)
        Me.Controls.Add(Me.ToHankakuButton)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_11_ChangeHankakuZenkaku"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "全角半角変換"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToZenkakuButton As System.Windows.Forms.Button
    Friend WithEvents ToHankakuButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
