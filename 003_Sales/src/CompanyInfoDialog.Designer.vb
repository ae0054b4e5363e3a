<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyInfoDialog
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
        Me.CompanyNameLabel = New System.Windows.Forms.Label
        Me.CompanyNameTextBox = New System.Windows.Forms.TextBox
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
        Me.BankLabel = New System.Windows.Forms.Label
        Me.BankTextBox = New System.Windows.Forms.TextBox
        Me.EstimateTitleLabel = New System.Windows.Forms.Label
        Me.EstimateTitleTextBox = New System.Windows.Forms.TextBox
        Me.DeliveryTitleLabel = New System.Windows.Forms.Label
        Me.DeliveryTitleTextBox = New System.Windows.Forms.TextBox
        Me.InvoiceTitleLabel = New System.Windows.Forms.Label
        Me.InvoiceTitleTextBox = New System.Windows.Forms.TextBox
        Me.EstimateStartLabel = New System.Windows.Forms.Label
        Me.EstimateStartTextBox = New System.Windows.Forms.TextBox
        Me.DeliveryStartLabel = New System.Windows.Forms.Label
        Me.DeliveryStartTextBox = New System.Windows.Forms.TextBox
        Me.InvoiceStartLabel = New System.Windows.Forms.Label
        Me.InvoiceStartTextBox = New System.Windows.Forms.TextBox
        Me.DecimalsLabel = New System.Windows.Forms.Label
        Me.DecimalsTextBox = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CompanyNameLabel
        '
        Me.CompanyNameLabel.AutoSize = True
        Me.CompanyNameLabel.Location = New System.Drawing.Point(15, 18)
        Me.CompanyNameLabel.Name = "lbl_CompanyName"
        Me.CompanyNameLabel.Text = "自社名"
        '
        'CompanyNameTextBox
        '
        Me.CompanyNameTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CompanyNameTextBox.Location = New System.Drawing.Point(170, 15)
        Me.CompanyNameTextBox.Name = "txt_CompanyName"
        Me.CompanyNameTextBox.Size = New System.Drawing.Size(330, 22)
        Me.CompanyNameTextBox.TabIndex = 0
        '
        'RepresentativeLabel
        '
        Me.RepresentativeLabel.AutoSize = True
        Me.RepresentativeLabel.Location = New System.Drawing.Point(15, 48)
        Me.RepresentativeLabel.Name = "lbl_Representative"
        Me.RepresentativeLabel.Text = "代表者名"
        '
        'RepresentativeTextBox
        '
        Me.RepresentativeTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.RepresentativeTextBox.Location = New System.Drawing.Point(170, 45)
        Me.RepresentativeTextBox.Name = "txt_Representative"
        Me.RepresentativeTextBox.Size = New System.Drawing.Size(330, 22)
        Me.RepresentativeTextBox.TabIndex = 1
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Location = New System.Drawing.Point(15, 78)
        Me.PostalCodeLabel.Name = "lbl_PostalCode"
        Me.PostalCodeLabel.Text = "郵便番号"
        '
        'PostalCodeTextBox
        '
        Me.PostalCodeTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PostalCodeTextBox.Location = New System.Drawing.Point(170, 75)
        Me.PostalCodeTextBox.Name = "txt_PostalCode"
        Me.PostalCodeTextBox.Size = New System.Drawing.Size(90, 22)
        Me.PostalCodeTextBox.TabIndex = 2
        '
        'Address1Label
        '
        Me.Address1Label.AutoSize = True
        Me.Address1Label.Location = New System.Drawing.Point(15, 108)
        Me.Address1Label.Name = "lbl_Address1"
        Me.Address1Label.Text = "住所1"
        '
        'Address1TextBox
        '
        Me.Address1TextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Address1TextBox.Location = New System.Drawing.Point(170, 105)
        Me.Address1TextBox.Name = "txt_Address1"
        Me.Address1TextBox.Size = New System.Drawing.Size(420, 22)
        Me.Address1TextBox.TabIndex = 3
        '
        'Address2Label
        '
        Me.Address2Label.AutoSize = True
        Me.Address2Label.Location = New System.Drawing.Point(15, 138)
        Me.Address2Label.Name = "lbl_Address2"
        Me.Address2Label.Text = "住所2"
        '
        'Address2TextBox
        '
        Me.Address2TextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Address2TextBox.Location = New System.Drawing.Point(170, 135)
        Me.Address2TextBox.Name = "txt_Address2"
        Me.Address2TextBox.Size = New System.Drawing.Size(420, 22)
        Me.Address2TextBox.TabIndex = 4
        '
        'TelLabel
        '
        Me.TelLabel.AutoSize = True
        Me.TelLabel.Location = New System.Drawing.Point(15, 168)
        Me.TelLabel.Name = "lbl_Tel"
        Me.TelLabel.Text = "TEL"
        '
        'TelTextBox
        '
        Me.TelTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TelTextBox.Location = New System.Drawing.Point(170, 165)
        Me.TelTextBox.Name = "txt_Tel"
        Me.TelTextBox.Size = New System.Drawing.Size(150, 22)
        Me.TelTextBox.TabIndex = 5
        '
        'FaxLabel
        '
        Me.FaxLabel.AutoSize = True
        Me.FaxLabel.Location = New System.Drawing.Point(15, 198)
        Me.FaxLabel.Name = "lbl_Fax"
        Me.FaxLabel.Text = "FAX"
        '
        'FaxTextBox
        '
        Me.FaxTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.FaxTextBox.Location = New System.Drawing.Point(170, 195)
        Me.FaxTextBox.Name = "txt_Fax"
        Me.FaxTextBox.Size = New System.Drawing.Size(150, 22)
        Me.FaxTextBox.TabIndex = 6
        '
        'BankLabel
        '
        Me.BankLabel.AutoSize = True
        Me.BankLabel.Location = New System.Drawing.Point(15, 228)
        Me.BankLabel.Name = "lbl_Bank"
        Me.BankLabel.Text = "振込先"
        '
        'BankTextBox
        '
        Me.BankTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.BankTextBox.Location = New System.Drawing.Point(170, 225)
        Me.BankTextBox.Name = "txt_Bank"
        Me.BankTextBox.Size = New System.Drawing.Size(420, 22)
        Me.BankTextBox.TabIndex = 7
        '
        'EstimateTitleLabel
        '
        Me.EstimateTitleLabel.AutoSize = True
        Me.EstimateTitleLabel.Location = New System.Drawing.Point(15, 258)
        Me.EstimateTitleLabel.Name = "lbl_EstimateTitle"
        Me.EstimateTitleLabel.Text = "見積表題"
        '
        'EstimateTitleTextBox
        '
        Me.EstimateTitleTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.EstimateTitleTextBox.Location = New System.Drawing.Point(170, 255)
        Me.EstimateTitleTextBox.Name = "txt_EstimateTitle"
        Me.EstimateTitleTextBox.Size = New System.Drawing.Size(200, 22)
        Me.EstimateTitleTextBox.TabIndex = 8
        '
        'DeliveryTitleLabel
        '
        Me.DeliveryTitleLabel.AutoSize = True
        Me.DeliveryTitleLabel.Location = New System.Drawing.Point(15, 288)
        Me.DeliveryTitleLabel.Name = "lbl_DeliveryTitle"
        Me.DeliveryTitleLabel.Text = "納品表題"
        '
        'DeliveryTitleTextBox
        '
        Me.DeliveryTitleTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.DeliveryTitleTextBox.Location = New System.Drawing.Point(170, 285)
        Me.DeliveryTitleTextBox.Name = "txt_DeliveryTitle"
        Me.DeliveryTitleTextBox.Size = New System.Drawing.Size(200, 22)
        Me.DeliveryTitleTextBox.TabIndex = 9
        '
        'InvoiceTitleLabel
        '
        Me.InvoiceTitleLabel.AutoSize = True
        Me.InvoiceTitleLabel.Location = New System.Drawing.Point(15, 318)
        Me.InvoiceTitleLabel.Name = "lbl_InvoiceTitle"
        Me.InvoiceTitleLabel.Text = "請求表題"
        '
        'InvoiceTitleTextBox
        '
        Me.InvoiceTitleTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.InvoiceTitleTextBox.Location = New System.Drawing.Point(170, 315)
        Me.InvoiceTitleTextBox.Name = "txt_InvoiceTitle"
        Me.InvoiceTitleTextBox.Size = New System.Drawing.Size(200, 22)
        Me.InvoiceTitleTextBox.TabIndex = 10
        '
        'EstimateStartLabel
        '
        Me.EstimateStartLabel.AutoSize = True
        Me.EstimateStartLabel.Location = New System.Drawing.Point(15, 348)
        Me.EstimateStartLabel.Name = "lbl_EstimateStart"
        Me.EstimateStartLabel.Text = "開始伝票番号(見積)"
        '
        'EstimateStartTextBox
        '
        Me.EstimateStartTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.EstimateStartTextBox.Location = New System.Drawing.Point(170, 345)
        Me.EstimateStartTextBox.Name = "txt_EstimateStart"
        Me.EstimateStartTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EstimateStartTextBox.TabIndex = 11
        Me.EstimateStartTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DeliveryStartLabel
        '
        Me.DeliveryStartLabel.AutoSize = True
        Me.DeliveryStartLabel.Location = New System.Drawing.Point(15, 378)
        Me.DeliveryStartLabel.Name = "lbl_DeliveryStart"
        Me.DeliveryStartLabel.Text = "開始伝票番号(納品)"
        '
        'DeliveryStartTextBox
        '
        Me.DeliveryStartTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.DeliveryStartTextBox.Location = New System.Drawing.Point(170, 375)
        Me.DeliveryStartTextBox.Name = "txt_DeliveryStart"
        Me.DeliveryStartTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DeliveryStartTextBox.TabIndex = 12
        Me.DeliveryStartTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InvoiceStartLabel
        '
        Me.InvoiceStartLabel.AutoSize = True
        Me.InvoiceStartLabel.Location = New System.Drawing.Point(15, 408)
        Me.InvoiceStartLabel.Name = "lbl_InvoiceStart"
        Me.InvoiceStartLabel.Text = "開始伝票番号(請求)"
        '
        'InvoiceStartTextBox
        '
        Me.InvoiceStartTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.InvoiceStartTextBox.Location = New System.Drawing.Point(170, 405)
        Me.InvoiceStartTextBox.Name = "txt_InvoiceStart"
        Me.InvoiceStartTextBox.Size = New System.Drawing.Size(100, 22)
        Me.InvoiceStartTextBox.TabIndex = 13
        Me.InvoiceStartTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = True
        Me.DecimalsLabel.Location = New System.Drawing.Point(15, 438)
        Me.DecimalsLabel.Name = "lbl_Decimals"
        Me.DecimalsLabel.Text = "小数点以下桁数"
        '
        'DecimalsTextBox
        '
        Me.DecimalsTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.DecimalsTextBox.Location = New System.Drawing.Point(170, 435)
        Me.DecimalsTextBox.Name = "txt_Decimals"
        Me.DecimalsTextBox.Size = New System.Drawing.Size(60, 22)
        Me.DecimalsTextBox.TabIndex = 14
        Me.DecimalsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(395, 475)
        Me.OkButton.Name = "btn_OK"
        Me.OkButton.Size = New System.Drawing.Size(100, 28)
        Me.OkButton.TabIndex = 15
        Me.OkButton.Text = "保存"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(505, 475)
        Me.CloseButton.Name = "btn_Cancel"
        Me.CloseButton.Size = New System.Drawing.Size(100, 28)
        Me.CloseButton.TabIndex = 16
        Me.CloseButton.Text = "キャンセル"
        '
        'CompanyInfoDialog
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(620, 518)
        Me.Controls.Add(Me.CompanyNameLabel)
        Me.Controls.Add(Me.CompanyNameTextBox)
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
        Me.Controls.Add(Me.BankLabel)
        Me.Controls.Add(Me.BankTextBox)
        Me.Controls.Add(Me.EstimateTitleLabel)
        Me.Controls.Add(Me.EstimateTitleTextBox)
        Me.Controls.Add(Me.DeliveryTitleLabel)
        Me.Controls.Add(Me.DeliveryTitleTextBox)
        Me.Controls.Add(Me.InvoiceTitleLabel)
        Me.Controls.Add(Me.InvoiceTitleTextBox)
        Me.Controls.Add(Me.EstimateStartLabel)
        Me.Controls.Add(Me.EstimateStartTextBox)
        Me.Controls.Add(Me.DeliveryStartLabel)
        Me.Controls.Add(Me.DeliveryStartTextBox)
        Me.Controls.Add(Me.InvoiceStartLabel)
        Me.Controls.Add(Me.InvoiceStartTextBox)
        Me.Controls.Add(Me.DecimalsLabel)
        Me.Controls.Add(Me.DecimalsTextBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CompanyInfoDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "自社情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CompanyNameLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyNameTextBox As System.Windows.Forms.TextBox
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
    Friend WithEvents BankLabel As System.Windows.Forms.Label
    Friend WithEvents BankTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EstimateTitleLabel As System.Windows.Forms.Label
    Friend WithEvents EstimateTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DeliveryTitleLabel As System.Windows.Forms.Label
    Friend WithEvents DeliveryTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InvoiceTitleLabel As System.Windows.Forms.Label
    Friend WithEvents InvoiceTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EstimateStartLabel As System.Windows.Forms.Label
    Friend WithEvents EstimateStartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DeliveryStartLabel As System.Windows.Forms.Label
    Friend WithEvents DeliveryStartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InvoiceStartLabel As System.Windows.Forms.Label
    Friend WithEvents InvoiceStartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecimalsLabel As System.Windows.Forms.Label
    Friend WithEvents DecimalsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
