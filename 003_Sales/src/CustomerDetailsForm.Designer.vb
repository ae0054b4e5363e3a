<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerDetailsForm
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
        Me.ResizeBorderContainer1 = New BorderContainer.BorderContainer
        Me.CodeLabel = New System.Windows.Forms.Label
        Me.CodeFromTextBox = New System.Windows.Forms.TextBox
        Me.CodeSeparatorLabel = New System.Windows.Forms.Label
        Me.CodeToTextBox = New System.Windows.Forms.TextBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.CountLabel = New System.Windows.Forms.Label
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SelectButton = New System.Windows.Forms.Button
        Me.Param_Master_Flag = New System.Windows.Forms.Label
        Me.CustomerListView = New System.Windows.Forms.ListView
        Me.ResizeBorderContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ResizeBorderContainer1
        '
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.BackgroundColor = "215, 227, 242"
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.Height = 25
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.MouseOverColor = "215, 227, 242"
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.ShowHider = True
        Me.ResizeBorderContainer1.BorderDetails.HeaderDetails.Text = "検索"
        Me.ResizeBorderContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResizeBorderContainer1.Controls.Add(Me.CodeLabel)
        Me.ResizeBorderContainer1.Controls.Add(Me.CodeFromTextBox)
        Me.ResizeBorderContainer1.Controls.Add(Me.CodeSeparatorLabel)
        Me.ResizeBorderContainer1.Controls.Add(Me.CodeToTextBox)
        Me.ResizeBorderContainer1.Controls.Add(Me.NameLabel)
        Me.ResizeBorderContainer1.Controls.Add(Me.NameTextBox)
        Me.ResizeBorderContainer1.Controls.Add(Me.AddressLabel)
        Me.ResizeBorderContainer1.Controls.Add(Me.AddressTextBox)
        Me.ResizeBorderContainer1.Controls.Add(Me.CountLabel)
        Me.ResizeBorderContainer1.Controls.Add(Me.SearchButton)
        Me.ResizeBorderContainer1.Controls.Add(Me.ClearButton)
        Me.ResizeBorderContainer1.Controls.Add(Me.SelectButton)
        Me.ResizeBorderContainer1.Controls.Add(Me.Param_Master_Flag)
        Me.ResizeBorderContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ResizeBorderContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ResizeBorderContainer1.Name = "ResizeBorderContainer1"
        Me.ResizeBorderContainer1.OpenRectangle = New System.Drawing.Rectangle(0, 0, 1000, 100)
        Me.ResizeBorderContainer1.Size = New System.Drawing.Size(1000, 100)
        Me.ResizeBorderContainer1.TabIndex = 0
        '
        'CodeLabel
        '
        Me.CodeLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.CodeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CodeLabel.Location = New System.Drawing.Point(21, 37)
        Me.CodeLabel.Name = "lbl_Code"
        Me.CodeLabel.Size = New System.Drawing.Size(94, 24)
        Me.CodeLabel.Text = "得意先コード"
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CodeFromTextBox
        '
        Me.CodeFromTextBox.Location = New System.Drawing.Point(120, 38)
        Me.CodeFromTextBox.MaxLength = 6
        Me.CodeFromTextBox.Name = "txt_Code_From"
        Me.CodeFromTextBox.Size = New System.Drawing.Size(90, 22)
        Me.CodeFromTextBox.TabIndex = 0
        '
        'CodeSeparatorLabel
        '
        Me.CodeSeparatorLabel.Location = New System.Drawing.Point(212, 37)
        Me.CodeSeparatorLabel.Name = "lbl_Code_Etc"
        Me.CodeSeparatorLabel.Size = New System.Drawing.Size(27, 24)
        Me.CodeSeparatorLabel.Text = "～"
        Me.CodeSeparatorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CodeToTextBox
        '
        Me.CodeToTextBox.Location = New System.Drawing.Point(241, 38)
        Me.CodeToTextBox.MaxLength = 6
        Me.CodeToTextBox.Name = "txt_Code_To"
        Me.CodeToTextBox.Size = New System.Drawing.Size(90, 22)
        Me.CodeToTextBox.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NameLabel.Location = New System.Drawing.Point(350, 37)
        Me.NameLabel.Name = "lbl_Name"
        Me.NameLabel.Size = New System.Drawing.Size(94, 24)
        Me.NameLabel.Text = "得意先名"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameTextBox
        '
        Me.NameTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.NameTextBox.Location = New System.Drawing.Point(449, 38)
        Me.NameTextBox.Name = "txt_Name"
        Me.NameTextBox.Size = New System.Drawing.Size(260, 22)
        Me.NameTextBox.TabIndex = 2
        '
        'AddressLabel
        '
        Me.AddressLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.AddressLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AddressLabel.Location = New System.Drawing.Point(350, 63)
        Me.AddressLabel.Name = "lbl_Address"
        Me.AddressLabel.Size = New System.Drawing.Size(94, 24)
        Me.AddressLabel.Text = "住所"
        Me.AddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddressTextBox
        '
        Me.AddressTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.AddressTextBox.Location = New System.Drawing.Point(449, 64)
        Me.AddressTextBox.Name = "txt_Address"
        Me.AddressTextBox.Size = New System.Drawing.Size(260, 22)
        Me.AddressTextBox.TabIndex = 3
        '
        'CountLabel
        '
        Me.CountLabel.Location = New System.Drawing.Point(21, 63)
        Me.CountLabel.Name = "lbl_Count"
        Me.CountLabel.Size = New System.Drawing.Size(310, 24)
        Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(730, 35)
        Me.SearchButton.Name = "btn_Search"
        Me.SearchButton.Size = New System.Drawing.Size(110, 28)
        Me.SearchButton.TabIndex = 4
        Me.SearchButton.Text = "検索"
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(730, 63)
        Me.ClearButton.Name = "btn_SearchClear"
        Me.ClearButton.Size = New System.Drawing.Size(110, 28)
        Me.ClearButton.TabIndex = 5
        Me.ClearButton.TabStop = False
        Me.ClearButton.Text = "条件クリア"
        '
        'SelectButton
        '
        Me.SelectButton.Location = New System.Drawing.Point(850, 35)
        Me.SelectButton.Name = "btn_Select"
        Me.SelectButton.Size = New System.Drawing.Size(110, 28)
        Me.SelectButton.TabIndex = 6
        Me.SelectButton.Text = "選択"
        Me.SelectButton.Visible = False
        '
        'Param_Master_Flag
        '
        Me.Param_Master_Flag.AutoSize = True
        Me.Param_Master_Flag.Location = New System.Drawing.Point(850, 70)
        Me.Param_Master_Flag.Name = "Param_Master_Flag"
        Me.Param_Master_Flag.Text = "ダブルクリックで選択"
        '
        'CustomerListView
        '
        Me.CustomerListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomerListView.FullRowSelect = True
        Me.CustomerListView.GridLines = True
        Me.CustomerListView.HideSelection = False
        Me.CustomerListView.Location = New System.Drawing.Point(0, 100)
        Me.CustomerListView.MultiSelect = False
        Me.CustomerListView.Name = "LV_Tokuisaki"
        Me.CustomerListView.Size = New System.Drawing.Size(1000, 460)
        Me.CustomerListView.TabIndex = 1
        Me.CustomerListView.UseCompatibleStateImageBehavior = False
        Me.CustomerListView.View = System.Windows.Forms.View.Details
        '
        'frm_M02_TokuisakiDetails
        '
        Me.AcceptButton = Me.SearchButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.CustomerListView)
        Me.Controls.Add(Me.ResizeBorderContainer1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frm_M02_TokuisakiDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "得意先一覧"
        Me.ResizeBorderContainer1.ResumeLayout(False)
        Me.ResizeBorderContainer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResizeBorderContainer1 As BorderContainer.BorderContainer
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents CodeFromTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents CodeToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents Param_Master_Flag As System.Windows.Forms.Label
    Friend WithEvents CustomerListView As System.Windows.Forms.ListView
End Class
