<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportForm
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
    Me.components = New System.ComponentModel.Container()
    Dim DesignerRectTracker1 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataImportForm))
    Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim DesignerRectTracker2 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim DesignerRectTracker3 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim DesignerRectTracker4 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim DesignerRectTracker5 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim CBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim DesignerRectTracker6 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim DesignerRectTracker7 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim CBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim DesignerRectTracker8 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim DesignerRectTracker9 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Dim CBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems()
    Dim DesignerRectTracker10 As CButtonLib.DesignerRectTracker = New CButtonLib.DesignerRectTracker()
    Me.MeasureLabel = New System.Windows.Forms.Label()
    Me.RunButton = New CButtonLib.CButton()
    Me.CancelButton = New CButtonLib.CButton()
    Me.PrevButton = New CButtonLib.CButton()
    Me.NextButton = New CButtonLib.CButton()
    Me.DetailImages = New System.Windows.Forms.ImageList(Me.components)
    Me.ImportTabs = New System.Windows.Forms.TabControl()
    Me.SelectFileTab = New System.Windows.Forms.TabPage()
    Me.SelectFilePanel = New System.Windows.Forms.Panel()
    Me.SelectFileButton = New CButtonLib.CButton()
    Me.FileNameBox = New System.Windows.Forms.TextBox()
    Me.FileDataBox = New System.Windows.Forms.TextBox()
    Me.FileNameLabel = New System.Windows.Forms.Label()
    Me.CheckDataTab = New System.Windows.Forms.TabPage()
    Me.ColumnCombo = New System.Windows.Forms.ComboBox()
    Me.CheckDataList = New System.Windows.Forms.ListView()
    Me.ConfirmTab = New System.Windows.Forms.TabPage()
    Me.ConfirmPanel = New System.Windows.Forms.Panel()
    Me.ConfirmBox = New System.Windows.Forms.TextBox()
    Me.MessageLabel = New System.Windows.Forms.Label()
    Me.ImportPanel = New System.Windows.Forms.Panel()
    Me.FirstLineCheck = New System.Windows.Forms.CheckBox()
    Me.ImportTabs.SuspendLayout()
    Me.SelectFileTab.SuspendLayout()
    Me.SelectFilePanel.SuspendLayout()
    Me.CheckDataTab.SuspendLayout()
    Me.ConfirmTab.SuspendLayout()
    Me.ConfirmPanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'MeasureLabel
    '
    Me.MeasureLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.MeasureLabel.AutoSize = True
    Me.MeasureLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.MeasureLabel.Location = New System.Drawing.Point(13, 401)
    Me.MeasureLabel.Name = "lbl_forStringSizeGet"
    Me.MeasureLabel.Size = New System.Drawing.Size(141, 15)
    Me.MeasureLabel.TabIndex = 102
    Me.MeasureLabel.Text = "文字列サイズ取得用"
    Me.MeasureLabel.Visible = False
    '
    'RunButton
    '
    Me.RunButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RunButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    DesignerRectTracker1.IsActive = False
    DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
    Me.RunButton.CenterPtTracker = DesignerRectTracker1
    CBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
    CBlendItems1.iPoint = New Single() {0.0!, 1.0!}
    Me.RunButton.ColorFillBlend = CBlendItems1
    Me.RunButton.ColorFillSolid = System.Drawing.SystemColors.Control
    Me.RunButton.Corners.All = CType(9, Short)
    Me.RunButton.Corners.LowerLeft = CType(9, Short)
    Me.RunButton.Corners.LowerRight = CType(9, Short)
    Me.RunButton.Corners.UpperLeft = CType(9, Short)
    Me.RunButton.Corners.UpperRight = CType(9, Short)
    Me.RunButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.RunButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.RunButton.FocalPoints.CenterPtX = 0.5333334!
    Me.RunButton.FocalPoints.CenterPtY = 1.0!
    Me.RunButton.FocalPoints.FocusPtX = 0.0!
    Me.RunButton.FocalPoints.FocusPtY = 0.0!
    DesignerRectTracker2.IsActive = False
    DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
    Me.RunButton.FocusPtTracker = DesignerRectTracker2
    Me.RunButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.RunButton.ForeColor = System.Drawing.Color.Black
    Me.RunButton.Image = CType(resources.GetObject("btn_Run.Image"), System.Drawing.Image)
    Me.RunButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.RunButton.ImageIndex = 0
    Me.RunButton.ImageSize = New System.Drawing.Size(16, 16)
    Me.RunButton.Location = New System.Drawing.Point(791, 401)
    Me.RunButton.Name = "btn_Run"
    Me.RunButton.Shape = CButtonLib.CButton.eShape.Rectangle
    Me.RunButton.SideImage = Nothing
    Me.RunButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.RunButton.SideImageSize = New System.Drawing.Size(48, 48)
    Me.RunButton.Size = New System.Drawing.Size(120, 28)
    Me.RunButton.TabIndex = 101
    Me.RunButton.Text = "取込開始"
    Me.RunButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.RunButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RunButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
    Me.RunButton.TextShadow = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.RunButton.TextShadowShow = False
    Me.RunButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    Me.RunButton.UseMnemonic = True
    '
    'CancelButton
    '
    Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CancelButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    DesignerRectTracker3.IsActive = False
    DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
    Me.CancelButton.CenterPtTracker = DesignerRectTracker3
    CBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
    CBlendItems2.iPoint = New Single() {0.0!, 1.0!}
    Me.CancelButton.ColorFillBlend = CBlendItems2
    Me.CancelButton.ColorFillSolid = System.Drawing.SystemColors.Control
    Me.CancelButton.Corners.All = CType(9, Short)
    Me.CancelButton.Corners.LowerLeft = CType(9, Short)
    Me.CancelButton.Corners.LowerRight = CType(9, Short)
    Me.CancelButton.Corners.UpperLeft = CType(9, Short)
    Me.CancelButton.Corners.UpperRight = CType(9, Short)
    Me.CancelButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.CancelButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.CancelButton.FocalPoints.CenterPtX = 0.4!
    Me.CancelButton.FocalPoints.CenterPtY = 0.5357143!
    Me.CancelButton.FocalPoints.FocusPtX = 0.0!
    Me.CancelButton.FocalPoints.FocusPtY = 0.0!
    DesignerRectTracker4.IsActive = False
    DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
    Me.CancelButton.FocusPtTracker = DesignerRectTracker4
    Me.CancelButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.CancelButton.ForeColor = System.Drawing.Color.Black
    Me.CancelButton.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
    Me.CancelButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.CancelButton.ImageIndex = 0
    Me.CancelButton.ImageSize = New System.Drawing.Size(16, 16)
    Me.CancelButton.Location = New System.Drawing.Point(413, 401)
    Me.CancelButton.Name = "btn_Cancel"
    Me.CancelButton.Shape = CButtonLib.CButton.eShape.Rectangle
    Me.CancelButton.SideImage = Nothing
    Me.CancelButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.CancelButton.SideImageSize = New System.Drawing.Size(48, 48)
    Me.CancelButton.Size = New System.Drawing.Size(120, 28)
    Me.CancelButton.TabIndex = 100
    Me.CancelButton.Text = "キャンセル"
    Me.CancelButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.CancelButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
    Me.CancelButton.TextShadow = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.CancelButton.TextShadowShow = False
    Me.CancelButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    Me.CancelButton.UseMnemonic = True
    '
    'PrevButton
    '
    Me.PrevButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PrevButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    DesignerRectTracker5.IsActive = False
    DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
    Me.PrevButton.CenterPtTracker = DesignerRectTracker5
    CBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
    CBlendItems3.iPoint = New Single() {0.0!, 1.0!}
    Me.PrevButton.ColorFillBlend = CBlendItems3
    Me.PrevButton.ColorFillSolid = System.Drawing.SystemColors.Control
    Me.PrevButton.Corners.All = CType(9, Short)
    Me.PrevButton.Corners.LowerLeft = CType(9, Short)
    Me.PrevButton.Corners.LowerRight = CType(9, Short)
    Me.PrevButton.Corners.UpperLeft = CType(9, Short)
    Me.PrevButton.Corners.UpperRight = CType(9, Short)
    Me.PrevButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.PrevButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.PrevButton.FocalPoints.CenterPtX = 0.5916666!
    Me.PrevButton.FocalPoints.CenterPtY = 0.3214286!
    Me.PrevButton.FocalPoints.FocusPtX = 0.0!
    Me.PrevButton.FocalPoints.FocusPtY = 0.0!
    DesignerRectTracker6.IsActive = False
    DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
    Me.PrevButton.FocusPtTracker = DesignerRectTracker6
    Me.PrevButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.PrevButton.ForeColor = System.Drawing.Color.Black
    Me.PrevButton.Image = CType(resources.GetObject("btn_Prev.Image"), System.Drawing.Image)
    Me.PrevButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.PrevButton.ImageIndex = 0
    Me.PrevButton.ImageSize = New System.Drawing.Size(16, 16)
    Me.PrevButton.Location = New System.Drawing.Point(539, 401)
    Me.PrevButton.Name = "btn_Prev"
    Me.PrevButton.Shape = CButtonLib.CButton.eShape.Rectangle
    Me.PrevButton.SideImage = Nothing
    Me.PrevButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.PrevButton.SideImageSize = New System.Drawing.Size(48, 48)
    Me.PrevButton.Size = New System.Drawing.Size(120, 28)
    Me.PrevButton.TabIndex = 98
    Me.PrevButton.Text = "戻る"
    Me.PrevButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.PrevButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.PrevButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
    Me.PrevButton.TextShadow = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.PrevButton.TextShadowShow = False
    Me.PrevButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    Me.PrevButton.UseMnemonic = True
    '
    'NextButton
    '
    Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.NextButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    DesignerRectTracker7.IsActive = False
    DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
    Me.NextButton.CenterPtTracker = DesignerRectTracker7
    CBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
    CBlendItems4.iPoint = New Single() {0.0!, 1.0!}
    Me.NextButton.ColorFillBlend = CBlendItems4
    Me.NextButton.ColorFillSolid = System.Drawing.SystemColors.Control
    Me.NextButton.Corners.All = CType(9, Short)
    Me.NextButton.Corners.LowerLeft = CType(9, Short)
    Me.NextButton.Corners.LowerRight = CType(9, Short)
    Me.NextButton.Corners.UpperLeft = CType(9, Short)
    Me.NextButton.Corners.UpperRight = CType(9, Short)
    Me.NextButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.NextButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.NextButton.FocalPoints.CenterPtX = 0.6166667!
    Me.NextButton.FocalPoints.CenterPtY = 0.6785714!
    Me.NextButton.FocalPoints.FocusPtX = 0.0!
    Me.NextButton.FocalPoints.FocusPtY = 0.0!
    DesignerRectTracker8.IsActive = False
    DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
    Me.NextButton.FocusPtTracker = DesignerRectTracker8
    Me.NextButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.NextButton.ForeColor = System.Drawing.Color.Black
    Me.NextButton.Image = CType(resources.GetObject("btn_Next.Image"), System.Drawing.Image)
    Me.NextButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.NextButton.ImageIndex = 0
    Me.NextButton.ImageSize = New System.Drawing.Size(16, 16)
    Me.NextButton.Location = New System.Drawing.Point(665, 401)
    Me.NextButton.Name = "btn_Next"
    Me.NextButton.Shape = CButtonLib.CButton.eShape.Rectangle
    Me.NextButton.SideImage = Nothing
    Me.NextButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.NextButton.SideImageSize = New System.Drawing.Size(48, 48)
    Me.NextButton.Size = New System.Drawing.Size(120, 28)
    Me.NextButton.TabIndex = 99
    Me.NextButton.Text = "次へ"
    Me.NextButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.NextButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
    Me.NextButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
    Me.NextButton.TextShadow = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.NextButton.TextShadowShow = False
    Me.NextButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    Me.NextButton.UseMnemonic = True
    '
    'DetailImages
    '
    Me.DetailImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
    Me.DetailImages.ImageSize = New System.Drawing.Size(1, 22)
    Me.DetailImages.TransparentColor = System.Drawing.Color.Transparent
    '
    'ImportTabs
    '
    Me.ImportTabs.Controls.Add(Me.SelectFileTab)
    Me.ImportTabs.Controls.Add(Me.CheckDataTab)
    Me.ImportTabs.Controls.Add(Me.ConfirmTab)
    Me.ImportTabs.Location = New System.Drawing.Point(12, 465)
    Me.ImportTabs.Name = "TC_NacImport"
    Me.ImportTabs.SelectedIndex = 0
    Me.ImportTabs.Size = New System.Drawing.Size(494, 265)
    Me.ImportTabs.TabIndex = 104
    Me.ImportTabs.Visible = False
    '
    'SelectFileTab
    '
    Me.SelectFileTab.Controls.Add(Me.SelectFilePanel)
    Me.SelectFileTab.Location = New System.Drawing.Point(4, 22)
    Me.SelectFileTab.Name = "TP_SelectFile"
    Me.SelectFileTab.Size = New System.Drawing.Size(486, 239)
    Me.SelectFileTab.TabIndex = 0
    Me.SelectFileTab.Text = "ファイル選択"
    '
    'SelectFilePanel
    '
    Me.SelectFilePanel.Controls.Add(Me.SelectFileButton)
    Me.SelectFilePanel.Controls.Add(Me.FileNameBox)
    Me.SelectFilePanel.Controls.Add(Me.FileDataBox)
    Me.SelectFilePanel.Controls.Add(Me.FileNameLabel)
    Me.SelectFilePanel.Location = New System.Drawing.Point(8, 8)
    Me.SelectFilePanel.Name = "PL_SelectFile"
    Me.SelectFilePanel.Size = New System.Drawing.Size(472, 228)
    Me.SelectFilePanel.TabIndex = 0
    '
    'SelectFileButton
    '
    Me.SelectFileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SelectFileButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    DesignerRectTracker9.IsActive = False
    DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
    Me.SelectFileButton.CenterPtTracker = DesignerRectTracker9
    CBlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))}
    CBlendItems5.iPoint = New Single() {0.0!, 1.0!}
    Me.SelectFileButton.ColorFillBlend = CBlendItems5
    Me.SelectFileButton.ColorFillSolid = System.Drawing.SystemColors.Control
    Me.SelectFileButton.Corners.All = CType(9, Short)
    Me.SelectFileButton.Corners.LowerLeft = CType(9, Short)
    Me.SelectFileButton.Corners.LowerRight = CType(9, Short)
    Me.SelectFileButton.Corners.UpperLeft = CType(9, Short)
    Me.SelectFileButton.Corners.UpperRight = CType(9, Short)
    Me.SelectFileButton.FillType = CButtonLib.CButton.eFillType.GradientLinear
    Me.SelectFileButton.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.SelectFileButton.FocalPoints.CenterPtX = 1.0!
    Me.SelectFileButton.FocalPoints.CenterPtY = 0.0!
    Me.SelectFileButton.FocalPoints.FocusPtX = 0.0!
    Me.SelectFileButton.FocalPoints.FocusPtY = 0.0!
    DesignerRectTracker10.IsActive = False
    DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
    Me.SelectFileButton.FocusPtTracker = DesignerRectTracker10
    Me.SelectFileButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.SelectFileButton.ForeColor = System.Drawing.Color.Black
    Me.SelectFileButton.Image = CType(resources.GetObject("btn_SelectFile.Image"), System.Drawing.Image)
    Me.SelectFileButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.SelectFileButton.ImageIndex = 0
    Me.SelectFileButton.ImageSize = New System.Drawing.Size(16, 16)
    Me.SelectFileButton.Location = New System.Drawing.Point(383, 10)
    Me.SelectFileButton.Name = "btn_SelectFile"
    Me.SelectFileButton.Shape = CButtonLib.CButton.eShape.Rectangle
    Me.SelectFileButton.SideImage = Nothing
    Me.SelectFileButton.SideImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.SelectFileButton.SideImageSize = New System.Drawing.Size(48, 48)
    Me.SelectFileButton.Size = New System.Drawing.Size(81, 28)
    Me.SelectFileButton.TabIndex = 48
    Me.SelectFileButton.Text = "参照"
    Me.SelectFileButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.SelectFileButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.SelectFileButton.TextMargin = New System.Windows.Forms.Padding(2, 6, 2, 2)
    Me.SelectFileButton.TextShadow = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.SelectFileButton.TextShadowShow = False
    Me.SelectFileButton.TextSmoothingMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    Me.SelectFileButton.UseMnemonic = True
    '
    'FileNameBox
    '
    Me.FileNameBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.FileNameBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.FileNameBox.Location = New System.Drawing.Point(102, 13)
    Me.FileNameBox.Name = "txt_FileName"
    Me.FileNameBox.Size = New System.Drawing.Size(275, 22)
    Me.FileNameBox.TabIndex = 22
    '
    'FileDataBox
    '
    Me.FileDataBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.FileDataBox.Location = New System.Drawing.Point(8, 44)
    Me.FileDataBox.Multiline = True
    Me.FileDataBox.Name = "txt_FileData"
    Me.FileDataBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.FileDataBox.Size = New System.Drawing.Size(456, 184)
    Me.FileDataBox.TabIndex = 21
    Me.FileDataBox.WordWrap = False
    '
    'FileNameLabel
    '
    Me.FileNameLabel.BackColor = System.Drawing.Color.LemonChiffon
    Me.FileNameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.FileNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.FileNameLabel.ForeColor = System.Drawing.Color.Black
    Me.FileNameLabel.Location = New System.Drawing.Point(8, 11)
    Me.FileNameLabel.Name = "lbl_FileName"
    Me.FileNameLabel.Size = New System.Drawing.Size(88, 24)
    Me.FileNameLabel.TabIndex = 19
    Me.FileNameLabel.Text = "ファイル名"
    Me.FileNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'CheckDataTab
    '
    Me.CheckDataTab.Controls.Add(Me.ColumnCombo)
    Me.CheckDataTab.Controls.Add(Me.CheckDataList)
    Me.CheckDataTab.Location = New System.Drawing.Point(4, 22)
    Me.CheckDataTab.Name = "TP_CheckData"
    Me.CheckDataTab.Size = New System.Drawing.Size(486, 239)
    Me.CheckDataTab.TabIndex = 1
    Me.CheckDataTab.Text = "データチェック"
    '
    'ColumnCombo
    '
    Me.ColumnCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ColumnCombo.DropDownWidth = 200
    Me.ColumnCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.ColumnCombo.FormattingEnabled = True
    Me.ColumnCombo.Location = New System.Drawing.Point(40, 3)
    Me.ColumnCombo.Name = "cmb_ColumnName"
    Me.ColumnCombo.Size = New System.Drawing.Size(152, 23)
    Me.ColumnCombo.TabIndex = 108
    '
    'CheckDataList
    '
    Me.CheckDataList.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CheckDataList.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.CheckDataList.Location = New System.Drawing.Point(0, 0)
    Me.CheckDataList.Name = "LV_CheckData"
    Me.CheckDataList.OwnerDraw = True
    Me.CheckDataList.Size = New System.Drawing.Size(486, 239)
    Me.CheckDataList.TabIndex = 3
    Me.CheckDataList.UseCompatibleStateImageBehavior = False
    '
    'ConfirmTab
    '
    Me.ConfirmTab.Controls.Add(Me.ConfirmPanel)
    Me.ConfirmTab.Location = New System.Drawing.Point(4, 22)
    Me.ConfirmTab.Name = "TP_Confirm"
    Me.ConfirmTab.Size = New System.Drawing.Size(486, 239)
    Me.ConfirmTab.TabIndex = 2
    Me.ConfirmTab.Text = "取り込み確認"
    '
    'ConfirmPanel
    '
    Me.ConfirmPanel.Controls.Add(Me.ConfirmBox)
    Me.ConfirmPanel.Location = New System.Drawing.Point(8, 7)
    Me.ConfirmPanel.Name = "PL_Confirm"
    Me.ConfirmPanel.Size = New System.Drawing.Size(472, 177)
    Me.ConfirmPanel.TabIndex = 1
    '
    'ConfirmBox
    '
    Me.ConfirmBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ConfirmBox.Location = New System.Drawing.Point(8, 8)
    Me.ConfirmBox.Multiline = True
    Me.ConfirmBox.Name = "txt_Confirm"
    Me.ConfirmBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.ConfirmBox.Size = New System.Drawing.Size(456, 160)
    Me.ConfirmBox.TabIndex = 22
    Me.ConfirmBox.WordWrap = False
    '
    'MessageLabel
    '
    Me.MessageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.MessageLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.MessageLabel.Location = New System.Drawing.Point(13, 9)
    Me.MessageLabel.Name = "lbl_Message"
    Me.MessageLabel.Size = New System.Drawing.Size(898, 35)
    Me.MessageLabel.TabIndex = 106
    Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ImportPanel
    '
    Me.ImportPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ImportPanel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.ImportPanel.Location = New System.Drawing.Point(12, 60)
    Me.ImportPanel.Name = "PL_NacImport"
    Me.ImportPanel.Size = New System.Drawing.Size(901, 335)
    Me.ImportPanel.TabIndex = 105
    '
    'FirstLineCheck
    '
    Me.FirstLineCheck.AutoSize = True
    Me.FirstLineCheck.Location = New System.Drawing.Point(14, 42)
    Me.FirstLineCheck.Name = "chk_FirstLineStep"
    Me.FirstLineCheck.Size = New System.Drawing.Size(124, 16)
    Me.FirstLineCheck.TabIndex = 107
    Me.FirstLineCheck.Text = "1行目を取り込まない"
    Me.FirstLineCheck.UseVisualStyleBackColor = True
    '
    'DataImportForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(923, 444)
    Me.ControlBox = False
    Me.Controls.Add(Me.FirstLineCheck)
    Me.Controls.Add(Me.MessageLabel)
    Me.Controls.Add(Me.ImportPanel)
    Me.Controls.Add(Me.ImportTabs)
    Me.Controls.Add(Me.MeasureLabel)
    Me.Controls.Add(Me.RunButton)
    Me.Controls.Add(Me.CancelButton)
    Me.Controls.Add(Me.PrevButton)
    Me.Controls.Add(Me.NextButton)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frm_M91_DataImport_Text"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "データインポート"
    Me.ImportTabs.ResumeLayout(False)
    Me.SelectFileTab.ResumeLayout(False)
    Me.SelectFilePanel.ResumeLayout(False)
    Me.SelectFilePanel.PerformLayout()
    Me.CheckDataTab.ResumeLayout(False)
    Me.ConfirmTab.ResumeLayout(False)
    Me.ConfirmPanel.ResumeLayout(False)
    Me.ConfirmPanel.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents MeasureLabel As System.Windows.Forms.Label
  Friend WithEvents RunButton As CButtonLib.CButton
  Friend WithEvents CancelButton As CButtonLib.CButton
  Friend WithEvents PrevButton As CButtonLib.CButton
  Friend WithEvents NextButton As CButtonLib.CButton
	Friend WithEvents DetailImages As System.Windows.Forms.ImageList
  Friend WithEvents ImportTabs As System.Windows.Forms.TabControl
  Friend WithEvents SelectFileTab As System.Windows.Forms.TabPage
  Friend WithEvents SelectFilePanel As System.Windows.Forms.Panel
  Friend WithEvents FileNameBox As System.Windows.Forms.TextBox
  Friend WithEvents FileDataBox As System.Windows.Forms.TextBox
  Friend WithEvents FileNameLabel As System.Windows.Forms.Label
  Friend WithEvents CheckDataTab As System.Windows.Forms.TabPage
  Friend WithEvents CheckDataList As System.Windows.Forms.ListView
  Friend WithEvents ConfirmTab As System.Windows.Forms.TabPage
  Friend WithEvents ConfirmPanel As System.Windows.Forms.Panel
  Friend WithEvents ConfirmBox As System.Windows.Forms.TextBox
  Friend WithEvents MessageLabel As System.Windows.Forms.Label
  Friend WithEvents ImportPanel As System.Windows.Forms.Panel
  Friend WithEvents SelectFileButton As CButtonLib.CButton
  Friend WithEvents ColumnCombo As System.Windows.Forms.ComboBox
  Friend WithEvents FirstLineCheck As System.Windows.Forms.CheckBox
End Class
