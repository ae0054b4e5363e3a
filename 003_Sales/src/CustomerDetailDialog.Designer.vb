<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerDetailDialog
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
        Me.KanaLabel = New System.Windows.Forms.Label
        Me.KanaTextBox = New System.Windows.Forms.TextBox
        Me.HonorificLabel = New System.Windows.Forms.Label
        Me.HonorificComboBox = New System.Windows.Forms.ComboBox
        Me.RepresentativeLabel = New System.Windows.Forms.Label
        Me.RepresentativeTextBox = New System.Windows.Forms.TextBox
        Me.PostalCodeLabel = New System.Windows.Forms.Label
        Me.PostalCodeTextBox = New System.Windows.Forms.TextBox
        Me.Address1Label = New System.Windows.Forms.Label
        Me.Address1TextBox = New System.Windows.Forms.TextBox
        Me.Address2Label = New System.Windows.Forms.Label
        Me.Address2TextBox = New System.Windows.Forms.TextBox
        Me.TelLabel = New System.Windows.Forms.Label
        Me.TelTextBox = New System.Windows.Forms.TextBox
        Me.FaxLabel = New System.Windows.Forms.Label
        Me.FaxTextBox = New System.Windows.Forms.TextBox
        Me.StaffLabel = New System.Windows.Forms.Label
        Me.StaffTextBox = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(15, 18)
        Me.CodeLabel.Name = "lbl_Code"
        Me.CodeLabel.Text = "得意先コード"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Location = New System.Drawing.Point(130, 15)
        Me.CodeTextBox.Name = "txt_Code"
        Me.CodeTextBox.ReadOnly = True
        Me.CodeTextBox.Size = New System.Drawing.Size(90, 22)
        Me.CodeTextBox.TabIndex = 0
        Me.CodeTextBox.TabStop = False
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(15, 48)
        Me.NameLabel.Name = "lbl_Name"
        Me.NameLabel.Text = "得意先名"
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
        'KanaLabel
        '
        Me.KanaLabel.AutoSize = True
        Me.KanaLabel.Location = New System.Drawing.Point(15, 78)
        Me.KanaLabel.Name = "lbl_Kana"
        Me.KanaLabel.Text = "得意先名カナ"
        '
        'KanaTextBox
        '
        Me.KanaTextBox.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.KanaTextBox.Location = New System.Drawing.Point(130, 75)
        Me.KanaTextBox.MaxLength = 40
        Me.KanaTextBox.Name = "txt_Kana"
        Me.KanaTextBox.Size = New System.Drawing.Size(330, 22)
        Me.KanaTextBox.TabIndex = 2
        '
        'HonorificLabel
        '
        Me.HonorificLabel.AutoSize = True
        Me.HonorificLabel.Location = New System.Drawing.Point(15, 108)
        Me.HonorificLabel.Name = "lbl_Honorific"
        Me.HonorificLabel.Text = "敬称"
        '
        'HonorificComboBox
        '
        Me.HonorificComboBox.Items.AddRange(New Object() {"様", "御中", "殿"})
        Me.HonorificComboBox.Location = New System.Drawing.Point(130, 105)
        Me.HonorificComboBox.Name = "cmb_Honorific"
        Me.HonorificComboBox.Size = New System.Drawing.Size(90, 22)
        Me.HonorificComboBox.TabIndex = 3
        '
        'RepresentativeLabel
        '
        Me.RepresentativeLabel.AutoSize = True
        Me.RepresentativeLabel.Location = New System.Drawing.Point(15, 138)
        Me.RepresentativeLabel.Name = "lbl_Representative"
        Me.RepresentativeLabel.Text = "代表者名"
        '
        'RepresentativeTextBox
        '
        Me.RepresentativeTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.RepresentativeTextBox.Location = New System.Drawing.Point(130, 135)
        Me.RepresentativeTextBox.MaxLength = 40
        Me.RepresentativeTextBox.Name = "txt_Representative"
        Me.RepresentativeTextBox.Size = New System.Drawing.Size(330, 22)
        Me.RepresentativeTextBox.TabIndex = 4
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Location = New System.Drawing.Point(15, 168)
        Me.PostalCodeLabel.Name = "lbl_PostalCode"
        Me.PostalCodeLabel.Text = "郵便番号"
        '
        'PostalCodeTextBox
        '
        Me.PostalCodeTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PostalCodeTextBox.Location = New System.Drawing.Point(130, 165)
        Me.PostalCodeTextBox.MaxLength = 8
        Me.PostalCodeTextBox.Name = "txt_PostalCode"
        Me.PostalCodeTextBox.Size = New System.Drawing.Size(90, 22)
        Me.PostalCodeTextBox.TabIndex = 5
        '
        'Address1Label
        '
        Me.Address1Label.AutoSize = True
        Me.Address1Label.Location = New System.Drawing.Point(15, 198)
        Me.Address1Label.Name = "lbl_Address1"
        Me.Address1Label.Text = "住所1"
        '
        'Address1TextBox
        '
        Me.Address1TextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Address1TextBox.Location = New System.Drawing.Point(130, 195)
        Me.Address1TextBox.MaxLength = 60
        Me.Address1TextBox.Name = "txt_Address1"
        Me.Address1TextBox.Size = New System.Drawing.Size(420, 22)
        Me.Address1TextBox.TabIndex = 6
        '
        'Address2Label
        '
        Me.Address2Label.AutoSize = True
        Me.Address2Label.Location = New System.Drawing.Point(15, 228)
        Me.Address2Label.Name = "lbl_Address2"
        Me.Address2Label.Text = "住所2"
        '
        'Address2TextBox
        '
        Me.Address2TextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Address2TextBox.Location = New System.Drawing.Point(130, 225)
        Me.Address2TextBox.MaxLength = 60
        Me.Address2TextBox.Name = "txt_Address2"
        Me.Address2TextBox.Size = New System.Drawing.Size(420, 22)
        Me.Address2TextBox.TabIndex = 7
        '
        'TelLabel
        '
        Me.TelLabel.AutoSize = True
        Me.TelLabel.Location = New System.Drawing.Point(15, 258)
        Me.TelLabel.Name = "lbl_Tel"
        Me.TelLabel.Text = "TEL"
        '
        'TelTextBox
        '
        Me.TelTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TelTextBox.Location = New System.Drawing.Point(130, 255)
        Me.TelTextBox.MaxLength = 20
        Me.TelTextBox.Name = "txt_Tel"
        Me.TelTextBox.Size = New System.Drawing.Size(150, 22)
        Me.TelTextBox.TabIndex = 8
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Location = New System.Drawing.Point(15, 288)
        Me.FaxLabel.Name = "lbl_Fax"
        Me.FaxLabel.Text = "FAX"
        '
        'FaxTextBox
        '
        Me.FaxTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FaxTextBox.Location = New System.Drawing.Point(130, 285)
        Me.FaxTextBox.MaxLength = 20
        Me.FaxTextBox.Name = "txt_Fax"
        Me.FaxTextBox.Size = New System.Drawing.Size(150, 22)
        Me.FaxTextBox.TabIndex = 9
        '
        'StaffLabel
        '
        Me.StaffLabel.AutoSize = True
        Me.StaffLabel.Location = New System.Drawing.Point(15, 318)
        Me.StaffLabel.Name = "lbl_Staff"
        Me.StaffLabel.Text = "担当者"
        '
        'StaffTextBox
        '
        Me.StaffTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.StaffTextBox.Location = New System.Drawing.Point(130, 315)
        Me.StaffTextBox.MaxLength = 20
        Me.StaffTextBox.Name = "txt_Staff"
        Me.StaffTextBox.Size = New System.Drawing.Size(200, 22)
        Me.StaffTextBox.TabIndex = 10
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(345, 355)
        Me.OkButton.Name = "btn_OK"
        Me.OkButton.Size = New System.Drawing.Size(100, 28)
        Me.OkButton.TabIndex = 11
        Me.OkButton.Text = "保存"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(455, 355)
        Me.CloseButton.Name = "btn_Cancel"
        Me.CloseButton.Size = New System.Drawing.Size(100, 28)
        Me.CloseButton.TabIndex = 12
        Me.CloseButton.Text = "キャンセル"
        '
        'frm_M021_TokuisakiDetail
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(570, 398)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.KanaLabel)
        Me.Controls.Add(Me.KanaTextBox)
        Me.Controls.Add(Me.HonorificLabel)
        Me.Controls.Add(Me.HonorificComboBox)
        Me.Controls.Add(Me.RepresentativeLabel)
        Me.Controls.Add(Me.RepresentativeTextBox)
        Me.Controls.Add(Me.PostalCodeLabel)
        Me.Controls.Add(Me.PostalCodeTextBox)
        Me.Controls.Add(Me.Address1Label)
        Me.Controls.Add(Me.Address1TextBox)
        Me.Controls.Add(Me.Address2Label)
        Me.Controls.Add(Me.Address2TextBox)
        Me.Controls.Add(Me.TelLabel)
        Me.Controls.Add(Me.TelTextBox)
        Me.Controls.Add(Me.FaxLabel)
        Me.Controls.Add(Me.FaxTextBox)
        Me.Controls.Add(Me.StaffLabel)
        Me.Controls.Add(Me.StaffTextBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_M021_TokuisakiDetail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "得意先"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KanaLabel As System.Windows.Forms.Label
    Friend WithEvents KanaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HonorificLabel As System.Windows.Forms.Label
    Friend WithEvents HonorificComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RepresentativeLabel As System.Windows.Forms.Label
    Friend WithEvents RepresentativeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PostalCodeLabel As System.Windows.Forms.Label
    Friend WithEvents PostalCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Address1Label As System.Windows.Forms.Label
    Friend WithEvents Address1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Address2Label As System.Windows.Forms.Label
    Friend WithEvents Address2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TelLabel As System.Windows.Forms.Label
    Friend WithEvents TelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FaxLabel As System.Windows.Forms.Label
    Friend WithEvents FaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StaffLabel As System.Windows.Forms.Label
    Friend WithEvents StaffTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
