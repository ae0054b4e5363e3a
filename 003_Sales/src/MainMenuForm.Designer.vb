<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenuForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenuForm))
        Dim cBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker11 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker12 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker13 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker14 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker15 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker16 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker17 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems9 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker18 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker19 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems10 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker20 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker21 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems11 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker22 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker23 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems12 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker24 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker25 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems13 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker26 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker27 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems14 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker28 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker29 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems15 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker30 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim DesignerRectTracker31 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Dim cBlendItems16 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems
        Dim DesignerRectTracker32 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker
        Me.DetailFooterPanel = New System.Windows.Forms.Panel
        Me.ItemCountLabel = New System.Windows.Forms.Label
        Me.DirectorNameLabel = New System.Windows.Forms.Label
        Me.TokuisakiCountLabel = New System.Windows.Forms.Label
        Me.DenpyoIconBox = New System.Windows.Forms.PictureBox
        Me.CreateDateLabel = New System.Windows.Forms.Label
        Me.UpdateDateLabel = New System.Windows.Forms.Label
        Me.DenpyoCountLabel = New System.Windows.Forms.Label
        Me.CompanyNameLabel = New System.Windows.Forms.Label
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.RightPanel = New System.Windows.Forms.Panel
        Me.QuitButton = New CButtonLib.CButton
        Me.CompanyInfoButton = New CButtonLib.CButton
        Me.DbUtilButton = New CButtonLib.CButton
        Me.ToolsPanel = New System.Windows.Forms.Panel
        Me.ToolsLabel = New System.Windows.Forms.Label
        Me.ToolsIconBox = New System.Windows.Forms.PictureBox
        Me.DepositButton = New CButtonLib.CButton
        Me.DaySalesDetailButton = New CButtonLib.CButton
        Me.DaySalesSummaryButton = New CButtonLib.CButton
        Me.CustomerSalesSummaryButton = New CButtonLib.CButton
        Me.SummaryPanel = New System.Windows.Forms.Panel
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.SummaryIconBox = New System.Windows.Forms.PictureBox
        Me.ViewItemButton = New CButtonLib.CButton
        Me.ViewCustomerButton = New CButtonLib.CButton
        Me.ViewDenpyoButton = New CButtonLib.CButton
        Me.ViewPanel = New System.Windows.Forms.Panel
        Me.ViewLabel = New System.Windows.Forms.Label
        Me.ViewIconBox = New System.Windows.Forms.PictureBox
        Me.NewItemSetButton = New CButtonLib.CButton
        Me.NewItemSingleButton = New CButtonLib.CButton
        Me.NewCustomerButton = New CButtonLib.CButton
        Me.NewInvoiceButton = New CButtonLib.CButton
        Me.NewDeliveryButton = New CButtonLib.CButton
        Me.NewQuotationButton = New CButtonLib.CButton
        Me.NewPanel = New System.Windows.Forms.Panel
        Me.NewLabel = New System.Windows.Forms.Label
        Me.NewIconBox = New System.Windows.Forms.PictureBox
        Me.ShapeContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.ToolsPanelRectangle = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.NewRectangleShape = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ToolTip = New Ai.Control.ToolTip
        Me.IconImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.DetailFooterPanel.SuspendLayout()
        CType(Me.DenpyoIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.ToolsPanel.SuspendLayout()
        CType(Me.ToolsIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SummaryPanel.SuspendLayout()
        CType(Me.SummaryIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ViewPanel.SuspendLayout()
        CType(Me.ViewIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NewPanel.SuspendLayout()
        CType(Me.NewIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DetailFooterPanel
        '
        Me.DetailFooterPanel.BackColor = System.Drawing.Color.AliceBlue
        Me.DetailFooterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailFooterPanel.Controls.Add(Me.ItemCountLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DirectorNameLabel)
        Me.DetailFooterPanel.Controls.Add(Me.TokuisakiCountLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DenpyoIconBox)
        Me.DetailFooterPanel.Controls.Add(Me.CreateDateLabel)
        Me.DetailFooterPanel.Controls.Add(Me.UpdateDateLabel)
        Me.DetailFooterPanel.Controls.Add(Me.DenpyoCountLabel)
        Me.DetailFooterPanel.Controls.Add(Me.CompanyNameLabel)
        Me.DetailFooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DetailFooterPanel.Location = New System.Drawing.Point(0, 502)
        Me.DetailFooterPanel.Name = "pnl_DetailFooter"
        Me.DetailFooterPanel.Size = New System.Drawing.Size(1099, 60)
        Me.DetailFooterPanel.TabIndex = 4
        '
        'ItemCountLabel
        '
        Me.ItemCountLabel.AutoSize = True
        Me.ItemCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemCountLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ItemCountLabel.Location = New System.Drawing.Point(673, 29)
        Me.ItemCountLabel.Name = "lbl_Detail_ItemCount"
        Me.ItemCountLabel.Size = New System.Drawing.Size(187, 15)
        Me.ItemCountLabel.TabIndex = 8
        Me.ItemCountLabel.Text = "12345678901234567890"
        Me.ItemCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DirectorNameLabel
        '
        Me.DirectorNameLabel.AutoSize = True
        Me.DirectorNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DirectorNameLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DirectorNameLabel.Location = New System.Drawing.Point(76, 28)
        Me.DirectorNameLabel.Name = "lbl_DirectorName"
        Me.DirectorNameLabel.Size = New System.Drawing.Size(97, 15)
        Me.DirectorNameLabel.TabIndex = 7
        Me.DirectorNameLabel.Text = "1234567890"
        Me.DirectorNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TokuisakiCountLabel
        '
        Me.TokuisakiCountLabel.AutoSize = True
        Me.TokuisakiCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TokuisakiCountLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TokuisakiCountLabel.Location = New System.Drawing.Point(673, 10)
        Me.TokuisakiCountLabel.Name = "lbl_Detail_TokuisakiCount"
        Me.TokuisakiCountLabel.Size = New System.Drawing.Size(187, 15)
        Me.TokuisakiCountLabel.TabIndex = 6
        Me.TokuisakiCountLabel.Text = "12345678901234567890"
        Me.TokuisakiCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DenpyoIconBox
        '
        Me.DenpyoIconBox.Location = New System.Drawing.Point(22, 13)
        Me.DenpyoIconBox.Name = "PB_Densyu"
        Me.DenpyoIconBox.Size = New System.Drawing.Size(32, 32)
        Me.DenpyoIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DenpyoIconBox.TabIndex = 5
        Me.DenpyoIconBox.TabStop = False
        '
        'CreateDateLabel
        '
        Me.CreateDateLabel.AutoSize = True
        Me.CreateDateLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CreateDateLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CreateDateLabel.Location = New System.Drawing.Point(967, 10)
        Me.CreateDateLabel.Name = "lbl_Detail_CreateDate"
        Me.CreateDateLabel.Size = New System.Drawing.Size(187, 15)
        Me.CreateDateLabel.TabIndex = 4
        Me.CreateDateLabel.Text = "12345678901234567890"
        Me.CreateDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CreateDateLabel.Visible = False
        '
        'UpdateDateLabel
        '
        Me.UpdateDateLabel.AutoSize = True
        Me.UpdateDateLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UpdateDateLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.UpdateDateLabel.Location = New System.Drawing.Point(967, 29)
        Me.UpdateDateLabel.Name = "lbl_Detail_UpdateDate"
        Me.UpdateDateLabel.Size = New System.Drawing.Size(187, 15)
        Me.UpdateDateLabel.TabIndex = 3
        Me.UpdateDateLabel.Text = "12345678901234567890"
        Me.UpdateDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UpdateDateLabel.Visible = False
        '
        'DenpyoCountLabel
        '
        Me.DenpyoCountLabel.AutoSize = True
        Me.DenpyoCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DenpyoCountLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.DenpyoCountLabel.Location = New System.Drawing.Point(445, 10)
        Me.DenpyoCountLabel.Name = "lbl_Detail_DenpyoCount"
        Me.DenpyoCountLabel.Size = New System.Drawing.Size(187, 15)
        Me.DenpyoCountLabel.TabIndex = 1
        Me.DenpyoCountLabel.Text = "12345678901234567890"
        Me.DenpyoCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyNameLabel
        '
        Me.CompanyNameLabel.AutoSize = True
        Me.CompanyNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CompanyNameLabel.Location = New System.Drawing.Point(76, 10)
        Me.CompanyNameLabel.Name = "lbl_Detail_CompanyName"
        Me.CompanyNameLabel.Size = New System.Drawing.Size(187, 15)
        Me.CompanyNameLabel.TabIndex = 0
        Me.CompanyNameLabel.Text = "12345678901234567890"
        Me.CompanyNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.RightPanel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "pnl_Header"
        Me.HeaderPanel.Size = New System.Drawing.Size(1099, 502)
        Me.HeaderPanel.TabIndex = 5
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.QuitButton)
        Me.RightPanel.Controls.Add(Me.CompanyInfoButton)
        Me.RightPanel.Controls.Add(Me.DbUtilButton)
        Me.RightPanel.Controls.Add(Me.ToolsPanel)
        Me.RightPanel.Controls.Add(Me.DepositButton)
        Me.RightPanel.Controls.Add(Me.DaySalesDetailButton)
        Me.RightPanel.Controls.Add(Me.DaySalesSummaryButton)
        Me.RightPanel.Controls.Add(Me.CustomerSalesSummaryButton)
        Me.RightPanel.Controls.Add(Me.SummaryPanel)
        Me.RightPanel.Controls.Add(Me.ViewItemButton)
        Me.RightPanel.Controls.Add(Me.ViewCustomerButton)
        Me.RightPanel.Controls.Add(Me.ViewDenpyoButton)
        Me.RightPanel.Controls.Add(Me.ViewPanel)
        Me.RightPanel.Controls.Add(Me.NewItemSetButton)
        Me.RightPanel.Controls.Add(Me.NewItemSingleButton)
        Me.RightPanel.Controls.Add(Me.NewCustomerButton)
        Me.RightPanel.Controls.Add(Me.NewInvoiceButton)
        Me.RightPanel.Controls.Add(Me.NewDeliveryButton)
        Me.RightPanel.Controls.Add(Me.NewQuotationButton)
        Me.RightPanel.Controls.Add(Me.NewPanel)
        Me.RightPanel.Controls.Add(Me.ShapeContainer)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightPanel.Name = "pnl_Right"
        Me.RightPanel.Size = New System.Drawing.Size(1097, 500)
        Me.RightPanel.TabIndex = 1
        '
        'QuitButton
        '
        Me.QuitButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.QuitButton.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems1.iPoint = New Single() {0.0!, 1.0!}
        Me.QuitButton.ColorFillBlend = cBlendItems1
        Me.QuitButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.QuitButton.Corners.All = CType(9, Short)
        Me.QuitButton.Corners.LowerLeft = CType(9, Short)
        Me.QuitButton.Corners.LowerRight = CType(9, Short)
        Me.QuitButton.Corners.UpperLeft = CType(9, Short)
        Me.QuitButton.Corners.UpperRight = CType(9, Short)
        Me.QuitButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.QuitButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.QuitButton.FocalPoints.CenterPtX = 0.5!
        Me.QuitButton.FocalPoints.CenterPtY = 0.5!
        Me.QuitButton.FocalPoints.FocusPtX = 0!
        Me.QuitButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.QuitButton.FocusPtTracker = DesignerRectTracker2
        Me.QuitButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.QuitButton.ForeColor = System.Drawing.Color.Black
        Me.QuitButton.Image = CType(resources.GetObject("btn_Quit.Image"), System.Drawing.Image)
        Me.QuitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.QuitButton.ImageIndex = 0
        Me.QuitButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.QuitButton.Location = New System.Drawing.Point(689, 424)
        Me.QuitButton.Name = "btn_Quit"
        Me.QuitButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.QuitButton.SideImage = Nothing
        Me.QuitButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.QuitButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.QuitButton.Size = New System.Drawing.Size(212, 49)
        Me.QuitButton.TabIndex = 45
        Me.QuitButton.TabStop = False
        Me.QuitButton.Text = "システム終了"
        Me.QuitButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.QuitButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.QuitButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.QuitButton.TextShadowShow = False
        Me.QuitButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.QuitButton.UseMnemonic = True
        '
        'CompanyInfoButton
        '
        Me.CompanyInfoButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CompanyInfoButton.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems2.iPoint = New Single() {0.0!, 1.0!}
        Me.CompanyInfoButton.ColorFillBlend = cBlendItems2
        Me.CompanyInfoButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CompanyInfoButton.Corners.All = CType(9, Short)
        Me.CompanyInfoButton.Corners.LowerLeft = CType(9, Short)
        Me.CompanyInfoButton.Corners.LowerRight = CType(9, Short)
        Me.CompanyInfoButton.Corners.UpperLeft = CType(9, Short)
        Me.CompanyInfoButton.Corners.UpperRight = CType(9, Short)
        Me.CompanyInfoButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.CompanyInfoButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CompanyInfoButton.FocalPoints.CenterPtX = 0.4848485!
        Me.CompanyInfoButton.FocalPoints.CenterPtY = 0.4897959!
        Me.CompanyInfoButton.FocalPoints.FocusPtX = 0!
        Me.CompanyInfoButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CompanyInfoButton.FocusPtTracker = DesignerRectTracker4
        Me.CompanyInfoButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CompanyInfoButton.ForeColor = System.Drawing.Color.Black
        Me.CompanyInfoButton.Image = CType(resources.GetObject("btn_Options.Image"), System.Drawing.Image)
        Me.CompanyInfoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CompanyInfoButton.ImageIndex = 0
        Me.CompanyInfoButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.CompanyInfoButton.Location = New System.Drawing.Point(253, 424)
        Me.CompanyInfoButton.Name = "btn_Options"
        Me.CompanyInfoButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CompanyInfoButton.SideImage = Nothing
        Me.CompanyInfoButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CompanyInfoButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CompanyInfoButton.Size = New System.Drawing.Size(212, 49)
        Me.CompanyInfoButton.TabIndex = 44
        Me.CompanyInfoButton.TabStop = False
        Me.CompanyInfoButton.Text = "自社情報"
        Me.CompanyInfoButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CompanyInfoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CompanyInfoButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.CompanyInfoButton.TextShadowShow = False
        Me.CompanyInfoButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.CompanyInfoButton.UseMnemonic = True
        '
        'DbUtilButton
        '
        Me.DbUtilButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DbUtilButton.CenterPtTracker = DesignerRectTracker5
        cBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems3.iPoint = New Single() {0.0!, 1.0!}
        Me.DbUtilButton.ColorFillBlend = cBlendItems3
        Me.DbUtilButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.DbUtilButton.Corners.All = CType(9, Short)
        Me.DbUtilButton.Corners.LowerLeft = CType(9, Short)
        Me.DbUtilButton.Corners.LowerRight = CType(9, Short)
        Me.DbUtilButton.Corners.UpperLeft = CType(9, Short)
        Me.DbUtilButton.Corners.UpperRight = CType(9, Short)
        Me.DbUtilButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.DbUtilButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DbUtilButton.FocalPoints.CenterPtX = 0.4761905!
        Me.DbUtilButton.FocalPoints.CenterPtY = 0.5714286!
        Me.DbUtilButton.FocalPoints.FocusPtX = 0!
        Me.DbUtilButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DbUtilButton.FocusPtTracker = DesignerRectTracker6
        Me.DbUtilButton.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DbUtilButton.ForeColor = System.Drawing.Color.Black
        Me.DbUtilButton.Image = CType(resources.GetObject("btn_DB_Util.Image"), System.Drawing.Image)
        Me.DbUtilButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DbUtilButton.ImageIndex = 0
        Me.DbUtilButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.DbUtilButton.Location = New System.Drawing.Point(35, 424)
        Me.DbUtilButton.Name = "btn_DB_Util"
        Me.DbUtilButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.DbUtilButton.SideImage = Nothing
        Me.DbUtilButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DbUtilButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.DbUtilButton.Size = New System.Drawing.Size(212, 49)
        Me.DbUtilButton.TabIndex = 43
        Me.DbUtilButton.TabStop = False
        Me.DbUtilButton.Text = "データベースユーティリティ"
        Me.DbUtilButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DbUtilButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DbUtilButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.DbUtilButton.TextShadowShow = False
        Me.DbUtilButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.DbUtilButton.UseMnemonic = True
        '
        'ToolsPanel
        '
        Me.ToolsPanel.Controls.Add(Me.ToolsLabel)
        Me.ToolsPanel.Controls.Add(Me.ToolsIconBox)
        Me.ToolsPanel.Location = New System.Drawing.Point(32, 385)
        Me.ToolsPanel.Name = "Panel4"
        Me.ToolsPanel.Size = New System.Drawing.Size(116, 39)
        Me.ToolsPanel.TabIndex = 42
        '
        'ToolsLabel
        '
        Me.ToolsLabel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolsLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ToolsLabel.Location = New System.Drawing.Point(39, 4)
        Me.ToolsLabel.Name = "Label2"
        Me.ToolsLabel.Size = New System.Drawing.Size(66, 30)
        Me.ToolsLabel.TabIndex = 8
        Me.ToolsLabel.Text = "ツール"
        Me.ToolsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolsIconBox
        '
        Me.ToolsIconBox.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.ToolsIconBox.Location = New System.Drawing.Point(3, 3)
        Me.ToolsIconBox.Name = "PictureBox4"
        Me.ToolsIconBox.Size = New System.Drawing.Size(32, 32)
        Me.ToolsIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ToolsIconBox.TabIndex = 7
        Me.ToolsIconBox.TabStop = False
        '
        'DepositButton
        '
        Me.DepositButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DepositButton.CenterPtTracker = DesignerRectTracker7
        cBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems4.iPoint = New Single() {0.0!, 1.0!}
        Me.DepositButton.ColorFillBlend = cBlendItems4
        Me.DepositButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.DepositButton.Corners.All = CType(9, Short)
        Me.DepositButton.Corners.LowerLeft = CType(9, Short)
        Me.DepositButton.Corners.LowerRight = CType(9, Short)
        Me.DepositButton.Corners.UpperLeft = CType(9, Short)
        Me.DepositButton.Corners.UpperRight = CType(9, Short)
        Me.DepositButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.DepositButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DepositButton.FocalPoints.CenterPtX = 0.4935065!
        Me.DepositButton.FocalPoints.CenterPtY = 0.5510204!
        Me.DepositButton.FocalPoints.FocusPtX = 0!
        Me.DepositButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DepositButton.FocusPtTracker = DesignerRectTracker8
        Me.DepositButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DepositButton.ForeColor = System.Drawing.Color.Black
        Me.DepositButton.Image = CType(resources.GetObject("btn_Nyukin.Image"), System.Drawing.Image)
        Me.DepositButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DepositButton.ImageIndex = 0
        Me.DepositButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.DepositButton.Location = New System.Drawing.Point(689, 318)
        Me.DepositButton.Name = "btn_Nyukin"
        Me.DepositButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.DepositButton.SideImage = Nothing
        Me.DepositButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DepositButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.DepositButton.Size = New System.Drawing.Size(212, 49)
        Me.DepositButton.TabIndex = 41
        Me.DepositButton.TabStop = False
        Me.DepositButton.Text = "入金確認表"
        Me.DepositButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DepositButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DepositButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.DepositButton.TextShadowShow = False
        Me.DepositButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.DepositButton.UseMnemonic = True
        '
        'DaySalesDetailButton
        '
        Me.DaySalesDetailButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DaySalesDetailButton.CenterPtTracker = DesignerRectTracker9
        cBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems5.iPoint = New Single() {0.0!, 1.0!}
        Me.DaySalesDetailButton.ColorFillBlend = cBlendItems5
        Me.DaySalesDetailButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.DaySalesDetailButton.Corners.All = CType(9, Short)
        Me.DaySalesDetailButton.Corners.LowerLeft = CType(9, Short)
        Me.DaySalesDetailButton.Corners.LowerRight = CType(9, Short)
        Me.DaySalesDetailButton.Corners.UpperLeft = CType(9, Short)
        Me.DaySalesDetailButton.Corners.UpperRight = CType(9, Short)
        Me.DaySalesDetailButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.DaySalesDetailButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DaySalesDetailButton.FocalPoints.CenterPtX = 0.4632035!
        Me.DaySalesDetailButton.FocalPoints.CenterPtY = 0.5306122!
        Me.DaySalesDetailButton.FocalPoints.FocusPtX = 0!
        Me.DaySalesDetailButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DaySalesDetailButton.FocusPtTracker = DesignerRectTracker10
        Me.DaySalesDetailButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DaySalesDetailButton.ForeColor = System.Drawing.Color.Black
        Me.DaySalesDetailButton.Image = CType(resources.GetObject("btn_Sum_DayDenpyoUriSum_1.Image"), System.Drawing.Image)
        Me.DaySalesDetailButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DaySalesDetailButton.ImageIndex = 0
        Me.DaySalesDetailButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.DaySalesDetailButton.Location = New System.Drawing.Point(471, 318)
        Me.DaySalesDetailButton.Name = "btn_Sum_DayDenpyoUriSum_1"
        Me.DaySalesDetailButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.DaySalesDetailButton.SideImage = Nothing
        Me.DaySalesDetailButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DaySalesDetailButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.DaySalesDetailButton.Size = New System.Drawing.Size(212, 49)
        Me.DaySalesDetailButton.TabIndex = 40
        Me.DaySalesDetailButton.TabStop = False
        Me.DaySalesDetailButton.Text = "日別売上明細表"
        Me.DaySalesDetailButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DaySalesDetailButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DaySalesDetailButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.DaySalesDetailButton.TextShadowShow = False
        Me.DaySalesDetailButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.DaySalesDetailButton.UseMnemonic = True
        '
        'DaySalesSummaryButton
        '
        Me.DaySalesSummaryButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DaySalesSummaryButton.CenterPtTracker = DesignerRectTracker11
        cBlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems6.iPoint = New Single() {0.0!, 1.0!}
        Me.DaySalesSummaryButton.ColorFillBlend = cBlendItems6
        Me.DaySalesSummaryButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.DaySalesSummaryButton.Corners.All = CType(9, Short)
        Me.DaySalesSummaryButton.Corners.LowerLeft = CType(9, Short)
        Me.DaySalesSummaryButton.Corners.LowerRight = CType(9, Short)
        Me.DaySalesSummaryButton.Corners.UpperLeft = CType(9, Short)
        Me.DaySalesSummaryButton.Corners.UpperRight = CType(9, Short)
        Me.DaySalesSummaryButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.DaySalesSummaryButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DaySalesSummaryButton.FocalPoints.CenterPtX = 0!
        Me.DaySalesSummaryButton.FocalPoints.CenterPtY = 1.0!
        Me.DaySalesSummaryButton.FocalPoints.FocusPtX = 0!
        Me.DaySalesSummaryButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.DaySalesSummaryButton.FocusPtTracker = DesignerRectTracker12
        Me.DaySalesSummaryButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DaySalesSummaryButton.ForeColor = System.Drawing.Color.Black
        Me.DaySalesSummaryButton.Image = CType(resources.GetObject("btn_Sum_DayUriSum_1.Image"), System.Drawing.Image)
        Me.DaySalesSummaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DaySalesSummaryButton.ImageIndex = 0
        Me.DaySalesSummaryButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.DaySalesSummaryButton.Location = New System.Drawing.Point(253, 318)
        Me.DaySalesSummaryButton.Name = "btn_Sum_DayUriSum_1"
        Me.DaySalesSummaryButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.DaySalesSummaryButton.SideImage = Nothing
        Me.DaySalesSummaryButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DaySalesSummaryButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.DaySalesSummaryButton.Size = New System.Drawing.Size(212, 49)
        Me.DaySalesSummaryButton.TabIndex = 39
        Me.DaySalesSummaryButton.TabStop = False
        Me.DaySalesSummaryButton.Text = "日別売上集計表"
        Me.DaySalesSummaryButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DaySalesSummaryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DaySalesSummaryButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.DaySalesSummaryButton.TextShadowShow = False
        Me.DaySalesSummaryButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.DaySalesSummaryButton.UseMnemonic = True
        '
        'CustomerSalesSummaryButton
        '
        Me.CustomerSalesSummaryButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CustomerSalesSummaryButton.CenterPtTracker = DesignerRectTracker13
        cBlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems7.iPoint = New Single() {0.0!, 1.0!}
        Me.CustomerSalesSummaryButton.ColorFillBlend = cBlendItems7
        Me.CustomerSalesSummaryButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.CustomerSalesSummaryButton.Corners.All = CType(9, Short)
        Me.CustomerSalesSummaryButton.Corners.LowerLeft = CType(9, Short)
        Me.CustomerSalesSummaryButton.Corners.LowerRight = CType(9, Short)
        Me.CustomerSalesSummaryButton.Corners.UpperLeft = CType(9, Short)
        Me.CustomerSalesSummaryButton.Corners.UpperRight = CType(9, Short)
        Me.CustomerSalesSummaryButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.CustomerSalesSummaryButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CustomerSalesSummaryButton.FocalPoints.CenterPtX = 0.4761905!
        Me.CustomerSalesSummaryButton.FocalPoints.CenterPtY = 0.5714286!
        Me.CustomerSalesSummaryButton.FocalPoints.FocusPtX = 0!
        Me.CustomerSalesSummaryButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.CustomerSalesSummaryButton.FocusPtTracker = DesignerRectTracker14
        Me.CustomerSalesSummaryButton.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerSalesSummaryButton.ForeColor = System.Drawing.Color.Black
        Me.CustomerSalesSummaryButton.Image = CType(resources.GetObject("btn_Sum_TokuisakiUriSum_1.Image"), System.Drawing.Image)
        Me.CustomerSalesSummaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CustomerSalesSummaryButton.ImageIndex = 0
        Me.CustomerSalesSummaryButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.CustomerSalesSummaryButton.Location = New System.Drawing.Point(35, 318)
        Me.CustomerSalesSummaryButton.Name = "btn_Sum_TokuisakiUriSum_1"
        Me.CustomerSalesSummaryButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.CustomerSalesSummaryButton.SideImage = Nothing
        Me.CustomerSalesSummaryButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CustomerSalesSummaryButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.CustomerSalesSummaryButton.Size = New System.Drawing.Size(212, 49)
        Me.CustomerSalesSummaryButton.TabIndex = 38
        Me.CustomerSalesSummaryButton.TabStop = False
        Me.CustomerSalesSummaryButton.Text = "得意先別売上集計表"
        Me.CustomerSalesSummaryButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CustomerSalesSummaryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CustomerSalesSummaryButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.CustomerSalesSummaryButton.TextShadowShow = False
        Me.CustomerSalesSummaryButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.CustomerSalesSummaryButton.UseMnemonic = True
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.SummaryLabel)
        Me.SummaryPanel.Controls.Add(Me.SummaryIconBox)
        Me.SummaryPanel.Location = New System.Drawing.Point(32, 279)
        Me.SummaryPanel.Name = "Panel3"
        Me.SummaryPanel.Size = New System.Drawing.Size(128, 39)
        Me.SummaryPanel.TabIndex = 37
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SummaryLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SummaryLabel.Location = New System.Drawing.Point(39, 4)
        Me.SummaryLabel.Name = "Label1"
        Me.SummaryLabel.Size = New System.Drawing.Size(77, 30)
        Me.SummaryLabel.TabIndex = 8
        Me.SummaryLabel.Text = "集計表"
        Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SummaryIconBox
        '
        Me.SummaryIconBox.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.SummaryIconBox.Location = New System.Drawing.Point(3, 3)
        Me.SummaryIconBox.Name = "PictureBox3"
        Me.SummaryIconBox.Size = New System.Drawing.Size(32, 32)
        Me.SummaryIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SummaryIconBox.TabIndex = 7
        Me.SummaryIconBox.TabStop = False
        '
        'ViewItemButton
        '
        Me.ViewItemButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker15.IsActive = False
        DesignerRectTracker15.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker15.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewItemButton.CenterPtTracker = DesignerRectTracker15
        cBlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems8.iPoint = New Single() {0.0!, 1.0!}
        Me.ViewItemButton.ColorFillBlend = cBlendItems8
        Me.ViewItemButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.ViewItemButton.Corners.All = CType(9, Short)
        Me.ViewItemButton.Corners.LowerLeft = CType(9, Short)
        Me.ViewItemButton.Corners.LowerRight = CType(9, Short)
        Me.ViewItemButton.Corners.UpperLeft = CType(9, Short)
        Me.ViewItemButton.Corners.UpperRight = CType(9, Short)
        Me.ViewItemButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.ViewItemButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ViewItemButton.FocalPoints.CenterPtX = 0.4848485!
        Me.ViewItemButton.FocalPoints.CenterPtY = 0.4897959!
        Me.ViewItemButton.FocalPoints.FocusPtX = 0!
        Me.ViewItemButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker16.IsActive = False
        DesignerRectTracker16.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker16.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewItemButton.FocusPtTracker = DesignerRectTracker16
        Me.ViewItemButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ViewItemButton.ForeColor = System.Drawing.Color.Black
        Me.ViewItemButton.Image = CType(resources.GetObject("btn_View_Item.Image"), System.Drawing.Image)
        Me.ViewItemButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewItemButton.ImageIndex = 0
        Me.ViewItemButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.ViewItemButton.Location = New System.Drawing.Point(471, 210)
        Me.ViewItemButton.Name = "btn_View_Item"
        Me.ViewItemButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.ViewItemButton.SideImage = Nothing
        Me.ViewItemButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewItemButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.ViewItemButton.Size = New System.Drawing.Size(212, 49)
        Me.ViewItemButton.TabIndex = 36
        Me.ViewItemButton.TabStop = False
        Me.ViewItemButton.Text = "商品一覧"
        Me.ViewItemButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewItemButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewItemButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.ViewItemButton.TextShadowShow = False
        Me.ViewItemButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ViewItemButton.UseMnemonic = True
        '
        'ViewCustomerButton
        '
        Me.ViewCustomerButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker17.IsActive = False
        DesignerRectTracker17.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker17.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewCustomerButton.CenterPtTracker = DesignerRectTracker17
        cBlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems9.iPoint = New Single() {0.0!, 1.0!}
        Me.ViewCustomerButton.ColorFillBlend = cBlendItems9
        Me.ViewCustomerButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.ViewCustomerButton.Corners.All = CType(9, Short)
        Me.ViewCustomerButton.Corners.LowerLeft = CType(9, Short)
        Me.ViewCustomerButton.Corners.LowerRight = CType(9, Short)
        Me.ViewCustomerButton.Corners.UpperLeft = CType(9, Short)
        Me.ViewCustomerButton.Corners.UpperRight = CType(9, Short)
        Me.ViewCustomerButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.ViewCustomerButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ViewCustomerButton.FocalPoints.CenterPtX = 0.4848485!
        Me.ViewCustomerButton.FocalPoints.CenterPtY = 0.4897959!
        Me.ViewCustomerButton.FocalPoints.FocusPtX = 0!
        Me.ViewCustomerButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker18.IsActive = False
        DesignerRectTracker18.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker18.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewCustomerButton.FocusPtTracker = DesignerRectTracker18
        Me.ViewCustomerButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ViewCustomerButton.ForeColor = System.Drawing.Color.Black
        Me.ViewCustomerButton.Image = CType(resources.GetObject("btn_View_Tokuisaki.Image"), System.Drawing.Image)
        Me.ViewCustomerButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewCustomerButton.ImageIndex = 0
        Me.ViewCustomerButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.ViewCustomerButton.Location = New System.Drawing.Point(253, 210)
        Me.ViewCustomerButton.Name = "btn_View_Tokuisaki"
        Me.ViewCustomerButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.ViewCustomerButton.SideImage = Nothing
        Me.ViewCustomerButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewCustomerButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.ViewCustomerButton.Size = New System.Drawing.Size(212, 49)
        Me.ViewCustomerButton.TabIndex = 35
        Me.ViewCustomerButton.TabStop = False
        Me.ViewCustomerButton.Text = "得意先一覧"
        Me.ViewCustomerButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewCustomerButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewCustomerButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.ViewCustomerButton.TextShadowShow = False
        Me.ViewCustomerButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ViewCustomerButton.UseMnemonic = True
        '
        'ViewDenpyoButton
        '
        Me.ViewDenpyoButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker19.IsActive = False
        DesignerRectTracker19.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker19.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewDenpyoButton.CenterPtTracker = DesignerRectTracker19
        cBlendItems10.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems10.iPoint = New Single() {0.0!, 1.0!}
        Me.ViewDenpyoButton.ColorFillBlend = cBlendItems10
        Me.ViewDenpyoButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.ViewDenpyoButton.Corners.All = CType(9, Short)
        Me.ViewDenpyoButton.Corners.LowerLeft = CType(9, Short)
        Me.ViewDenpyoButton.Corners.LowerRight = CType(9, Short)
        Me.ViewDenpyoButton.Corners.UpperLeft = CType(9, Short)
        Me.ViewDenpyoButton.Corners.UpperRight = CType(9, Short)
        Me.ViewDenpyoButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.ViewDenpyoButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ViewDenpyoButton.FocalPoints.CenterPtX = 0.4978355!
        Me.ViewDenpyoButton.FocalPoints.CenterPtY = 0.4081633!
        Me.ViewDenpyoButton.FocalPoints.FocusPtX = 0!
        Me.ViewDenpyoButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker20.IsActive = False
        DesignerRectTracker20.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker20.TrackerRectangle"), System.Drawing.RectangleF)
        Me.ViewDenpyoButton.FocusPtTracker = DesignerRectTracker20
        Me.ViewDenpyoButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ViewDenpyoButton.ForeColor = System.Drawing.Color.Black
        Me.ViewDenpyoButton.Image = CType(resources.GetObject("btn_View_Denpyo.Image"), System.Drawing.Image)
        Me.ViewDenpyoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewDenpyoButton.ImageIndex = 0
        Me.ViewDenpyoButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.ViewDenpyoButton.Location = New System.Drawing.Point(35, 210)
        Me.ViewDenpyoButton.Name = "btn_View_Denpyo"
        Me.ViewDenpyoButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.ViewDenpyoButton.SideImage = Nothing
        Me.ViewDenpyoButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewDenpyoButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.ViewDenpyoButton.Size = New System.Drawing.Size(212, 49)
        Me.ViewDenpyoButton.TabIndex = 34
        Me.ViewDenpyoButton.TabStop = False
        Me.ViewDenpyoButton.Text = "伝票一覧"
        Me.ViewDenpyoButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ViewDenpyoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ViewDenpyoButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.ViewDenpyoButton.TextShadowShow = False
        Me.ViewDenpyoButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.ViewDenpyoButton.UseMnemonic = True
        '
        'ViewPanel
        '
        Me.ViewPanel.Controls.Add(Me.ViewLabel)
        Me.ViewPanel.Controls.Add(Me.ViewIconBox)
        Me.ViewPanel.Location = New System.Drawing.Point(32, 171)
        Me.ViewPanel.Name = "Panel2"
        Me.ViewPanel.Size = New System.Drawing.Size(150, 39)
        Me.ViewPanel.TabIndex = 33
        '
        'ViewLabel
        '
        Me.ViewLabel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ViewLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ViewLabel.Location = New System.Drawing.Point(39, 4)
        Me.ViewLabel.Name = "lbl_View"
        Me.ViewLabel.Size = New System.Drawing.Size(89, 30)
        Me.ViewLabel.TabIndex = 8
        Me.ViewLabel.Text = "一覧表示"
        Me.ViewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ViewIconBox
        '
        Me.ViewIconBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.ViewIconBox.Location = New System.Drawing.Point(3, 3)
        Me.ViewIconBox.Name = "PictureBox2"
        Me.ViewIconBox.Size = New System.Drawing.Size(32, 32)
        Me.ViewIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ViewIconBox.TabIndex = 7
        Me.ViewIconBox.TabStop = False
        '
        'NewItemSetButton
        '
        Me.NewItemSetButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker21.IsActive = False
        DesignerRectTracker21.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker21.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewItemSetButton.CenterPtTracker = DesignerRectTracker21
        cBlendItems11.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems11.iPoint = New Single() {0.0!, 1.0!}
        Me.NewItemSetButton.ColorFillBlend = cBlendItems11
        Me.NewItemSetButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewItemSetButton.Corners.All = CType(9, Short)
        Me.NewItemSetButton.Corners.LowerLeft = CType(9, Short)
        Me.NewItemSetButton.Corners.LowerRight = CType(9, Short)
        Me.NewItemSetButton.Corners.UpperLeft = CType(9, Short)
        Me.NewItemSetButton.Corners.UpperRight = CType(9, Short)
        Me.NewItemSetButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewItemSetButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewItemSetButton.FocalPoints.CenterPtX = 0.4848485!
        Me.NewItemSetButton.FocalPoints.CenterPtY = 0.4897959!
        Me.NewItemSetButton.FocalPoints.FocusPtX = 0!
        Me.NewItemSetButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker22.IsActive = False
        DesignerRectTracker22.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker22.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewItemSetButton.FocusPtTracker = DesignerRectTracker22
        Me.NewItemSetButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewItemSetButton.ForeColor = System.Drawing.Color.Black
        Me.NewItemSetButton.Image = CType(resources.GetObject("btn_New_Item_Set.Image"), System.Drawing.Image)
        Me.NewItemSetButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewItemSetButton.ImageIndex = 0
        Me.NewItemSetButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewItemSetButton.Location = New System.Drawing.Point(471, 101)
        Me.NewItemSetButton.Name = "btn_New_Item_Set"
        Me.NewItemSetButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewItemSetButton.SideImage = Nothing
        Me.NewItemSetButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewItemSetButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewItemSetButton.Size = New System.Drawing.Size(212, 49)
        Me.NewItemSetButton.TabIndex = 32
        Me.NewItemSetButton.TabStop = False
        Me.NewItemSetButton.Text = "商品(セット)"
        Me.NewItemSetButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewItemSetButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewItemSetButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewItemSetButton.TextShadowShow = False
        Me.NewItemSetButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewItemSetButton.UseMnemonic = True
        '
        'NewItemSingleButton
        '
        Me.NewItemSingleButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker23.IsActive = False
        DesignerRectTracker23.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker23.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewItemSingleButton.CenterPtTracker = DesignerRectTracker23
        cBlendItems12.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems12.iPoint = New Single() {0.0!, 1.0!}
        Me.NewItemSingleButton.ColorFillBlend = cBlendItems12
        Me.NewItemSingleButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewItemSingleButton.Corners.All = CType(9, Short)
        Me.NewItemSingleButton.Corners.LowerLeft = CType(9, Short)
        Me.NewItemSingleButton.Corners.LowerRight = CType(9, Short)
        Me.NewItemSingleButton.Corners.UpperLeft = CType(9, Short)
        Me.NewItemSingleButton.Corners.UpperRight = CType(9, Short)
        Me.NewItemSingleButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewItemSingleButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewItemSingleButton.FocalPoints.CenterPtX = 0.2122642!
        Me.NewItemSingleButton.FocalPoints.CenterPtY = 0.6530612!
        Me.NewItemSingleButton.FocalPoints.FocusPtX = 0!
        Me.NewItemSingleButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker24.IsActive = False
        DesignerRectTracker24.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker24.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewItemSingleButton.FocusPtTracker = DesignerRectTracker24
        Me.NewItemSingleButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewItemSingleButton.ForeColor = System.Drawing.Color.Black
        Me.NewItemSingleButton.Image = CType(resources.GetObject("btn_New_Item_Soro.Image"), System.Drawing.Image)
        Me.NewItemSingleButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewItemSingleButton.ImageIndex = 0
        Me.NewItemSingleButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewItemSingleButton.Location = New System.Drawing.Point(253, 101)
        Me.NewItemSingleButton.Name = "btn_New_Item_Soro"
        Me.NewItemSingleButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewItemSingleButton.SideImage = Nothing
        Me.NewItemSingleButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewItemSingleButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewItemSingleButton.Size = New System.Drawing.Size(212, 49)
        Me.NewItemSingleButton.TabIndex = 31
        Me.NewItemSingleButton.TabStop = False
        Me.NewItemSingleButton.Text = "商品(単品)"
        Me.NewItemSingleButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewItemSingleButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewItemSingleButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewItemSingleButton.TextShadowShow = False
        Me.NewItemSingleButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewItemSingleButton.UseMnemonic = True
        '
        'NewCustomerButton
        '
        Me.NewCustomerButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker25.IsActive = False
        DesignerRectTracker25.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker25.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewCustomerButton.CenterPtTracker = DesignerRectTracker25
        cBlendItems13.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems13.iPoint = New Single() {0.0!, 1.0!}
        Me.NewCustomerButton.ColorFillBlend = cBlendItems13
        Me.NewCustomerButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewCustomerButton.Corners.All = CType(9, Short)
        Me.NewCustomerButton.Corners.LowerLeft = CType(9, Short)
        Me.NewCustomerButton.Corners.LowerRight = CType(9, Short)
        Me.NewCustomerButton.Corners.UpperLeft = CType(9, Short)
        Me.NewCustomerButton.Corners.UpperRight = CType(9, Short)
        Me.NewCustomerButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewCustomerButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewCustomerButton.FocalPoints.CenterPtX = 0.4848485!
        Me.NewCustomerButton.FocalPoints.CenterPtY = 0.4897959!
        Me.NewCustomerButton.FocalPoints.FocusPtX = 0!
        Me.NewCustomerButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker26.IsActive = False
        DesignerRectTracker26.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker26.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewCustomerButton.FocusPtTracker = DesignerRectTracker26
        Me.NewCustomerButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewCustomerButton.ForeColor = System.Drawing.Color.Black
        Me.NewCustomerButton.Image = CType(resources.GetObject("btn_New_Tokuisaki.Image"), System.Drawing.Image)
        Me.NewCustomerButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewCustomerButton.ImageIndex = 0
        Me.NewCustomerButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewCustomerButton.Location = New System.Drawing.Point(35, 101)
        Me.NewCustomerButton.Name = "btn_New_Tokuisaki"
        Me.NewCustomerButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewCustomerButton.SideImage = Nothing
        Me.NewCustomerButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewCustomerButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewCustomerButton.Size = New System.Drawing.Size(212, 49)
        Me.NewCustomerButton.TabIndex = 30
        Me.NewCustomerButton.TabStop = False
        Me.NewCustomerButton.Text = "得意先"
        Me.NewCustomerButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewCustomerButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewCustomerButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewCustomerButton.TextShadowShow = False
        Me.NewCustomerButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewCustomerButton.UseMnemonic = True
        '
        'NewInvoiceButton
        '
        Me.NewInvoiceButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker27.IsActive = False
        DesignerRectTracker27.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker27.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewInvoiceButton.CenterPtTracker = DesignerRectTracker27
        cBlendItems14.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems14.iPoint = New Single() {0.0!, 1.0!}
        Me.NewInvoiceButton.ColorFillBlend = cBlendItems14
        Me.NewInvoiceButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewInvoiceButton.Corners.All = CType(9, Short)
        Me.NewInvoiceButton.Corners.LowerLeft = CType(9, Short)
        Me.NewInvoiceButton.Corners.LowerRight = CType(9, Short)
        Me.NewInvoiceButton.Corners.UpperLeft = CType(9, Short)
        Me.NewInvoiceButton.Corners.UpperRight = CType(9, Short)
        Me.NewInvoiceButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewInvoiceButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewInvoiceButton.FocalPoints.CenterPtX = 0.4848485!
        Me.NewInvoiceButton.FocalPoints.CenterPtY = 0.4897959!
        Me.NewInvoiceButton.FocalPoints.FocusPtX = 0!
        Me.NewInvoiceButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker28.IsActive = False
        DesignerRectTracker28.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker28.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewInvoiceButton.FocusPtTracker = DesignerRectTracker28
        Me.NewInvoiceButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewInvoiceButton.ForeColor = System.Drawing.Color.Black
        Me.NewInvoiceButton.Image = CType(resources.GetObject("btn_New_Seikyu.Image"), System.Drawing.Image)
        Me.NewInvoiceButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewInvoiceButton.ImageIndex = 0
        Me.NewInvoiceButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewInvoiceButton.Location = New System.Drawing.Point(471, 46)
        Me.NewInvoiceButton.Name = "btn_New_Seikyu"
        Me.NewInvoiceButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewInvoiceButton.SideImage = Nothing
        Me.NewInvoiceButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewInvoiceButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewInvoiceButton.Size = New System.Drawing.Size(212, 49)
        Me.NewInvoiceButton.TabIndex = 29
        Me.NewInvoiceButton.TabStop = False
        Me.NewInvoiceButton.Text = "請求書"
        Me.NewInvoiceButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewInvoiceButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewInvoiceButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewInvoiceButton.TextShadowShow = False
        Me.NewInvoiceButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewInvoiceButton.UseMnemonic = True
        '
        'NewDeliveryButton
        '
        Me.NewDeliveryButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker29.IsActive = False
        DesignerRectTracker29.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker29.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewDeliveryButton.CenterPtTracker = DesignerRectTracker29
        cBlendItems15.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems15.iPoint = New Single() {0.0!, 1.0!}
        Me.NewDeliveryButton.ColorFillBlend = cBlendItems15
        Me.NewDeliveryButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewDeliveryButton.Corners.All = CType(9, Short)
        Me.NewDeliveryButton.Corners.LowerLeft = CType(9, Short)
        Me.NewDeliveryButton.Corners.LowerRight = CType(9, Short)
        Me.NewDeliveryButton.Corners.UpperLeft = CType(9, Short)
        Me.NewDeliveryButton.Corners.UpperRight = CType(9, Short)
        Me.NewDeliveryButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewDeliveryButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewDeliveryButton.FocalPoints.CenterPtX = 0.4891775!
        Me.NewDeliveryButton.FocalPoints.CenterPtY = 0.5714286!
        Me.NewDeliveryButton.FocalPoints.FocusPtX = 0!
        Me.NewDeliveryButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker30.IsActive = False
        DesignerRectTracker30.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker30.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewDeliveryButton.FocusPtTracker = DesignerRectTracker30
        Me.NewDeliveryButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewDeliveryButton.ForeColor = System.Drawing.Color.Black
        Me.NewDeliveryButton.Image = CType(resources.GetObject("btn_New_Nouhin.Image"), System.Drawing.Image)
        Me.NewDeliveryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewDeliveryButton.ImageIndex = 0
        Me.NewDeliveryButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewDeliveryButton.Location = New System.Drawing.Point(253, 46)
        Me.NewDeliveryButton.Name = "btn_New_Nouhin"
        Me.NewDeliveryButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewDeliveryButton.SideImage = Nothing
        Me.NewDeliveryButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewDeliveryButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewDeliveryButton.Size = New System.Drawing.Size(212, 49)
        Me.NewDeliveryButton.TabIndex = 28
        Me.NewDeliveryButton.TabStop = False
        Me.NewDeliveryButton.Text = "納品書"
        Me.NewDeliveryButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewDeliveryButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewDeliveryButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewDeliveryButton.TextShadowShow = False
        Me.NewDeliveryButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewDeliveryButton.UseMnemonic = True
        '
        'NewQuotationButton
        '
        Me.NewQuotationButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DesignerRectTracker31.IsActive = False
        DesignerRectTracker31.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker31.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewQuotationButton.CenterPtTracker = DesignerRectTracker31
        cBlendItems16.iColor = New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
        cBlendItems16.iPoint = New Single() {0.0!, 1.0!}
        Me.NewQuotationButton.ColorFillBlend = cBlendItems16
        Me.NewQuotationButton.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.NewQuotationButton.Corners.All = CType(9, Short)
        Me.NewQuotationButton.Corners.LowerLeft = CType(9, Short)
        Me.NewQuotationButton.Corners.LowerRight = CType(9, Short)
        Me.NewQuotationButton.Corners.UpperLeft = CType(9, Short)
        Me.NewQuotationButton.Corners.UpperRight = CType(9, Short)
        Me.NewQuotationButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
        Me.NewQuotationButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NewQuotationButton.FocalPoints.CenterPtX = 0.4805195!
        Me.NewQuotationButton.FocalPoints.CenterPtY = 0.5102041!
        Me.NewQuotationButton.FocalPoints.FocusPtX = 0!
        Me.NewQuotationButton.FocalPoints.FocusPtY = 0!
        DesignerRectTracker32.IsActive = False
        DesignerRectTracker32.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker32.TrackerRectangle"), System.Drawing.RectangleF)
        Me.NewQuotationButton.FocusPtTracker = DesignerRectTracker32
        Me.NewQuotationButton.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewQuotationButton.ForeColor = System.Drawing.Color.Black
        Me.NewQuotationButton.Image = CType(resources.GetObject("btn_New_Mitumori.Image"), System.Drawing.Image)
        Me.NewQuotationButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewQuotationButton.ImageIndex = 0
        Me.NewQuotationButton.ImageSize = New System.Drawing.Size(32, 32)
        Me.NewQuotationButton.Location = New System.Drawing.Point(35, 46)
        Me.NewQuotationButton.Name = "btn_New_Mitumori"
        Me.NewQuotationButton.Shape = CButtonLib.CButton.eShape.Rectangle
        Me.NewQuotationButton.SideImage = Nothing
        Me.NewQuotationButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewQuotationButton.SideImageSize = New System.Drawing.Size(48, 48)
        Me.NewQuotationButton.Size = New System.Drawing.Size(212, 49)
        Me.NewQuotationButton.TabIndex = 27
        Me.NewQuotationButton.TabStop = False
        Me.NewQuotationButton.Text = "見積書"
        Me.NewQuotationButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NewQuotationButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewQuotationButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
        Me.NewQuotationButton.TextShadowShow = False
        Me.NewQuotationButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.NewQuotationButton.UseMnemonic = True
        '
        'NewPanel
        '
        Me.NewPanel.Controls.Add(Me.NewLabel)
        Me.NewPanel.Controls.Add(Me.NewIconBox)
        Me.NewPanel.Location = New System.Drawing.Point(32, 7)
        Me.NewPanel.Name = "Panel1"
        Me.NewPanel.Size = New System.Drawing.Size(150, 39)
        Me.NewPanel.TabIndex = 9
        '
        'NewLabel
        '
        Me.NewLabel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NewLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.NewLabel.Location = New System.Drawing.Point(39, 4)
        Me.NewLabel.Name = "lbl_New"
        Me.NewLabel.Size = New System.Drawing.Size(89, 30)
        Me.NewLabel.TabIndex = 8
        Me.NewLabel.Text = "新規作成"
        Me.NewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewIconBox
        '
        Me.NewIconBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.NewIconBox.Location = New System.Drawing.Point(3, 3)
        Me.NewIconBox.Name = "PictureBox1"
        Me.NewIconBox.Size = New System.Drawing.Size(32, 32)
        Me.NewIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NewIconBox.TabIndex = 7
        Me.NewIconBox.TabStop = False
        '
        'ShapeContainer
        '
        Me.ShapeContainer.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer.Name = "ShapeContainer1"
        Me.ShapeContainer.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ToolsPanelRectangle, Me.RectangleShape2, Me.RectangleShape1, Me.NewRectangleShape})
        Me.ShapeContainer.Size = New System.Drawing.Size(1097, 500)
        Me.ShapeContainer.TabIndex = 8
        Me.ShapeContainer.TabStop = False
        '
        'ToolsPanelRectangle
        '
        Me.ToolsPanelRectangle.BorderColor = System.Drawing.Color.DarkGray
        Me.ToolsPanelRectangle.BorderWidth = 2
        Me.ToolsPanelRectangle.CornerRadius = 10
        Me.ToolsPanelRectangle.Location = New System.Drawing.Point(13, 406)
        Me.ToolsPanelRectangle.Name = "RectangleShape3"
        Me.ToolsPanelRectangle.Size = New System.Drawing.Size(469, 83)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.Color.DarkGray
        Me.RectangleShape2.BorderWidth = 2
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(15, 298)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(902, 83)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.DarkGray
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(16, 188)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(682, 86)
        '
        'NewRectangleShape
        '
        Me.NewRectangleShape.BorderColor = System.Drawing.Color.DarkGray
        Me.NewRectangleShape.BorderWidth = 2
        Me.NewRectangleShape.CornerRadius = 10
        Me.NewRectangleShape.Location = New System.Drawing.Point(15, 25)
        Me.NewRectangleShape.Name = "RS_New"
        Me.NewRectangleShape.Size = New System.Drawing.Size(682, 142)
        '
        'ToolTip
        '
        '
        'IconImageList
        '
        Me.IconImageList.ImageStream = CType(resources.GetObject("IL_Detail.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconImageList.TransparentColor = System.Drawing.Color.Black
        Me.IconImageList.Images.SetKeyName(0, "Home_32.png")
        '
        'MainMenuForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1099, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.DetailFooterPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_00_Menu"
        Me.Text = "メニュー"
        Me.DetailFooterPanel.ResumeLayout(False)
        Me.DetailFooterPanel.PerformLayout()
        CType(Me.DenpyoIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.ToolsPanel.ResumeLayout(False)
        CType(Me.ToolsIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryPanel.ResumeLayout(False)
        CType(Me.SummaryIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ViewPanel.ResumeLayout(False)
        CType(Me.ViewIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NewPanel.ResumeLayout(False)
        CType(Me.NewIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DetailFooterPanel As System.Windows.Forms.Panel
    Friend WithEvents ItemCountLabel As System.Windows.Forms.Label
    Friend WithEvents DirectorNameLabel As System.Windows.Forms.Label
    Friend WithEvents TokuisakiCountLabel As System.Windows.Forms.Label
    Friend WithEvents DenpyoIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents CreateDateLabel As System.Windows.Forms.Label
    Friend WithEvents UpdateDateLabel As System.Windows.Forms.Label
    Friend WithEvents DenpyoCountLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyNameLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolTip As Ai.Control.ToolTip
    Friend WithEvents NewPanel As System.Windows.Forms.Panel
    Friend WithEvents NewLabel As System.Windows.Forms.Label
    Friend WithEvents NewIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents NewRectangleShape As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents NewInvoiceButton As CButtonLib.CButton
    Friend WithEvents NewDeliveryButton As CButtonLib.CButton
    Friend WithEvents NewQuotationButton As CButtonLib.CButton
    Friend WithEvents ViewPanel As System.Windows.Forms.Panel
    Friend WithEvents ViewLabel As System.Windows.Forms.Label
    Friend WithEvents ViewIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents NewItemSetButton As CButtonLib.CButton
    Friend WithEvents NewItemSingleButton As CButtonLib.CButton
    Friend WithEvents NewCustomerButton As CButtonLib.CButton
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents SummaryPanel As System.Windows.Forms.Panel
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents ViewItemButton As CButtonLib.CButton
    Friend WithEvents ViewCustomerButton As CButtonLib.CButton
    Friend WithEvents ViewDenpyoButton As CButtonLib.CButton
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ToolsPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolsLabel As System.Windows.Forms.Label
    Friend WithEvents ToolsIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents DepositButton As CButtonLib.CButton
    Friend WithEvents DaySalesDetailButton As CButtonLib.CButton
    Friend WithEvents DaySalesSummaryButton As CButtonLib.CButton
    Friend WithEvents CustomerSalesSummaryButton As CButtonLib.CButton
    Friend WithEvents ToolsPanelRectangle As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents CompanyInfoButton As CButtonLib.CButton
    Friend WithEvents DbUtilButton As CButtonLib.CButton
    Friend WithEvents QuitButton As CButtonLib.CButton
    Friend WithEvents IconImageList As System.Windows.Forms.ImageList

End Class
