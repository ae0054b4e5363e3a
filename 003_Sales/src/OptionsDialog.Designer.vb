<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsDialog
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
        Me.CodeLabel = New System.Windows.Forms.Label
        Me.CodeTextBox = New System.Windows.Forms.TextBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.UnitTextBox = New System.Windows.Forms.TextBox
        Me.PriceLabel = New System.Windows.Forms.Label
        Me.PriceTextBox = New System.Windows.Forms.TextBox
        Me.TaxLabel = New System.Windows.Forms.Label
        Me.TaxComboBox = New System.Windows.Forms.ComboBox
        Me.JanCodeLabel = New System.Windows.Forms.Label
        Me.JanCodeTextBox = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(15, 18)
        Me.CodeLabel.Name = "lbl_Code"
        Me.CodeLabel.Text = "商品コード"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CodeTextBox.Location = New System.Drawing.Point(130, 15)
        Me.CodeTextBox.MaxLength = 6
        Me.CodeTextBox.Name = "txt_Code"
        Me.CodeTextBox.Size = New System.Drawing.Size(90, 22)
        Me.CodeTextBox.TabIndex = 0
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(15, 48)
        Me.NameLabel.Name = "lbl_Name"
        Me.NameLabel.Text = "商品名"
        '
        'NameTextBox
        '
        Me.NameTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.NameTextBox.Location = New System.Drawing.Point(130, 45)
        Me.NameTextBox.MaxLength = 40
        Me.NameTextBox.Name = "txt_Name"
        Me.NameTextBox.Size = New System.Drawing.Size(330, 22)
        Me.NameTextBox.TabIndex = 1
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Location = New System.Drawing.Point(15, 78)
        Me.UnitLabel.Name = "lbl_Unit"
        Me.UnitLabel.Text = "単位"
        '
        'UnitTextBox
        '
        Me.UnitTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.UnitTextBox.Location = New System.Drawing.Point(130, 75)
        Me.UnitTextBox.MaxLength = 4
        Me.UnitTextBox.Name = "txt_Unit"
        Me.UnitTextBox.Size = New System.Drawing.Size(90, 22)
        Me.UnitTextBox.TabIndex = 2
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Location = New System.Drawing.Point(15, 108)
        Me.PriceLabel.Name = "lbl_Price"
        Me.PriceLabel.Text = "単価"
        '
        'PriceTextBox
        '
        Me.PriceTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PriceTextBox.Location = New System.Drawing.Point(130, 105)
        Me.PriceTextBox.Name = "txt_Price"
        Me.PriceTextBox.Size = New System.Drawing.Size(120, 22)
        Me.PriceTextBox.TabIndex = 3
        Me.PriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Location = New System.Drawing.Point(15, 138)
        Me.TaxLabel.Name = "lbl_Tax"
        Me.TaxLabel.Text = "税区分"
        '
        'TaxComboBox
        '
        Me.TaxComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TaxComboBox.Items.AddRange(New Object() {"外税", "非課税"})
        Me.TaxComboBox.Location = New System.Drawing.Point(130, 135)
        Me.TaxComboBox.Name = "cmb_Tax"
        Me.TaxComboBox.Size = New System.Drawing.Size(90, 22)
        Me.TaxComboBox.TabIndex = 4
        '
        'JanCodeLabel
        '
        Me.JanCodeLabel.AutoSize = True
        Me.JanCodeLabel.Location = New System.Drawing.Point(15, 168)
        Me.JanCodeLabel.Name = "lbl_JanCode"
        Me.JanCodeLabel.Text = "JANコード"
        '
        'JanCodeTextBox
        '
        Me.JanCodeTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.JanCodeTextBox.Location = New System.Drawing.Point(130, 165)
        Me.JanCodeTextBox.MaxLength = 13
        Me.JanCodeTextBox.Name = "txt_JanCode"
        Me.JanCodeTextBox.Size = New System.Drawing.Size(150, 22)
        Me.JanCodeTextBox.TabIndex = 5
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(255, 205)
        Me.OkButton.Name = "btn_OK"
        Me.OkButton.Size = New System.Drawing.Size(100, 28)
        Me.OkButton.TabIndex = 6
        Me.OkButton.Text = "保存"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(365, 205)
        Me.CloseButton.Name = "btn_Cancel"
        Me.CloseButton.Size = New System.Drawing.Size(100, 28)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "キャンセル"
        '
        'OptionsDialog
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(480, 248)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.UnitTextBox)
        Me.Controls.Add(Me.PriceLabel)
        Me.Controls.Add(Me.PriceTextBox)
        Me.Controls.Add(Me.TaxLabel)
        Me.Controls.Add(Me.TaxComboBox)
        Me.Controls.Add(Me.JanCodeLabel)
        Me.Controls.Add(Me.JanCodeTextBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "商品"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents UnitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents PriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents TaxComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents JanCodeLabel As System.Windows.Forms.Label
    Friend WithEvents JanCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
