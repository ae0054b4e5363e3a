Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSeventeen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEighteen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemNineteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorNine = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwenty = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorTen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyOne = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator04 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyThree = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyFour = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyFive = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentySix = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorEleven = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator02 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem09 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem08 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator03 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator05 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSix = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFifteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSeven = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentySeven = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSixteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorEight = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEight = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemNine = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyNine = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyEight = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorTwelve = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFour = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEleven = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwelve = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFive = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFourteen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirtyTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirtyThree = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirtyFour = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFourteen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorThree = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThirtyFive = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirtySix = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFifteen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThirtyEight = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstToolsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemThirtySeven = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorSixteen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem07 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem06 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem05 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem02 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem01 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem03 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator01 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem04 = New System.Windows.Forms.ToolStripMenuItem
        Me.LicenseKeyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomePageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusLabel01 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusLabel02 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabel03 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.DropDownButton01 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItemThirtyOne = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorThirteen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator06 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem29 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator07 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem31 = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator08 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton01 = New System.Windows.Forms.ToolStripButton
        Me.Separator09 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton02 = New System.Windows.Forms.ToolStripButton
        Me.DropDownButton02 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItem32 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem33 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem34 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewCustomerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewItemSoloMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DropDownButton03 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItem35 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem36 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem37 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolButton03 = New System.Windows.Forms.ToolStripButton
        Me.ToolButton04 = New System.Windows.Forms.ToolStripButton
        Me.Separator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonThree = New System.Windows.Forms.ToolStripButton
        Me.ToolButton05 = New System.Windows.Forms.ToolStripButton
        Me.Separator11 = New System.Windows.Forms.ToolStripSeparator
        Me.DropDownButton04 = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItem38 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem39 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem40 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem41 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirty = New System.Windows.Forms.ToolStripMenuItem
        Me.Separator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButton06 = New System.Windows.Forms.ToolStripButton
        Me.DropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.ButtonOne = New System.Windows.Forms.ToolStripButton
        Me.SeparatorOne = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonTwo = New System.Windows.Forms.ToolStripButton
        Me.SeparatorTwo = New System.Windows.Forms.ToolStripSeparator
        Me.TabStrip = New MdiTabStrip.MdiTabStrip
        Me.PrintDocumentOne = New System.Drawing.Printing.PrintDocument
        Me.PrintControl = New Musashi.RprtNET.PrintControl
        Me.PrintDocumentTwo = New System.Drawing.Printing.PrintDocument
        Me.PrintDocumentThree = New System.Drawing.Printing.PrintDocument
        Me.ContextHelp = New System.Windows.Forms.HelpProvider
        Me.IconImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TabStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem13, Me.MenuItem15, Me.MenuItem20, Me.MenuItem23, Me.MenuItem06, Me.MenuItem02})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.MenuItem06
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(993, 26)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MenuItem13
        '
        Me.MenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem12, Me.Separator04, Me.MenuItemTwentyThree, Me.SeparatorEleven, Me.MenuItem14, Me.Separator02, Me.MenuItem09, Me.MenuItem08, Me.MenuItem11, Me.Separator03, Me.MenuItem10})
        Me.MenuItem13.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.MenuItem13.Name = "FileMenu"
        Me.MenuItem13.Size = New System.Drawing.Size(85, 22)
        Me.MenuItem13.Text = "ファイル(&F)"
        '
        'MenuItem12
        '
        Me.MenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSeventeen, Me.MenuItemEighteen, Me.MenuItemNineteen, Me.SeparatorNine, Me.MenuItemTwenty, Me.SeparatorTen, Me.MenuItemTwentyOne, Me.MenuItemTwentyTwo})
        Me.MenuItem12.Image = CType(resources.GetObject("FileMenu_New.Image"), System.Drawing.Image)
        Me.MenuItem12.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem12.Name = "FileMenu_New"
        Me.MenuItem12.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem12.Text = "新規作成(&N)"
        '
        'MenuItemSeventeen
        '
        Me.MenuItemSeventeen.Image = CType(resources.GetObject("FileMenu_New_Mitumori.Image"), System.Drawing.Image)
        Me.MenuItemSeventeen.Name = "FileMenu_New_Mitumori"
        Me.MenuItemSeventeen.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemSeventeen.Text = "見積書"
        '
        'MenuItemEighteen
        '
        Me.MenuItemEighteen.Image = CType(resources.GetObject("FileMenu_New_Nouhin.Image"), System.Drawing.Image)
        Me.MenuItemEighteen.Name = "FileMenu_New_Nouhin"
        Me.MenuItemEighteen.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemEighteen.Text = "納品書"
        '
        'MenuItemNineteen
        '
        Me.MenuItemNineteen.Image = CType(resources.GetObject("FileMenu_New_Seikyu.Image"), System.Drawing.Image)
        Me.MenuItemNineteen.Name = "FileMenu_New_Seikyu"
        Me.MenuItemNineteen.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemNineteen.Text = "請求書"
        '
        'SeparatorNine
        '
        Me.SeparatorNine.Name = "ToolStripSeparator16"
        Me.SeparatorNine.Size = New System.Drawing.Size(133, 6)
        '
        'MenuItemTwenty
        '
        Me.MenuItemTwenty.Image = CType(resources.GetObject("FileMenu_New_Tokuisaki.Image"), System.Drawing.Image)
        Me.MenuItemTwenty.Name = "FileMenu_New_Tokuisaki"
        Me.MenuItemTwenty.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemTwenty.Text = "得意先"
        '
        'SeparatorTen
        '
        Me.SeparatorTen.Name = "ToolStripSeparator17"
        Me.SeparatorTen.Size = New System.Drawing.Size(133, 6)
        '
        'MenuItemTwentyOne
        '
        Me.MenuItemTwentyOne.Image = CType(resources.GetObject("FileMenu_New_Item_Soro.Image"), System.Drawing.Image)
        Me.MenuItemTwentyOne.Name = "FileMenu_New_Item_Soro"
        Me.MenuItemTwentyOne.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemTwentyOne.Text = "商品"
        '
        'MenuItemTwentyTwo
        '
        Me.MenuItemTwentyTwo.Image = CType(resources.GetObject("FileMenu_New_Item_Set.Image"), System.Drawing.Image)
        Me.MenuItemTwentyTwo.Name = "FileMenu_New_Item_Set"
        Me.MenuItemTwentyTwo.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemTwentyTwo.Text = "セット商品"
        '
        'Separator04
        '
        Me.Separator04.Name = "ToolStripSeparator3"
        Me.Separator04.Size = New System.Drawing.Size(223, 6)
        '
        'MenuItemTwentyThree
        '
        Me.MenuItemTwentyThree.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemTwentyFour, Me.MenuItemTwentyFive, Me.MenuItemTwentySix})
        Me.MenuItemTwentyThree.Image = CType(resources.GetObject("FileMenu_Copy.Image"), System.Drawing.Image)
        Me.MenuItemTwentyThree.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItemTwentyThree.Name = "FileMenu_Copy"
        Me.MenuItemTwentyThree.Size = New System.Drawing.Size(226, 22)
        Me.MenuItemTwentyThree.Text = "複製(&C)"
        '
        'MenuItemTwentyFour
        '
        Me.MenuItemTwentyFour.Image = CType(resources.GetObject("FileMenu_Copy_Mitumori.Image"), System.Drawing.Image)
        Me.MenuItemTwentyFour.Name = "FileMenu_Copy_Mitumori"
        Me.MenuItemTwentyFour.Size = New System.Drawing.Size(132, 22)
        Me.MenuItemTwentyFour.Text = "見積書(&M)"
        '
        'MenuItemTwentyFive
        '
        Me.MenuItemTwentyFive.Image = CType(resources.GetObject("FileMenu_Copy_Nouhin.Image"), System.Drawing.Image)
        Me.MenuItemTwentyFive.Name = "FileMenu_Copy_Nouhin"
        Me.MenuItemTwentyFive.Size = New System.Drawing.Size(132, 22)
        Me.MenuItemTwentyFive.Text = "納品書(&N)"
        '
        'MenuItemTwentySix
        '
        Me.MenuItemTwentySix.Image = CType(resources.GetObject("FileMenu_Copy_Seikyu.Image"), System.Drawing.Image)
        Me.MenuItemTwentySix.Name = "FileMenu_Copy_Seikyu"
        Me.MenuItemTwentySix.Size = New System.Drawing.Size(132, 22)
        Me.MenuItemTwentySix.Text = "請求書(&S)"
        '
        'SeparatorEleven
        '
        Me.SeparatorEleven.Name = "ToolStripSeparator18"
        Me.SeparatorEleven.Size = New System.Drawing.Size(223, 6)
        '
        'MenuItem14
        '
        Me.MenuItem14.Image = CType(resources.GetObject("FileMenu_Save.Image"), System.Drawing.Image)
        Me.MenuItem14.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem14.Name = "FileMenu_Save"
        Me.MenuItem14.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem14.Text = "保存(&S)"
        '
        'Separator02
        '
        Me.Separator02.Name = "ToolStripSeparator4"
        Me.Separator02.Size = New System.Drawing.Size(223, 6)
        '
        'MenuItem09
        '
        Me.MenuItem09.Image = CType(resources.GetObject("FileMenu_Print.Image"), System.Drawing.Image)
        Me.MenuItem09.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem09.Name = "FileMenu_Print"
        Me.MenuItem09.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem09.Text = "印刷(&P)"
        '
        'MenuItem08
        '
        Me.MenuItem08.Image = CType(resources.GetObject("FileMenu_PrintPreview.Image"), System.Drawing.Image)
        Me.MenuItem08.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem08.Name = "FileMenu_PrintPreview"
        Me.MenuItem08.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem08.Text = "印刷プレビュー(&V)"
        Me.MenuItem08.Visible = False
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = "FileMenu_PrintSetup"
        Me.MenuItem11.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem11.Text = "印刷設定"
        Me.MenuItem11.Visible = False
        '
        'Separator03
        '
        Me.Separator03.Name = "ToolStripSeparator5"
        Me.Separator03.Size = New System.Drawing.Size(223, 6)
        '
        'MenuItem10
        '
        Me.MenuItem10.Image = CType(resources.GetObject("FileMenu_Exit.Image"), System.Drawing.Image)
        Me.MenuItem10.Name = "FileMenu_Exit"
        Me.MenuItem10.Size = New System.Drawing.Size(226, 22)
        Me.MenuItem10.Text = "アプリケーションの終了(&X)"
        '
        'MenuItem15
        '
        Me.MenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.Separator05, Me.MenuItem19, Me.SeparatorSix, Me.MenuItemFifteen, Me.SeparatorSeven, Me.MenuItemTwentySeven, Me.MenuItemSixteen, Me.SeparatorEight, Me.MenuItemSix})
        Me.MenuItem15.Name = "EditMenu"
        Me.MenuItem15.Size = New System.Drawing.Size(61, 22)
        Me.MenuItem15.Text = "編集(&E)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Image = CType(resources.GetObject("EditMenu_Cut.Image"), System.Drawing.Image)
        Me.MenuItem16.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem16.Name = "EditMenu_Cut"
        Me.MenuItem16.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuItem16.Size = New System.Drawing.Size(201, 22)
        Me.MenuItem16.Text = "切り取り(&T)"
        Me.MenuItem16.Visible = False
        '
        'MenuItem17
        '
        Me.MenuItem17.Image = CType(resources.GetObject("EditMenu_Copy.Image"), System.Drawing.Image)
        Me.MenuItem17.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem17.Name = "EditMenu_Copy"
        Me.MenuItem17.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuItem17.Size = New System.Drawing.Size(201, 22)
        Me.MenuItem17.Text = "コピー(&C)"
        Me.MenuItem17.Visible = False
        '
        'MenuItem18
        '
        Me.MenuItem18.Image = CType(resources.GetObject("EditMenu_Paste.Image"), System.Drawing.Image)
        Me.MenuItem18.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem18.Name = "EditMenu_Paste"
        Me.MenuItem18.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.MenuItem18.Size = New System.Drawing.Size(201, 22)
        Me.MenuItem18.Text = "貼り付け(&P)"
        Me.MenuItem18.Visible = False
        '
        'Separator05
        '
        Me.Separator05.Name = "ToolStripSeparator7"
        Me.Separator05.Size = New System.Drawing.Size(198, 6)
        Me.Separator05.Visible = False
        '
        'MenuItem19
        '
        Me.MenuItem19.Name = "EditMenu_SelectAll"
        Me.MenuItem19.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.MenuItem19.Size = New System.Drawing.Size(201, 22)
        Me.MenuItem19.Text = "すべて選択(&A)"
        Me.MenuItem19.Visible = False
        '
        'SeparatorSix
        '
        Me.SeparatorSix.Name = "ToolStripSeparator6"
        Me.SeparatorSix.Size = New System.Drawing.Size(198, 6)
        Me.SeparatorSix.Visible = False
        '
        'MenuItemFifteen
        '
        Me.MenuItemFifteen.Image = CType(resources.GetObject("EditMenu_Search.Image"), System.Drawing.Image)
        Me.MenuItemFifteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemFifteen.Name = "EditMenu_Search"
        Me.MenuItemFifteen.Size = New System.Drawing.Size(201, 22)
        Me.MenuItemFifteen.Text = "検索(&S)"
        '
        'SeparatorSeven
        '
        Me.SeparatorSeven.Name = "ToolStripSeparator14"
        Me.SeparatorSeven.Size = New System.Drawing.Size(198, 6)
        '
        'MenuItemTwentySeven
        '
        Me.MenuItemTwentySeven.Image = CType(resources.GetObject("EditMenu_Edit.Image"), System.Drawing.Image)
        Me.MenuItemTwentySeven.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemTwentySeven.Name = "EditMenu_Edit"
        Me.MenuItemTwentySeven.Size = New System.Drawing.Size(201, 22)
        Me.MenuItemTwentySeven.Text = "編集(&E)"
        '
        'MenuItemSixteen
        '
        Me.MenuItemSixteen.Image = CType(resources.GetObject("EditMenu_Delete.Image"), System.Drawing.Image)
        Me.MenuItemSixteen.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItemSixteen.Name = "EditMenu_Delete"
        Me.MenuItemSixteen.Size = New System.Drawing.Size(201, 22)
        Me.MenuItemSixteen.Text = "削除(&D)"
        '
        'SeparatorEight
        '
        Me.SeparatorEight.Name = "ToolStripSeparator15"
        Me.SeparatorEight.Size = New System.Drawing.Size(198, 6)
        '
        'MenuItemSix
        '
        Me.MenuItemSix.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSeven, Me.MenuItemTen, Me.MenuItemTwentyNine})
        Me.MenuItemSix.Image = CType(resources.GetObject("EditMenu_Grid.Image"), System.Drawing.Image)
        Me.MenuItemSix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemSix.Name = "EditMenu_Grid"
        Me.MenuItemSix.Size = New System.Drawing.Size(201, 22)
        Me.MenuItemSix.Text = "明細行操作(&D)"
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEight, Me.MenuItemNine})
        Me.MenuItemSeven.Name = "EditMenu_Grid_SpaceInsert"
        Me.MenuItemSeven.Size = New System.Drawing.Size(151, 22)
        Me.MenuItemSeven.Text = "空白行挿入(&I)"
        '
        'MenuItemEight
        '
        Me.MenuItemEight.Image = CType(resources.GetObject("EditMenu_Grid_SpaceInsert_Up.Image"), System.Drawing.Image)
        Me.MenuItemEight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemEight.Name = "EditMenu_Grid_SpaceInsert_Up"
        Me.MenuItemEight.Size = New System.Drawing.Size(143, 22)
        Me.MenuItemEight.Text = "上に挿入(&U)"
        '
        'MenuItemNine
        '
        Me.MenuItemNine.Image = CType(resources.GetObject("EditMenu_Grid_SpaceInsert_Down.Image"), System.Drawing.Image)
        Me.MenuItemNine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemNine.Name = "EditMenu_Grid_SpaceInsert_Down"
        Me.MenuItemNine.Size = New System.Drawing.Size(143, 22)
        Me.MenuItemNine.Text = "下に挿入(&D)"
        '
        'MenuItemTen
        '
        Me.MenuItemTen.Image = CType(resources.GetObject("EditMenu_Grid_Delete.Image"), System.Drawing.Image)
        Me.MenuItemTen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItemTen.Name = "EditMenu_Grid_Delete"
        Me.MenuItemTen.Size = New System.Drawing.Size(151, 22)
        Me.MenuItemTen.Text = "行削除(&D)"
        '
        'MenuItemTwentyNine
        '
        Me.MenuItemTwentyNine.Name = "EditMenu_Grid_Clear"
        Me.MenuItemTwentyNine.Size = New System.Drawing.Size(151, 22)
        Me.MenuItemTwentyNine.Text = "行内容クリア"
        '
        'MenuItem20
        '
        Me.MenuItem20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemTwentyEight, Me.SeparatorTwelve, Me.MenuItem21, Me.MenuItem22, Me.MenuItemFour, Me.SeparatorFour, Me.MenuItemFive, Me.SeparatorFive, Me.MenuItemFourteen})
        Me.MenuItem20.Name = "ViewMenu"
        Me.MenuItem20.Size = New System.Drawing.Size(62, 22)
        Me.MenuItem20.Text = "表示(&V)"
        '
        'MenuItemTwentyEight
        '
        Me.MenuItemTwentyEight.Name = "ViewMenu_Menu"
        Me.MenuItemTwentyEight.Size = New System.Drawing.Size(155, 22)
        Me.MenuItemTwentyEight.Text = "メニュー"
        '
        'SeparatorTwelve
        '
        Me.SeparatorTwelve.Name = "ToolStripSeparator11"
        Me.SeparatorTwelve.Size = New System.Drawing.Size(152, 6)
        '
        'MenuItem21
        '
        Me.MenuItem21.Image = CType(resources.GetObject("ViewMenu_Denpyo.Image"), System.Drawing.Image)
        Me.MenuItem21.Name = "ViewMenu_Denpyo"
        Me.MenuItem21.Size = New System.Drawing.Size(155, 22)
        Me.MenuItem21.Text = "伝票一覧(&D)"
        '
        'MenuItem22
        '
        Me.MenuItem22.Image = CType(resources.GetObject("ViewMenu_Tokuisaki.Image"), System.Drawing.Image)
        Me.MenuItem22.Name = "ViewMenu_Tokuisaki"
        Me.MenuItem22.Size = New System.Drawing.Size(155, 22)
        Me.MenuItem22.Text = "得意先一覧(&T)"
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Image = CType(resources.GetObject("ViewMenu_Item.Image"), System.Drawing.Image)
        Me.MenuItemFour.Name = "ViewMenu_Item"
        Me.MenuItemFour.Size = New System.Drawing.Size(155, 22)
        Me.MenuItemFour.Text = "商品一覧(&I)"
        '
        'SeparatorFour
        '
        Me.SeparatorFour.Name = "ToolStripSeparator12"
        Me.SeparatorFour.Size = New System.Drawing.Size(152, 6)
        '
        'MenuItemFive
        '
        Me.MenuItemFive.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEleven, Me.MenuItemTwelve, Me.MenuItemThirteen})
        Me.MenuItemFive.Image = CType(resources.GetObject("ViewMenu_Sum.Image"), System.Drawing.Image)
        Me.MenuItemFive.Name = "ViewMenu_Sum"
        Me.MenuItemFive.Size = New System.Drawing.Size(155, 22)
        Me.MenuItemFive.Text = "集計表(&S)"
        '
        'MenuItemEleven
        '
        Me.MenuItemEleven.Name = "ViewMenu_Sum_TokuisakiUriSum_1"
        Me.MenuItemEleven.Size = New System.Drawing.Size(202, 22)
        Me.MenuItemEleven.Text = "得意先別売上集計表(&T)"
        '
        'MenuItemTwelve
        '
        Me.MenuItemTwelve.Name = "ViewMenu_Sum_DayUriSum_1"
        Me.MenuItemTwelve.Size = New System.Drawing.Size(202, 22)
        Me.MenuItemTwelve.Text = "日別売上集計表(&S)"
        '
        'MenuItemThirteen
        '
        Me.MenuItemThirteen.Name = "ViewMenu_Sum_DayDenpyoUriSum_1"
        Me.MenuItemThirteen.Size = New System.Drawing.Size(202, 22)
        Me.MenuItemThirteen.Text = "日別売上明細表(&M)"
        '
        'SeparatorFive
        '
        Me.SeparatorFive.Name = "ToolStripSeparator13"
        Me.SeparatorFive.Size = New System.Drawing.Size(152, 6)
        '
        'MenuItemFourteen
        '
        Me.MenuItemFourteen.Name = "ViewMenu_Nyukin"
        Me.MenuItemFourteen.Size = New System.Drawing.Size(155, 22)
        Me.MenuItemFourteen.Text = "入金確認表(&N)"
        '
        'MenuItem23
        '
        Me.MenuItem23.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemThirtyTwo, Me.MenuItemThirtyThree, Me.MenuItemThirtyFour, Me.SeparatorFourteen, Me.MenuItemThree, Me.SeparatorThree, Me.MenuItemThirtyFive, Me.SeparatorSixteen, Me.MenuItem07})
        Me.MenuItem23.Name = "ToolsMenu"
        Me.MenuItem23.Size = New System.Drawing.Size(74, 22)
        Me.MenuItem23.Text = "ツール(&T)"
        '
        'MenuItemThirtyTwo
        '
        Me.MenuItemThirtyTwo.Image = CType(resources.GetObject("ToolsMenu_CreateDB.Image"), System.Drawing.Image)
        Me.MenuItemThirtyTwo.Name = "ToolsMenu_CreateDB"
        Me.MenuItemThirtyTwo.Size = New System.Drawing.Size(251, 22)
        Me.MenuItemThirtyTwo.Text = "新規データベース作成(&C)"
        '
        'MenuItemThirtyThree
        '
        Me.MenuItemThirtyThree.Name = "ToolsMenu_ConnectDB"
        Me.MenuItemThirtyThree.Size = New System.Drawing.Size(251, 22)
        Me.MenuItemThirtyThree.Text = "接続データベース変更(&N)"
        '
        'MenuItemThirtyFour
        '
        Me.MenuItemThirtyFour.Image = CType(resources.GetObject("ToolsMenu_DropDB.Image"), System.Drawing.Image)
        Me.MenuItemThirtyFour.Name = "ToolsMenu_DropDB"
        Me.MenuItemThirtyFour.Size = New System.Drawing.Size(251, 22)
        Me.MenuItemThirtyFour.Text = "データベース削除"
        '
        'SeparatorFourteen
        '
        Me.SeparatorFourteen.Name = "ToolStripSeparator20"
        Me.SeparatorFourteen.Size = New System.Drawing.Size(248, 6)
        '
        'MenuItemThree
        '
        Me.MenuItemThree.Image = CType(resources.GetObject("ToolsMenu_DB_Util.Image"), System.Drawing.Image)
        Me.MenuItemThree.Name = "ToolsMenu_DB_Util"
        Me.MenuItemThree.Size = New System.Drawing.Size(251, 22)
        Me.MenuItemThree.Text = "データベースユーティリティ(&D)"
        '
        'SeparatorThree
        '
        Me.SeparatorThree.Name = "ToolStripSeparator10"
        Me.SeparatorThree.Size = New System.Drawing.Size(248, 6)
        '
        'MenuItemThirtyFive
        '
        Me.MenuItemThirtyFive.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemThirtySix, Me.SeparatorFifteen, Me.MenuItemThirtyEight, Me.FirstToolsSeparator, Me.MenuItemThirtySeven, Me.ImportSetMenuItem})
        Me.MenuItemThirtyFive.Name = "ToolsMenu_Import"
        Me.MenuItemThirtyFive.Size = New System.Drawing.Size(251, 22)
        Me.MenuItemThirtyFive.Text = "外部データインポート"
        '
        'MenuItemThirtySix
        '
        Me.MenuItemThirtySix.Name = "ToolsMenu_Import_MNSV"
        Me.MenuItemThirtySix.Size = New System.Drawing.Size(388, 22)
        Me.MenuItemThirtySix.Text = "販売ちゃんからインポート"
        '
        'SeparatorFifteen
        '
        Me.SeparatorFifteen.Name = "ToolStripSeparator22"
        Me.SeparatorFifteen.Size = New System.Drawing.Size(385, 6)
        '
        'MenuItemThirtyEight
        '
        Me.MenuItemThirtyEight.Name = "ToolsMenu_Import_Text_Tokuisaki"
        Me.MenuItemThirtyEight.Size = New System.Drawing.Size(388, 22)
        Me.MenuItemThirtyEight.Text = "テキストファイルから得意先データのインポート"
        '
        'FirstToolsSeparator
        '
        Me.FirstToolsSeparator.Name = "ToolStripSeparator23"
        Me.FirstToolsSeparator.Size = New System.Drawing.Size(385, 6)
        '
        'MenuItemThirtySeven
        '
        Me.MenuItemThirtySeven.Name = "ToolsMenu_Import_Text_Item"
        Me.MenuItemThirtySeven.Size = New System.Drawing.Size(388, 22)
        Me.MenuItemThirtySeven.Text = "テキストファイルから商品データ（単品）のインポート"
        '
        'ImportSetMenuItem
        '
        Me.ImportSetMenuItem.Name = "ToolsMenu_Import_Text_Item_Set"
        Me.ImportSetMenuItem.Size = New System.Drawing.Size(388, 22)
        Me.ImportSetMenuItem.Text = "テキストファイルから商品データ（セット）のインポート"
        Me.ImportSetMenuItem.Visible = False
        '
        'SeparatorSixteen
        '
        Me.SeparatorSixteen.Name = "ToolStripSeparator21"
        Me.SeparatorSixteen.Size = New System.Drawing.Size(248, 6)
        '
        'MenuItem07
        '
        Me.MenuItem07.Image = CType(resources.GetObject("ToolsMenu_Options.Image"), System.Drawing.Image)
        Me.MenuItem07.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem07.Name = "ToolsMenu_Options"
        Me.MenuItem07.Size = New System.Drawing.Size(251, 22)
        Me.MenuItem07.Text = "自社情報(&C)"
        '
        'MenuItem06
        '
        Me.MenuItem06.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem05})
        Me.MenuItem06.Name = "WindowsMenu"
        Me.MenuItem06.Size = New System.Drawing.Size(102, 22)
        Me.MenuItem06.Text = "ウィンドウ(&W)"
        '
        'MenuItem05
        '
        Me.MenuItem05.Name = "WindowsMenu_CloseAll"
        Me.MenuItem05.Size = New System.Drawing.Size(165, 22)
        Me.MenuItem05.Text = "すべて閉じる(&L)"
        '
        'MenuItem02
        '
        Me.MenuItem02.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem, Me.MenuItem01, Me.MenuItem03, Me.Separator01, Me.MenuItem04, Me.LicenseKeyMenuItem, Me.HomePageMenuItem})
        Me.MenuItem02.Name = "HelpMenu"
        Me.MenuItem02.Size = New System.Drawing.Size(75, 22)
        Me.MenuItem02.Text = "ヘルプ(&H)"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenu_Help"
        Me.HelpMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.HelpMenuItem.Text = "ヘルプ（&H）"
        '
        'MenuItem01
        '
        Me.MenuItem01.Name = "ContentsToolStripMenuItem"
        Me.MenuItem01.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.MenuItem01.Size = New System.Drawing.Size(190, 22)
        Me.MenuItem01.Text = "目次(&C)"
        Me.MenuItem01.Visible = False
        '
        'MenuItem03
        '
        Me.MenuItem03.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuItem03.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem03.Name = "IndexToolStripMenuItem"
        Me.MenuItem03.Size = New System.Drawing.Size(190, 22)
        Me.MenuItem03.Text = "インデックス(&I)"
        Me.MenuItem03.Visible = False
        '
        'Separator01
        '
        Me.Separator01.Name = "ToolStripSeparator8"
        Me.Separator01.Size = New System.Drawing.Size(187, 6)
        '
        'MenuItem04
        '
        Me.MenuItem04.Name = "HelpMenu_About"
        Me.MenuItem04.Size = New System.Drawing.Size(190, 22)
        Me.MenuItem04.Text = "バージョン情報(&A)..."
        '
        'LicenseKeyMenuItem
        '
        Me.LicenseKeyMenuItem.Name = "HelpMenu_LicenseKey"
        Me.LicenseKeyMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.LicenseKeyMenuItem.Text = "ライセンス登録"
        '
        'HomePageMenuItem
        '
        Me.HomePageMenuItem.Name = "HelpMenu_HomePage"
        Me.HomePageMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.HomePageMenuItem.Text = "ホームページ"
        '
        'StatusStrip
        '
        Me.StatusStrip.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel01, Me.ProgressBar, Me.StatusLabel02, Me.StatusLabel03})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 402)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(993, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'StatusLabel01
        '
        Me.StatusLabel01.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel01.Name = "ToolStripStatusLabel_L1"
        Me.StatusLabel01.Size = New System.Drawing.Size(852, 17)
        Me.StatusLabel01.Spring = True
        Me.StatusLabel01.Text = "状態"
        Me.StatusLabel01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ToolStripStatusPB"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Value = 50
        '
        'StatusLabel02
        '
        Me.StatusLabel02.Name = "ToolStripStatusLabel_R2"
        Me.StatusLabel02.Size = New System.Drawing.Size(12, 17)
        Me.StatusLabel02.Text = " "
        Me.StatusLabel02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusLabel03
        '
        Me.StatusLabel03.Name = "ToolStripStatusLabel_R1"
        Me.StatusLabel03.Size = New System.Drawing.Size(12, 17)
        Me.StatusLabel03.Text = " "
        Me.StatusLabel03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownButton01, Me.Separator08, Me.ToolButton01, Me.Separator09, Me.ToolButton02, Me.DropDownButton02, Me.DropDownButton03, Me.ToolButton03, Me.ToolButton04, Me.Separator10, Me.ButtonThree, Me.ToolButton05, Me.Separator11, Me.DropDownButton04, Me.Separator12, Me.ToolButton06, Me.DropDownButton, Me.ButtonOne, Me.SeparatorOne, Me.ButtonTwo, Me.SeparatorTwo})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Size = New System.Drawing.Size(993, 41)
        Me.ToolStrip.TabIndex = 23
        Me.ToolStrip.Text = "ToolStrip"
        '
        'DropDownButton01
        '
        Me.DropDownButton01.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemThirtyOne, Me.SeparatorThirteen, Me.MenuItem24, Me.MenuItem25, Me.MenuItem26, Me.Separator06, Me.MenuItem27, Me.Separator07, Me.MenuItem31})
        Me.DropDownButton01.Image = CType(resources.GetObject("Tool_View.Image"), System.Drawing.Image)
        Me.DropDownButton01.Name = "Tool_View"
        Me.DropDownButton01.Size = New System.Drawing.Size(85, 38)
        Me.DropDownButton01.Text = "一覧表示"
        Me.DropDownButton01.ToolTipText = "一覧表示"
        '
        'MenuItemThirtyOne
        '
        Me.MenuItemThirtyOne.Name = "Tool_View_Menu"
        Me.MenuItemThirtyOne.Size = New System.Drawing.Size(136, 22)
        Me.MenuItemThirtyOne.Text = "メニュー"
        '
        'SeparatorThirteen
        '
        Me.SeparatorThirteen.Name = "ToolStripSeparator19"
        Me.SeparatorThirteen.Size = New System.Drawing.Size(133, 6)
        '
        'MenuItem24
        '
        Me.MenuItem24.Image = CType(resources.GetObject("Tool_View_Denpyo.Image"), System.Drawing.Image)
        Me.MenuItem24.Name = "Tool_View_Denpyo"
        Me.MenuItem24.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem24.Text = "伝票"
        '
        'MenuItem25
        '
        Me.MenuItem25.Image = CType(resources.GetObject("Tool_View_Tokuisaki.Image"), System.Drawing.Image)
        Me.MenuItem25.Name = "Tool_View_Tokuisaki"
        Me.MenuItem25.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem25.Text = "得意先"
        '
        'MenuItem26
        '
        Me.MenuItem26.Image = CType(resources.GetObject("Tool_View_Items.Image"), System.Drawing.Image)
        Me.MenuItem26.Name = "Tool_View_Items"
        Me.MenuItem26.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem26.Text = "商品"
        '
        'Separator06
        '
        Me.Separator06.Name = "ToolStripSeparator2"
        Me.Separator06.Size = New System.Drawing.Size(133, 6)
        '
        'MenuItem27
        '
        Me.MenuItem27.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem28, Me.MenuItem29, Me.MenuItem30})
        Me.MenuItem27.Image = CType(resources.GetObject("Tool_View_Sum.Image"), System.Drawing.Image)
        Me.MenuItem27.Name = "Tool_View_Sum"
        Me.MenuItem27.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem27.Text = "集計表"
        '
        'MenuItem28
        '
        Me.MenuItem28.Name = "Tool_View_Sum_TokuisakiUriSum_1"
        Me.MenuItem28.Size = New System.Drawing.Size(184, 22)
        Me.MenuItem28.Text = "得意先別売上集計表"
        '
        'MenuItem29
        '
        Me.MenuItem29.Name = "Tool_View_Sum_DayUriSum_1"
        Me.MenuItem29.Size = New System.Drawing.Size(184, 22)
        Me.MenuItem29.Text = "日別売上集計表"
        '
        'MenuItem30
        '
        Me.MenuItem30.Name = "Tool_View_Sum_DayDenpyoUriSum_1"
        Me.MenuItem30.Size = New System.Drawing.Size(184, 22)
        Me.MenuItem30.Text = "日別売上明細表"
        '
        'Separator07
        '
        Me.Separator07.Name = "ToolStripSeparator1"
        Me.Separator07.Size = New System.Drawing.Size(133, 6)
        '
        'MenuItem31
        '
        Me.MenuItem31.Name = "Tool_View_Nyukin"
        Me.MenuItem31.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem31.Text = "入金確認表"
        '
        'Separator08
        '
        Me.Separator08.Name = "Tool_Etc1"
        Me.Separator08.Size = New System.Drawing.Size(6, 41)
        '
        'ToolButton01
        '
        Me.ToolButton01.Image = CType(resources.GetObject("Tool_Search.Image"), System.Drawing.Image)
        Me.ToolButton01.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolButton01.Name = "Tool_Search"
        Me.ToolButton01.Size = New System.Drawing.Size(52, 38)
        Me.ToolButton01.Text = "検索"
        Me.ToolButton01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Separator09
        '
        Me.Separator09.Name = "Tool_Etc2"
        Me.Separator09.Size = New System.Drawing.Size(6, 41)
        '
        'ToolButton02
        '
        Me.ToolButton02.Image = CType(resources.GetObject("Tool_Save.Image"), System.Drawing.Image)
        Me.ToolButton02.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton02.Name = "Tool_Save"
        Me.ToolButton02.Size = New System.Drawing.Size(52, 38)
        Me.ToolButton02.Text = "保存"
        '
        'DropDownButton02
        '
        Me.DropDownButton02.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem32, Me.MenuItem33, Me.MenuItem34, Me.NewMenuSeparator, Me.NewCustomerMenuItem, Me.NewSeparator, Me.NewItemSoloMenuItem, Me.NewSetMenuItem})
        Me.DropDownButton02.Image = CType(resources.GetObject("Tool_New.Image"), System.Drawing.Image)
        Me.DropDownButton02.Name = "Tool_New"
        Me.DropDownButton02.Size = New System.Drawing.Size(69, 38)
        Me.DropDownButton02.Text = "新規作成"
        Me.DropDownButton02.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuItem32
        '
        Me.MenuItem32.Image = CType(resources.GetObject("Tool_New_Mitumori.Image"), System.Drawing.Image)
        Me.MenuItem32.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem32.Name = "Tool_New_Mitumori"
        Me.MenuItem32.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem32.Text = "見積書"
        '
        'MenuItem33
        '
        Me.MenuItem33.Image = CType(resources.GetObject("Tool_New_Nouhin.Image"), System.Drawing.Image)
        Me.MenuItem33.Name = "Tool_New_Nouhin"
        Me.MenuItem33.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem33.Text = "納品書"
        '
        'MenuItem34
        '
        Me.MenuItem34.Image = CType(resources.GetObject("Tool_New_Seikyu.Image"), System.Drawing.Image)
        Me.MenuItem34.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem34.Name = "Tool_New_Seikyu"
        Me.MenuItem34.Size = New System.Drawing.Size(136, 22)
        Me.MenuItem34.Text = "請求書"
        '
        'NewMenuSeparator
        '
        Me.NewMenuSeparator.Name = "ToolStripSeparator24"
        Me.NewMenuSeparator.Size = New System.Drawing.Size(133, 6)
        '
        'NewCustomerMenuItem
        '
        Me.NewCustomerMenuItem.Image = CType(resources.GetObject("Tool_New_Tokuisaki.Image"), System.Drawing.Image)
        Me.NewCustomerMenuItem.Name = "Tool_New_Tokuisaki"
        Me.NewCustomerMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.NewCustomerMenuItem.Text = "得意先"
        '
        'NewSeparator
        '
        Me.NewSeparator.Name = "ToolStripSeparator25"
        Me.NewSeparator.Size = New System.Drawing.Size(133, 6)
        '
        'NewItemSoloMenuItem
        '
        Me.NewItemSoloMenuItem.Image = CType(resources.GetObject("Tool_New_Item_Solo.Image"), System.Drawing.Image)
        Me.NewItemSoloMenuItem.Name = "Tool_New_Item_Solo"
        Me.NewItemSoloMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.NewItemSoloMenuItem.Text = "商品"
        '
        'NewSetMenuItem
        '
        Me.NewSetMenuItem.Image = CType(resources.GetObject("Tool_New_Set.Image"), System.Drawing.Image)
        Me.NewSetMenuItem.Name = "Tool_New_Set"
        Me.NewSetMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.NewSetMenuItem.Text = "セット商品"
        '
        'DropDownButton03
        '
        Me.DropDownButton03.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem35, Me.MenuItem36, Me.MenuItem37})
        Me.DropDownButton03.Image = CType(resources.GetObject("Tool_Copy.Image"), System.Drawing.Image)
        Me.DropDownButton03.ImageTransparentColor = System.Drawing.Color.Black
        Me.DropDownButton03.Name = "Tool_Copy"
        Me.DropDownButton03.Size = New System.Drawing.Size(45, 38)
        Me.DropDownButton03.Text = "複製"
        Me.DropDownButton03.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuItem35
        '
        Me.MenuItem35.Image = CType(resources.GetObject("Tool_Copy_Mitumori.Image"), System.Drawing.Image)
        Me.MenuItem35.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem35.Name = "Tool_Copy_Mitumori"
        Me.MenuItem35.Size = New System.Drawing.Size(112, 22)
        Me.MenuItem35.Text = "見積書"
        '
        'MenuItem36
        '
        Me.MenuItem36.Image = CType(resources.GetObject("Tool_Copy_Nouhin.Image"), System.Drawing.Image)
        Me.MenuItem36.Name = "Tool_Copy_Nouhin"
        Me.MenuItem36.Size = New System.Drawing.Size(112, 22)
        Me.MenuItem36.Text = "納品書"
        '
        'MenuItem37
        '
        Me.MenuItem37.Image = CType(resources.GetObject("Tool_Copy_Seikyu.Image"), System.Drawing.Image)
        Me.MenuItem37.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuItem37.Name = "Tool_Copy_Seikyu"
        Me.MenuItem37.Size = New System.Drawing.Size(112, 22)
        Me.MenuItem37.Text = "請求書"
        '
        'ToolButton03
        '
        Me.ToolButton03.Image = CType(resources.GetObject("Tool_Edit.Image"), System.Drawing.Image)
        Me.ToolButton03.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolButton03.Name = "Tool_Edit"
        Me.ToolButton03.Size = New System.Drawing.Size(52, 38)
        Me.ToolButton03.Text = "編集"
        '
        'ToolButton04
        '
        Me.ToolButton04.Image = CType(resources.GetObject("Tool_Delete.Image"), System.Drawing.Image)
        Me.ToolButton04.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolButton04.Name = "Tool_Delete"
        Me.ToolButton04.Size = New System.Drawing.Size(52, 38)
        Me.ToolButton04.Text = "削除"
        '
        'Separator10
        '
        Me.Separator10.Name = "Tool_Etc3"
        Me.Separator10.Size = New System.Drawing.Size(6, 41)
        '
        'ButtonThree
        '
        Me.ButtonThree.Image = CType(resources.GetObject("Tool_Print_Denpyo.Image"), System.Drawing.Image)
        Me.ButtonThree.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonThree.Name = "Tool_Print_Denpyo"
        Me.ButtonThree.Size = New System.Drawing.Size(36, 38)
        Me.ButtonThree.Text = "印刷"
        Me.ButtonThree.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolButton05
        '
        Me.ToolButton05.Image = CType(resources.GetObject("Tool_Print_Etc.Image"), System.Drawing.Image)
        Me.ToolButton05.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton05.Name = "Tool_Print_Etc"
        Me.ToolButton05.Size = New System.Drawing.Size(36, 38)
        Me.ToolButton05.Text = "印刷"
        Me.ToolButton05.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolButton05.Visible = False
        '
        'Separator11
        '
        Me.Separator11.Name = "Tool_Etc4"
        Me.Separator11.Size = New System.Drawing.Size(6, 41)
        '
        'DropDownButton04
        '
        Me.DropDownButton04.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem38, Me.MenuItem41, Me.MenuItemThirty})
        Me.DropDownButton04.Image = CType(resources.GetObject("Tool_Grid.Image"), System.Drawing.Image)
        Me.DropDownButton04.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DropDownButton04.Name = "Tool_Grid"
        Me.DropDownButton04.Size = New System.Drawing.Size(97, 38)
        Me.DropDownButton04.Text = "明細行操作"
        '
        'MenuItem38
        '
        Me.MenuItem38.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem39, Me.MenuItem40})
        Me.MenuItem38.Name = "Tool_Grid_SpaceInsert"
        Me.MenuItem38.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem38.Text = "空白行挿入"
        '
        'MenuItem39
        '
        Me.MenuItem39.Image = CType(resources.GetObject("Tool_Grid_SpaceInsert_Up.Image"), System.Drawing.Image)
        Me.MenuItem39.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItem39.Name = "Tool_Grid_SpaceInsert_Up"
        Me.MenuItem39.Size = New System.Drawing.Size(124, 22)
        Me.MenuItem39.Text = "上に挿入"
        '
        'MenuItem40
        '
        Me.MenuItem40.Image = CType(resources.GetObject("Tool_Grid_SpaceInsert_Down.Image"), System.Drawing.Image)
        Me.MenuItem40.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItem40.Name = "Tool_Grid_SpaceInsert_Down"
        Me.MenuItem40.Size = New System.Drawing.Size(124, 22)
        Me.MenuItem40.Text = "下に挿入"
        '
        'MenuItem41
        '
        Me.MenuItem41.Image = CType(resources.GetObject("Tool_Grid_Delete.Image"), System.Drawing.Image)
        Me.MenuItem41.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuItem41.Name = "Tool_Grid_Delete"
        Me.MenuItem41.Size = New System.Drawing.Size(148, 22)
        Me.MenuItem41.Text = "行削除"
        '
        'MenuItemThirty
        '
        Me.MenuItemThirty.Name = "Tool_Grid_Clear"
        Me.MenuItemThirty.Size = New System.Drawing.Size(148, 22)
        Me.MenuItemThirty.Text = "行内容クリア"
        '
        'Separator12
        '
        Me.Separator12.Name = "Tool_Etc5"
        Me.Separator12.Size = New System.Drawing.Size(6, 41)
        '
        'ToolButton06
        '
        Me.ToolButton06.Image = CType(resources.GetObject("Tool_Company.Image"), System.Drawing.Image)
        Me.ToolButton06.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolButton06.Name = "Tool_Company"
        Me.ToolButton06.Size = New System.Drawing.Size(76, 38)
        Me.ToolButton06.Text = "自社情報"
        '
        'DropDownButton
        '
        Me.DropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOne, Me.MenuItemTwo})
        Me.DropDownButton.Image = CType(resources.GetObject("Tool_Import.Image"), System.Drawing.Image)
        Me.DropDownButton.ImageTransparentColor = System.Drawing.Color.White
        Me.DropDownButton.Name = "Tool_Import"
        Me.DropDownButton.Size = New System.Drawing.Size(97, 38)
        Me.DropDownButton.Text = "インポート"
        Me.DropDownButton.Visible = False
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = "Tool_Import_Tokuisaki"
        Me.MenuItemOne.Size = New System.Drawing.Size(148, 22)
        Me.MenuItemOne.Text = "得意先データ"
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Enabled = False
        Me.MenuItemTwo.Name = "Tool_Import_Item"
        Me.MenuItemTwo.Size = New System.Drawing.Size(148, 22)
        Me.MenuItemTwo.Text = "商品データ"
        '
        'ButtonOne
        '
        Me.ButtonOne.Image = CType(resources.GetObject("Tool_DB_Util.Image"), System.Drawing.Image)
        Me.ButtonOne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonOne.Name = "Tool_DB_Util"
        Me.ButtonOne.Size = New System.Drawing.Size(81, 38)
        Me.ButtonOne.Text = "DBツール"
        '
        'SeparatorOne
        '
        Me.SeparatorOne.Name = "Tool_Etc6"
        Me.SeparatorOne.Size = New System.Drawing.Size(6, 41)
        '
        'ButtonTwo
        '
        Me.ButtonTwo.Image = CType(resources.GetObject("Tool_Window_Close.Image"), System.Drawing.Image)
        Me.ButtonTwo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonTwo.Name = "Tool_Window_Close"
        Me.ButtonTwo.Size = New System.Drawing.Size(64, 38)
        Me.ButtonTwo.Text = "閉じる"
        Me.ButtonTwo.ToolTipText = "閉じる"
        '
        'SeparatorTwo
        '
        Me.SeparatorTwo.Name = "ToolStripSeparator9"
        Me.SeparatorTwo.Size = New System.Drawing.Size(6, 41)
        Me.SeparatorTwo.Visible = False
        '
        'TabStrip
        '
        Me.TabStrip.ActiveTabFont = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabStrip.AllowDrop = True
        Me.TabStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabStrip.InactiveTabFont = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabStrip.Location = New System.Drawing.Point(0, 67)
        Me.TabStrip.MaxTabWidth = 250
        Me.TabStrip.MdiNewTabImage = Nothing
        Me.TabStrip.MdiNewTabWidth = 30
        Me.TabStrip.MdiWindowState = MdiTabStrip.MdiChildWindowState.Maximized
        Me.TabStrip.MinimumSize = New System.Drawing.Size(100, 33)
        Me.TabStrip.MinTabWidth = 100
        Me.TabStrip.MouseOverTabFont = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabStrip.Name = "MdiTabStrip1"
        Me.TabStrip.NewTabToolTipText = "New Tab"
        Me.TabStrip.Padding = New System.Windows.Forms.Padding(0, 0, 20, 5)
        Me.TabStrip.Size = New System.Drawing.Size(993, 33)
        Me.TabStrip.TabIndex = 24
        Me.TabStrip.Text = "MdiTabStrip1"
        '
        'IconImageList
        '
        Me.IconImageList.ImageStream = CType(resources.GetObject("IL_BackGround.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconImageList.Images.SetKeyName(0, "BackImage.png")
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 424)
        Me.Controls.Add(Me.TabStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_00_MDI"
        Me.Text = "販売ちゃん"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TabStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
