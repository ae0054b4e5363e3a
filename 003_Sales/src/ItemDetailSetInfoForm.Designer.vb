<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemDetailSetInfoForm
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
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.SetCodeLabel = New System.Windows.Forms.Label
        Me.SetCodeTextBox = New System.Windows.Forms.TextBox
        Me.Details_List1 = New Details_List.Details_List
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.SetCodeLabel)
        Me.HeaderPanel.Controls.Add(Me.SetCodeTextBox)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "pnl_Header"
        Me.HeaderPanel.Size = New System.Drawing.Size(1000, 44)
        Me.HeaderPanel.TabIndex = 0
        '
        'SetCodeLabel
        '
        Me.SetCodeLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.SetCodeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SetCodeLabel.Location = New System.Drawing.Point(21, 9)
        Me.SetCodeLabel.Name = "lbl_SetCode"
        Me.SetCodeLabel.Size = New System.Drawing.Size(120, 24)
        Me.SetCodeLabel.Text = "セット商品コード"
        Me.SetCodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SetCodeTextBox
        '
        Me.SetCodeTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SetCodeTextBox.Location = New System.Drawing.Point(146, 10)
        Me.SetCodeTextBox.MaxLength = 6
        Me.SetCodeTextBox.Name = "txt_SetCode"
        Me.SetCodeTextBox.Size = New System.Drawing.Size(90, 22)
        Me.SetCodeTextBox.TabIndex = 0
        '
        'Details_List1
        '
        Me.Details_List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Details_List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Details_List1.ListType = 1
        Me.Details_List1.Location = New System.Drawing.Point(0, 44)
        Me.Details_List1.Name = "Details_List1"
        Me.Details_List1.Size = New System.Drawing.Size(1000, 516)
        Me.Details_List1.TabIndex = 1
        '
        'frm_M032_ItemDetail_SetInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.Details_List1)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frm_M032_ItemDetail_SetInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "セット商品"
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents SetCodeLabel As System.Windows.Forms.Label
    Friend WithEvents SetCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Details_List1 As Details_List.Details_List
End Class
