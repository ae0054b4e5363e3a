<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DenpyoDetailsForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DenpyoDetailsForm))
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.SearchBorder = New BorderContainer.BorderContainer
        Me.SearchIcon = New System.Windows.Forms.PictureBox
        Me.TextMeasureLabel = New System.Windows.Forms.Label
        Me.ProcessTimeLabel = New System.Windows.Forms.Label
        Me.BikouTextBox = New System.Windows.Forms.TextBox
        Me.TitleTextBox = New System.Windows.Forms.TextBox
        Me.CustomerNameTextBox = New System.Windows.Forms.TextBox
        Me.CustomerCodeTextBox = New System.Windows.Forms.TextBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.CustomerLabel = New System.Windows.Forms.Label
        Me.BikouLabel = New System.Windows.Forms.Label
        Me.SlipNoSeparatorLabel = New System.Windows.Forms.Label
        Me.SlipNoFromTextBox = New System.Windows.Forms.TextBox
        Me.SlipNoLabel = New System.Windows.Forms.Label
        Me.SlipNoToTextBox = New System.Windows.Forms.TextBox
        Me.SlipTypeComboBox = New System.Windows.Forms.ComboBox
        Me.DateSeparatorLabel = New System.Windows.Forms.Label
        Me.SlipTypeLabel = New System.Windows.Forms.Label
        Me.DateFromPicker = New System.Windows.Forms.DateTimePicker
        Me.DateToPicker = New System.Windows.Forms.DateTimePicker
        Me.DateLabel = New System.Windows.Forms.Label
        Me.ClearSearchButton = New CButtonLib.CButton
        Me.SearchButton = New CButtonLib.CButton
        Me.DetailImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.DetailsSplitContainer = New System.Windows.Forms.SplitContainer
        Me.CustomerListView = New System.Windows.Forms.ListView
        Me.DetailsListView = New System.Windows.Forms.ListView
        Me.DetailFooterPanel = New System.Windows.Forms.Panel
        Me.DetailSlipTypeLabel = New System.Windows.Forms.Label
        Me.DetailLineCountLabel = New System.Windows.Forms.Label
        Me.SlipTypeIcon = New System.Windows.Forms.PictureBox
        Me.DetailCreatedLabel = New System.Windows.Forms.Label
        Me.DetailUpdatedLabel = New System.Windows.Forms.Label
        Me.DetailSlipDateLabel = New System.Windows.Forms.Label
        Me.DetailCustomerLabel = New System.Windows.Forms.Label
        Me.DetailTitleLabel = New System.Windows.Forms.Label
        Me.DetailHeaderPanel = New System.Windows.Forms.Panel
        Me.DetailsCountLabel = New System.Windows.Forms.Label
        Me.DetailIcon = New System.Windows.Forms.PictureBox
        Me.DetailHeaderLabel = New System.Windows.Forms.Label
        Me.DetailLargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SearchBorder.SuspendLayout()
        CType(Me.SearchIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsSplitContainer.Panel1.SuspendLayout()
        Me.DetailsSplitContainer.Panel2.SuspendLayout()
        Me.DetailsSplitContainer.SuspendLayout()
        Me.DetailFooterPanel.SuspendLayout()
        CType(Me.SlipTypeIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailHeaderPanel.SuspendLayout()
        CType(Me.DetailIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchBorder
        '
        Me.SearchBorder.BorderDetails.HeaderDetails.ActivationMenu.Name = ""
        Me.SearchBorder.BorderDetails.HeaderDetails.BackgroundColor = "215, 227, 242"
        Me.SearchBorder.BorderDetails.HeaderDetails.Height = 25
        Me.SearchBorder.BorderDetails.HeaderDetails.MouseOverColor = "215, 227, 242"
        Me.SearchBorder.BorderDetails.HeaderDetails.ShowHider = True
        Me.SearchBorder.BorderDetails.HeaderDetails.Text = "      検索"
        Me.SearchBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SearchBorder.Controls.Add(Me.SearchIcon)
        Me.SearchBorder.Controls.Add(Me.TextMeasureLabel)
        Me.SearchBorder.Controls.Add(Me.ProcessTimeLabel)
        Me.SearchBorder.Controls.Add(Me.BikouTextBox)
        Me.SearchBorder.Controls.Add(Me.TitleTextBox)
        Me.SearchBorder.Controls.Add(Me.CustomerNameTextBox)
        Me.SearchBorder.Controls.Add(Me.CustomerCodeTextBox)
        Me.SearchBorder.Controls.Add(Me.TitleLabel)
        Me.SearchBorder.Controls.Add(Me.CustomerLabel)
        Me.SearchBorder.Controls.Add(Me.BikouLabel)
        Me.SearchBorder.Controls.Add(Me.SlipNoSeparatorLabel)
        Me.SearchBorder.Controls.Add(Me.SlipNoFromTextBox)
        Me.SearchBorder.Controls.Add(Me.SlipNoLabel)
        Me.SearchBorder.Controls.Add(Me.SlipNoToTextBox)
        Me.SearchBorder.Controls.Add(Me.SlipTypeComboBox)
        Me.SearchBorder.Controls.Add(Me.DateSeparatorLabel)
        Me.SearchBorder.Controls.Add(Me.SlipTypeLabel)
        Me.SearchBorder.Controls.Add(Me.DateFromPicker)
        Me.SearchBorder.Controls.Add(Me.DateToPicker)
        Me.SearchBorder.Controls.Add(Me.DateLabel)
        Me.SearchBorder.Controls.Add(Me.ClearSearchButton)
        Me.SearchBorder.Controls.Add(Me.SearchButton)
        Me.SearchBorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchBorder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SearchBorder.ForeColor = System.Drawing.Color.Black
        Me.SearchBorder.HeaderImage = Nothing
        Me.SearchBorder.Location = New System.Drawing.Point(0, 0)
        Me.SearchBorder.Name = "BC_Search"
        Me.SearchBorder.OpenRectangle = New System.Drawing.Rectangle(0, 0, 1190, 128)
        Me.SearchBorder.Size = New System.Drawing.Size(1190, 128)
        Me.SearchBorder.TabIndex = 101
        '
        'SearchIcon
        '
        Me.SearchIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.SearchIcon.Image = CType(resources.GetObject("PB_Search.Image"), System.Drawing.Image)
        Me.SearchIcon.Location = New System.Drawing.Point(8, 2)
        Me.SearchIcon.Name = "PB_Search"
        Me.SearchIcon.Size = New System.Drawing.Size(22, 22)
        Me.SearchIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SearchIcon.TabIndex = 93
        Me.SearchIcon.TabStop = False
        '
        'TextMeasureLabel
        '
        Me.TextMeasureLabel.AutoSize = True
        Me.TextMeasureLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMeasureLabel.Location = New System.Drawing.Point(1021, 98)
        Me.TextMeasureLabel.Name = "lbl_forStringSizeGet"
        Me.TextMeasureLabel.Size = New System.Drawing.Size(141, 15)
        Me.TextMeasureLabel.TabIndex = 92
        Me.TextMeasureLabel.Text = "文字列サイズ取得用"
        Me.TextMeasureLabel.Visible = False
        '
        'ProcessTimeLabel
        '
        Me.ProcessTimeLabel.Location = New System.Drawing.Point(1021, 59)
        Me.ProcessTimeLabel.Name = "lbl_ProcTime"
        Me.ProcessTimeLabel.Size = New System.Drawing.Size(140, 26)
        Me.ProcessTimeLabel.TabIndex = 36
        Me.ProcessTimeLabel.Visible = False
        '
        'BikouTextBox
        '
        Me.BikouTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BikouTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.BikouTextBox.Location = New System.Drawing.Point(526, 90)
        Me.BikouTextBox.Name = "txt_Bikou"
        Me.BikouTextBox.Size = New System.Drawing.Size(326, 22)
        Me.BikouTextBox.TabIndex = 8
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TitleTextBox.Location = New System.Drawing.Point(526, 64)
        Me.TitleTextBox.Name = "txt_Title"
        Me.TitleTextBox.Size = New System.Drawing.Size(326, 22)
        Me.TitleTextBox.TabIndex = 7
        '
        'CustomerNameTextBox
        '
        Me.CustomerNameTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerNameTextBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CustomerNameTextBox.Location = New System.Drawing.Point(609, 38)
        Me.CustomerNameTextBox.Name = "txt_TokuisakiName"
        Me.CustomerNameTextBox.Size = New System.Drawing.Size(243, 22)
        Me.CustomerNameTextBox.TabIndex = 6
        '
        'CustomerCodeTextBox
        '
        Me.CustomerCodeTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerCodeTextBox.Location = New System.Drawing.Point(526, 38)
        Me.CustomerCodeTextBox.Name = "txt_TokuisakiCode"
        Me.CustomerCodeTextBox.Size = New System.Drawing.Size(77, 22)
        Me.CustomerCodeTextBox.TabIndex = 5
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(427, 63)
        Me.TitleLabel.Name = "lbl_Title"
        Me.TitleLabel.Size = New System.Drawing.Size(94, 24)
        Me.TitleLabel.TabIndex = 35
        Me.TitleLabel.Text = "件名"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CustomerLabel
        '
        Me.CustomerLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.CustomerLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomerLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerLabel.Location = New System.Drawing.Point(427, 37)
        Me.CustomerLabel.Name = "lbl_Tokuisaki"
        Me.CustomerLabel.Size = New System.Drawing.Size(94, 24)
        Me.CustomerLabel.TabIndex = 34
        Me.CustomerLabel.Text = "得意先"
        Me.CustomerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BikouLabel
        '
        Me.BikouLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.BikouLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BikouLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BikouLabel.Location = New System.Drawing.Point(427, 89)
        Me.BikouLabel.Name = "lbl_Bikou"
        Me.BikouLabel.Size = New System.Drawing.Size(94, 24)
        Me.BikouLabel.TabIndex = 33
        Me.BikouLabel.Text = "備考"
        Me.BikouLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlipNoSeparatorLabel
        '
        Me.SlipNoSeparatorLabel.BackColor = System.Drawing.Color.Transparent
        Me.SlipNoSeparatorLabel.Location = New System.Drawing.Point(258, 63)
        Me.SlipNoSeparatorLabel.Name = "lbl_DenNo_Etc"
        Me.SlipNoSeparatorLabel.Size = New System.Drawing.Size(27, 25)
        Me.SlipNoSeparatorLabel.TabIndex = 32
        Me.SlipNoSeparatorLabel.Text = "～"
        Me.SlipNoSeparatorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlipNoFromTextBox
        '
        Me.SlipNoFromTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SlipNoFromTextBox.Location = New System.Drawing.Point(120, 64)
        Me.SlipNoFromTextBox.Name = "txt_DenNo_From"
        Me.SlipNoFromTextBox.Size = New System.Drawing.Size(132, 22)
        Me.SlipNoFromTextBox.TabIndex = 1
        '
        'SlipNoLabel
        '
        Me.SlipNoLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.SlipNoLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SlipNoLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SlipNoLabel.Location = New System.Drawing.Point(21, 63)
        Me.SlipNoLabel.Name = "lbl_DenNo"
        Me.SlipNoLabel.Size = New System.Drawing.Size(94, 24)
        Me.SlipNoLabel.TabIndex = 31
        Me.SlipNoLabel.Text = "伝票番号"
        Me.SlipNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlipNoToTextBox
        '
        Me.SlipNoToTextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SlipNoToTextBox.Location = New System.Drawing.Point(287, 64)
        Me.SlipNoToTextBox.Name = "txt_DenNo_To"
        Me.SlipNoToTextBox.Size = New System.Drawing.Size(133, 22)
        Me.SlipNoToTextBox.TabIndex = 2
        '
        'SlipTypeComboBox
        '
        Me.SlipTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SlipTypeComboBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SlipTypeComboBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SlipTypeComboBox.FormattingEnabled = True
        Me.SlipTypeComboBox.Location = New System.Drawing.Point(120, 38)
        Me.SlipTypeComboBox.Name = "cmb_PaperType"
        Me.SlipTypeComboBox.Size = New System.Drawing.Size(132, 23)
        Me.SlipTypeComboBox.TabIndex = 0
        '
        'DateSeparatorLabel
        '
        Me.DateSeparatorLabel.BackColor = System.Drawing.Color.Transparent
        Me.DateSeparatorLabel.Location = New System.Drawing.Point(258, 90)
        Me.DateSeparatorLabel.Name = "lbl_Date_Etc"
        Me.DateSeparatorLabel.Size = New System.Drawing.Size(27, 25)
        Me.DateSeparatorLabel.TabIndex = 30
        Me.DateSeparatorLabel.Text = "～"
        Me.DateSeparatorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlipTypeLabel
        '
        Me.SlipTypeLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.SlipTypeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SlipTypeLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SlipTypeLabel.Location = New System.Drawing.Point(21, 37)
        Me.SlipTypeLabel.Name = "lbl_DenType"
        Me.SlipTypeLabel.Size = New System.Drawing.Size(94, 24)
        Me.SlipTypeLabel.TabIndex = 29
        Me.SlipTypeLabel.Text = "伝票種"
        Me.SlipTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateFromPicker
        '
        Me.DateFromPicker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateFromPicker.Location = New System.Drawing.Point(120, 90)
        Me.DateFromPicker.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateFromPicker.Name = "txt_Date_From"
        Me.DateFromPicker.Size = New System.Drawing.Size(132, 22)
        Me.DateFromPicker.TabIndex = 3
        '
        'DateToPicker
        '
        Me.DateToPicker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateToPicker.Location = New System.Drawing.Point(287, 90)
        Me.DateToPicker.Name = "txt_Date_To"
        Me.DateToPicker.Size = New System.Drawing.Size(133, 22)
        Me.DateToPicker.TabIndex = 4
        '
        'DateLabel
        '
        Me.DateLabel.BackColor = System.Drawing.Color.LemonChiffon
        Me.DateLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateLabel.Location = New System.Drawing.Point(21, 89)
        Me.DateLabel.Name = "lbl_DenDate"
        Me.DateLabel.Size = New System.Drawing.Size(94, 24)
        Me.DateLabel.TabIndex = 24
        Me.DateLabel.Text = "伝票日付"
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClearSearchButton
        '
        Me.ClearSearchButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ClearSearchButton.CenterPtTracker = DesignerRectTracker1
        CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        CBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.ClearSearchButton.ColorFillBlend = CBlendItems1
        Me.ClearSearchButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.ClearSearchButton.Corners.All = CType(9, Short)
        Me.ClearSearchButton.Corners.LowerLeft = CType(9, Short)
        Me.ClearSearchButton.Corners.LowerRight = CType(9, Short)
        Me.ClearSearchButton.Corners.UpperLeft = CType(9, Short)
        Me.ClearSearchButton.Corners.UpperRight = CType(9, Short)
        Me.ClearSearchButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.ClearSearchButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ClearSearchButton.FocalPoints.CenterPtX = 0.5083333!
        Me.ClearSearchButton.FocalPoints.CenterPtY = 0.3928571!
        Me.ClearSearchButton.FocalPoints.FocusPtX = 0.0!
        Me.ClearSearchButton.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ClearSearchButton.FocusPtTracker = DesignerRectTracker2
        Me.ClearSearchButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ClearSearchButton.ForeColor = System.Drawing.Color.Black
        Me.ClearSearchButton.Image = Nothing
        Me.ClearSearchButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClearSearchButton.ImageIndex = 0
        Me.ClearSearchButton.ImageSize = New System.Drawing.Size(16, 16)
        Me.ClearSearchButton.Location = New System.Drawing.Point(863, 87)
        Me.ClearSearchButton.Name = "btn_SearchClear"
        Me.ClearSearchButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.ClearSearchButton.SideImage = Nothing
        Me.ClearSearchButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ClearSearchButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.ClearSearchButton.Size = New System.Drawing.Size(120, 28)
        Me.ClearSearchButton.TabIndex = 10
        Me.ClearSearchButton.TabStop = False
        Me.ClearSearchButton.Text = "条件クリア"
        Me.ClearSearchButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClearSearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ClearSearchButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.ClearSearchButton.TextShadowShow = False
        Me.ClearSearchButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ClearSearchButton.UseMnemonic = True
        '
        'SearchButton
        '
        Me.SearchButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.SearchButton.CenterPtTracker = DesignerRectTracker3
        CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        CBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.SearchButton.ColorFillBlend = CBlendItems2
        Me.SearchButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.SearchButton.Corners.All = CType(9, Short)
        Me.SearchButton.Corners.LowerLeft = CType(9, Short)
        Me.SearchButton.Corners.LowerRight = CType(9, Short)
        Me.SearchButton.Corners.UpperLeft = CType(9, Short)
        Me.SearchButton.Corners.UpperRight = CType(9, Short)
        Me.SearchButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.SearchButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SearchButton.FocalPoints.CenterPtX = 0.4672131!
        Me.SearchButton.FocalPoints.CenterPtY = 0.53125!
        Me.SearchButton.FocalPoints.FocusPtX = 0.0!
        Me.SearchButton.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.SearchButton.FocusPtTracker = DesignerRectTracker4
        Me.SearchButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SearchButton.ForeColor = System.Drawing.Color.Black
        Me.SearchButton.Image = CType(resources.GetObject("btn_Search.Image"), System.Drawing.Image)
        Me.SearchButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SearchButton.ImageIndex = 0
        Me.SearchButton.ImageSize = New System.Drawing.Size(16, 16)
        Me.SearchButton.Location = New System.Drawing.Point(863, 53)
        Me.SearchButton.Name = "btn_Search"
        Me.SearchButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.SearchButton.SideImage = Nothing
        Me.SearchButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SearchButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.SearchButton.Size = New System.Drawing.Size(120, 28)
        Me.SearchButton.TabIndex = 9
        Me.SearchButton.Text = "検索"
        Me.SearchButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.SearchButton.TextShadowShow = False
        Me.SearchButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.SearchButton.UseMnemonic = True
        '
        'DetailImageList
        '
        Me.DetailImageList.ImageStream = CType(resources.GetObject("IL_Detail.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.DetailImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.DetailImageList.Images.SetKeyName(0, "document_m_22.png")
        Me.DetailImageList.Images.SetKeyName(1, "document_n_22.png")
        Me.DetailImageList.Images.SetKeyName(2, "document_s_22.png")
        '
        'DetailsSplitContainer
        '
        Me.DetailsSplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailsSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.DetailsSplitContainer.Location = New System.Drawing.Point(0, 156)
        Me.DetailsSplitContainer.Name = "SC_Details"
        '
        'DetailsSplitContainer.Panel1
        '
        Me.DetailsSplitContainer.Panel1.Controls.Add(Me.CustomerListView)
        '
        'DetailsSplitContainer.Panel2
        '
        Me.DetailsSplitContainer.Panel2.Controls.Add(Me.DetailsListView)
        Me.DetailsSplitContainer.Size = New System.Drawing.Size(1190, 360)
        Me.DetailsSplitContainer.SplitterDistance = 250
        Me.DetailsSplitContainer.TabIndex = 107
        '
        'CustomerListView
        '
        Me.CustomerListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomerListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomerListView.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerListView.FullRowSelect = True
        Me.CustomerListView.GridLines = True
        Me.CustomerListView.HideSelection = False
        Me.CustomerListView.Location = New System.Drawing.Point(0, 0)
        Me.CustomerListView.MultiSelect = False
        Me.CustomerListView.Name = "LV_Tokuisaki"
        Me.CustomerListView.OwnerDraw = True
        Me.CustomerListView.Size = New System.Drawing.Size(248, 358)
        Me.CustomerListView.SmallImageList = Me.DetailImageList
        Me.CustomerListView.TabIndex = 0
        Me.CustomerListView.UseCompatibleStateImageBehavior = False
        Me.CustomerListView.View = System.Windows.Forms.View.Details
        '
        'DetailsListView
        '
        Me.DetailsListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.DetailsListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailsListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsListView.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailsListView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailsListView.FullRowSelect = True
        Me.DetailsListView.GridLines = True
        Me.DetailsListView.HideSelection = False
        Me.DetailsListView.Location = New System.Drawing.Point(0, 0)
        Me.DetailsListView.MultiSelect = False
        Me.DetailsListView.Name = "LV_Details"
        Me.DetailsListView.OwnerDraw = True
        Me.DetailsListView.Size = New System.Drawing.Size(934, 358)
        Me.DetailsListView.SmallImageList = Me.DetailImageList
        Me.DetailsListView.TabIndex = 2
        Me.DetailsListView.UseCompatibleStateImageBehavior = False
        Me.DetailsListView.View = System.Windows.Forms.View.Details
        '
        'DetailFooterPanel
        '
        Me.DetailFooterPanel.BackColor = System.Drawing.Color.AliceBlue
        Me.DetailFooterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailFooterPanel.Controls.Add(Me.DetailSlipTypeLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DetailLineCountLabel)
        Me.DetailFooterPanel.Controls.Add(Me.SlipTypeIcon)
        Me.DetailFooterPanel.Controls.Add(Me.DetailCreatedLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DetailUpdatedLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DetailSlipDateLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DetailCustomerLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DetailTitleLabel)
        Me.DetailFooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DetailFooterPanel.Location = New System.Drawing.Point(0, 516)
        Me.DetailFooterPanel.Name = "pnl_DetailFooter"
        Me.DetailFooterPanel.Size = New System.Drawing.Size(1190, 60)
        Me.DetailFooterPanel.TabIndex = 106
        '
        'DetailSlipTypeLabel
        '
        Me.DetailSlipTypeLabel.AutoSize = True
        Me.DetailSlipTypeLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailSlipTypeLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailSlipTypeLabel.Location = New System.Drawing.Point(76, 28)
        Me.DetailSlipTypeLabel.Name = "lbl_Detail_Densyu"
        Me.DetailSlipTypeLabel.Size = New System.Drawing.Size(97, 15)
        Me.DetailSlipTypeLabel.TabIndex = 7
        Me.DetailSlipTypeLabel.Text = "1234567890"
        Me.DetailSlipTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailLineCountLabel
        '
        Me.DetailLineCountLabel.AutoSize = True
        Me.DetailLineCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailLineCountLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailLineCountLabel.Location = New System.Drawing.Point(450, 10)
        Me.DetailLineCountLabel.Name = "lbl_Detail_MeisaiCount"
        Me.DetailLineCountLabel.Size = New System.Drawing.Size(187, 15)
        Me.DetailLineCountLabel.TabIndex = 6
        Me.DetailLineCountLabel.Text = "12345678901234567890"
        Me.DetailLineCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlipTypeIcon
        '
        Me.SlipTypeIcon.Location = New System.Drawing.Point(22, 13)
        Me.SlipTypeIcon.Name = "PB_Densyu"
        Me.SlipTypeIcon.Size = New System.Drawing.Size(32, 32)
        Me.SlipTypeIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SlipTypeIcon.TabIndex = 5
        Me.SlipTypeIcon.TabStop = False
        '
        'DetailCreatedLabel
        '
        Me.DetailCreatedLabel.AutoSize = True
        Me.DetailCreatedLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailCreatedLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailCreatedLabel.Location = New System.Drawing.Point(665, 10)
        Me.DetailCreatedLabel.Name = "lbl_Detail_CreateDate"
        Me.DetailCreatedLabel.Size = New System.Drawing.Size(187, 15)
        Me.DetailCreatedLabel.TabIndex = 4
        Me.DetailCreatedLabel.Text = "12345678901234567890"
        Me.DetailCreatedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailUpdatedLabel
        '
        Me.DetailUpdatedLabel.AutoSize = True
        Me.DetailUpdatedLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailUpdatedLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailUpdatedLabel.Location = New System.Drawing.Point(665, 29)
        Me.DetailUpdatedLabel.Name = "lbl_Detail_UpdateDate"
        Me.DetailUpdatedLabel.Size = New System.Drawing.Size(187, 15)
        Me.DetailUpdatedLabel.TabIndex = 3
        Me.DetailUpdatedLabel.Text = "12345678901234567890"
        Me.DetailUpdatedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailSlipDateLabel
        '
        Me.DetailSlipDateLabel.AutoSize = True
        Me.DetailSlipDateLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailSlipDateLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailSlipDateLabel.Location = New System.Drawing.Point(222, 29)
        Me.DetailSlipDateLabel.Name = "lbl_Detail_DenpyoDate"
        Me.DetailSlipDateLabel.Size = New System.Drawing.Size(187, 15)
        Me.DetailSlipDateLabel.TabIndex = 2
        Me.DetailSlipDateLabel.Text = "12345678901234567890"
        Me.DetailSlipDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailCustomerLabel
        '
        Me.DetailCustomerLabel.AutoSize = True
        Me.DetailCustomerLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailCustomerLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DetailCustomerLabel.Location = New System.Drawing.Point(222, 10)
        Me.DetailCustomerLabel.Name = "lbl_Detail_Tokuisaki"
        Me.DetailCustomerLabel.Size = New System.Drawing.Size(187, 15)
        Me.DetailCustomerLabel.TabIndex = 1
        Me.DetailCustomerLabel.Text = "12345678901234567890"
        Me.DetailCustomerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailTitleLabel
        '
        Me.DetailTitleLabel.AutoSize = True
        Me.DetailTitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailTitleLabel.Location = New System.Drawing.Point(76, 10)
        Me.DetailTitleLabel.Name = "lbl_Detail_Title"
        Me.DetailTitleLabel.Size = New System.Drawing.Size(0, 15)
        Me.DetailTitleLabel.TabIndex = 0
        Me.DetailTitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailHeaderPanel
        '
        Me.DetailHeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.DetailHeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailHeaderPanel.Controls.Add(Me.DetailsCountLabel)
        Me.DetailHeaderPanel.Controls.Add(Me.DetailIcon)
        Me.DetailHeaderPanel.Controls.Add(Me.DetailHeaderLabel)
        Me.DetailHeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DetailHeaderPanel.Location = New System.Drawing.Point(0, 128)
        Me.DetailHeaderPanel.Name = "pnl_Detail_Header"
        Me.DetailHeaderPanel.Size = New System.Drawing.Size(1190, 28)
        Me.DetailHeaderPanel.TabIndex = 108
        '
        'DetailsCountLabel
        '
        Me.DetailsCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailsCountLabel.Location = New System.Drawing.Point(124, 2)
        Me.DetailsCountLabel.Name = "lbl_DetalsCount"
        Me.DetailsCountLabel.Size = New System.Drawing.Size(234, 21)
        Me.DetailsCountLabel.TabIndex = 95
        Me.DetailsCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailIcon
        '
        Me.DetailIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.DetailIcon.Image = CType(resources.GetObject("PB_Detail.Image"), System.Drawing.Image)
        Me.DetailIcon.Location = New System.Drawing.Point(8, 2)
        Me.DetailIcon.Name = "PB_Detail"
        Me.DetailIcon.Size = New System.Drawing.Size(22, 22)
        Me.DetailIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DetailIcon.TabIndex = 94
        Me.DetailIcon.TabStop = False
        '
        'DetailHeaderLabel
        '
        Me.DetailHeaderLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailHeaderLabel.Location = New System.Drawing.Point(28, 2)
        Me.DetailHeaderLabel.Name = "lbl_Detail_Header"
        Me.DetailHeaderLabel.Size = New System.Drawing.Size(90, 21)
        Me.DetailHeaderLabel.TabIndex = 0
        Me.DetailHeaderLabel.Text = "一覧表示"
        Me.DetailHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailLargeImageList
        '
        Me.DetailLargeImageList.ImageStream = CType(resources.GetObject("IL_Detail_32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.DetailLargeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.DetailLargeImageList.Images.SetKeyName(0, "document_m.png")
        Me.DetailLargeImageList.Images.SetKeyName(1, "document_n.png")
        Me.DetailLargeImageList.Images.SetKeyName(2, "document_s.png")
        '
        'LeftImageList
        '
        Me.LeftImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.LeftImageList.ImageSize = New System.Drawing.Size(1, 22)
        Me.LeftImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'frm_01_DenpyoDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.DetailsSplitContainer)
        Me.Controls.Add(Me.DetailHeaderPanel)
        Me.Controls.Add(Me.DetailFooterPanel)
        Me.Controls.Add(Me.SearchBorder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_01_DenpyoDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "伝票一覧"
        Me.SearchBorder.ResumeLayout(False)
        Me.SearchBorder.PerformLayout()
        CType(Me.SearchIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsSplitContainer.Panel1.ResumeLayout(False)
        Me.DetailsSplitContainer.Panel2.ResumeLayout(False)
        Me.DetailsSplitContainer.ResumeLayout(False)
        Me.DetailFooterPanel.ResumeLayout(False)
        Me.DetailFooterPanel.PerformLayout()
        CType(Me.SlipTypeIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailHeaderPanel.ResumeLayout(False)
        CType(Me.DetailIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchBorder As BorderContainer.BorderContainer
    Friend WithEvents BikouTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CustomerNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CustomerCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents CustomerLabel As System.Windows.Forms.Label
    Friend WithEvents BikouLabel As System.Windows.Forms.Label
    Friend WithEvents SlipNoSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents SlipNoFromTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlipNoLabel As System.Windows.Forms.Label
    Friend WithEvents SlipNoToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlipTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DateSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents SlipTypeLabel As System.Windows.Forms.Label
    Friend WithEvents DateFromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateToPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents ClearSearchButton As CButtonLib.CButton
    Friend WithEvents SearchButton As CButtonLib.CButton
    Friend WithEvents DetailImageList As System.Windows.Forms.ImageList
    Friend WithEvents ProcessTimeLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents DetailFooterPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailSlipTypeLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLineCountLabel As System.Windows.Forms.Label
    Friend WithEvents SlipTypeIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DetailCreatedLabel As System.Windows.Forms.Label
    Friend WithEvents DetailUpdatedLabel As System.Windows.Forms.Label
    Friend WithEvents DetailSlipDateLabel As System.Windows.Forms.Label
    Friend WithEvents DetailCustomerLabel As System.Windows.Forms.Label
    Friend WithEvents DetailTitleLabel As System.Windows.Forms.Label
    Friend WithEvents DetailHeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsListView As System.Windows.Forms.ListView
    Friend WithEvents TextMeasureLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLargeImageList As System.Windows.Forms.ImageList
    Friend WithEvents CustomerListView As System.Windows.Forms.ListView
    Friend WithEvents LeftImageList As System.Windows.Forms.ImageList
    Friend WithEvents SearchIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DetailIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DetailsCountLabel As System.Windows.Forms.Label
End Class
