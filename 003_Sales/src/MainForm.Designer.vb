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
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_New = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSeventeen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEighteen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemNineteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorNine = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwenty = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorTen = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyOne = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwentyThree = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyFour = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyFive = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentySix = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorEleven = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_PrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_PrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.EditMenu_SelectAll = New System.Windows.Forms.ToolStripMenuItem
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
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwentyEight = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorTwelve = New System.Windows.Forms.ToolStripSeparator
        Me.ViewMenu_Denpyo = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFour = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEleven = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTwelve = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirteen = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorFive = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemFourteen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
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
        Me.ToolsMenu_Options = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenu_CloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpMenu_About = New System.Windows.Forms.ToolStripMenuItem
        Me.LicenseKeyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomePageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_L1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripStatusLabel_R2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_R1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.Tool_View = New System.Windows.Forms.ToolStripDropDownButton
        Me.MenuItemThirtyOne = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparatorThirteen = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_View_Denpyo = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_View_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_View_Items = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_View_Sum = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_View_Sum_TokuisakiUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_View_Sum_DayUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_View_Sum_DayDenpyoUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_View_Nyukin = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Etc1 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Search = New System.Windows.Forms.ToolStripButton
        Me.Tool_Etc2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Save = New System.Windows.Forms.ToolStripButton
        Me.Tool_New = New System.Windows.Forms.ToolStripDropDownButton
        Me.Tool_New_Mitumori = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_New_Nouhin = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_New_Seikyu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewCustomerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewItemSoloMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Copy = New System.Windows.Forms.ToolStripDropDownButton
        Me.Tool_Copy_Mitumori = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Copy_Nouhin = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Copy_Seikyu = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Edit = New System.Windows.Forms.ToolStripButton
        Me.Tool_Delete = New System.Windows.Forms.ToolStripButton
        Me.Tool_Etc3 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonThree = New System.Windows.Forms.ToolStripButton
        Me.Tool_Print_Etc = New System.Windows.Forms.ToolStripButton
        Me.Tool_Etc4 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Grid = New System.Windows.Forms.ToolStripDropDownButton
        Me.Tool_Grid_SpaceInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_SpaceInsert_Up = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_SpaceInsert_Down = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemThirty = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Etc5 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Company = New System.Windows.Forms.ToolStripButton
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
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(993, 26)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu_New, Me.ToolStripSeparator3, Me.MenuItemTwentyThree, Me.SeparatorEleven, Me.FileMenu_Save, Me.ToolStripSeparator4, Me.FileMenu_Print, Me.FileMenu_PrintPreview, Me.FileMenu_PrintSetup, Me.ToolStripSeparator5, Me.FileMenu_Exit})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(85, 22)
        Me.FileMenu.Text = "ファイル(&F)"
        '
        'FileMenu_New
        '
        Me.FileMenu_New.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSeventeen, Me.MenuItemEighteen, Me.MenuItemNineteen, Me.SeparatorNine, Me.MenuItemTwenty, Me.SeparatorTen, Me.MenuItemTwentyOne, Me.MenuItemTwentyTwo})
        Me.FileMenu_New.Image = CType(resources.GetObject("FileMenu_New.Image"), System.Drawing.Image)
        Me.FileMenu_New.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_New.Name = "FileMenu_New"
        Me.FileMenu_New.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_New.Text = "新規作成(&N)"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(223, 6)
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
        'FileMenu_Save
        '
        Me.FileMenu_Save.Image = CType(resources.GetObject("FileMenu_Save.Image"), System.Drawing.Image)
        Me.FileMenu_Save.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_Save.Name = "FileMenu_Save"
        Me.FileMenu_Save.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_Save.Text = "保存(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(223, 6)
        '
        'FileMenu_Print
        '
        Me.FileMenu_Print.Image = CType(resources.GetObject("FileMenu_Print.Image"), System.Drawing.Image)
        Me.FileMenu_Print.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_Print.Name = "FileMenu_Print"
        Me.FileMenu_Print.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_Print.Text = "印刷(&P)"
        '
        'FileMenu_PrintPreview
        '
        Me.FileMenu_PrintPreview.Image = CType(resources.GetObject("FileMenu_PrintPreview.Image"), System.Drawing.Image)
        Me.FileMenu_PrintPreview.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_PrintPreview.Name = "FileMenu_PrintPreview"
        Me.FileMenu_PrintPreview.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_PrintPreview.Text = "印刷プレビュー(&V)"
        Me.FileMenu_PrintPreview.Visible = False
        '
        'FileMenu_PrintSetup
        '
        Me.FileMenu_PrintSetup.Name = "FileMenu_PrintSetup"
        Me.FileMenu_PrintSetup.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_PrintSetup.Text = "印刷設定"
        Me.FileMenu_PrintSetup.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(223, 6)
        '
        'FileMenu_Exit
        '
        Me.FileMenu_Exit.Image = CType(resources.GetObject("FileMenu_Exit.Image"), System.Drawing.Image)
        Me.FileMenu_Exit.Name = "FileMenu_Exit"
        Me.FileMenu_Exit.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_Exit.Text = "アプリケーションの終了(&X)"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditMenu_Cut, Me.EditMenu_Copy, Me.EditMenu_Paste, Me.ToolStripSeparator7, Me.EditMenu_SelectAll, Me.SeparatorSix, Me.MenuItemFifteen, Me.SeparatorSeven, Me.MenuItemTwentySeven, Me.MenuItemSixteen, Me.SeparatorEight, Me.MenuItemSix})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(61, 22)
        Me.EditMenu.Text = "編集(&E)"
        '
        'EditMenu_Cut
        '
        Me.EditMenu_Cut.Image = CType(resources.GetObject("EditMenu_Cut.Image"), System.Drawing.Image)
        Me.EditMenu_Cut.ImageTransparentColor = System.Drawing.Color.Black
        Me.EditMenu_Cut.Name = "EditMenu_Cut"
        Me.EditMenu_Cut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.EditMenu_Cut.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Cut.Text = "切り取り(&T)"
        Me.EditMenu_Cut.Visible = False
        '
        'EditMenu_Copy
        '
        Me.EditMenu_Copy.Image = CType(resources.GetObject("EditMenu_Copy.Image"), System.Drawing.Image)
        Me.EditMenu_Copy.ImageTransparentColor = System.Drawing.Color.Black
        Me.EditMenu_Copy.Name = "EditMenu_Copy"
        Me.EditMenu_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.EditMenu_Copy.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Copy.Text = "コピー(&C)"
        Me.EditMenu_Copy.Visible = False
        '
        'EditMenu_Paste
        '
        Me.EditMenu_Paste.Image = CType(resources.GetObject("EditMenu_Paste.Image"), System.Drawing.Image)
        Me.EditMenu_Paste.ImageTransparentColor = System.Drawing.Color.Black
        Me.EditMenu_Paste.Name = "EditMenu_Paste"
        Me.EditMenu_Paste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.EditMenu_Paste.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Paste.Text = "貼り付け(&P)"
        Me.EditMenu_Paste.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(198, 6)
        Me.ToolStripSeparator7.Visible = False
        '
        'EditMenu_SelectAll
        '
        Me.EditMenu_SelectAll.Name = "EditMenu_SelectAll"
        Me.EditMenu_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.EditMenu_SelectAll.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_SelectAll.Text = "すべて選択(&A)"
        Me.EditMenu_SelectAll.Visible = False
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
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemTwentyEight, Me.SeparatorTwelve, Me.ViewMenu_Denpyo, Me.ViewMenu_Tokuisaki, Me.MenuItemFour, Me.SeparatorFour, Me.MenuItemFive, Me.SeparatorFive, Me.MenuItemFourteen})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(62, 22)
        Me.ViewMenu.Text = "表示(&V)"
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
        'ViewMenu_Denpyo
        '
        Me.ViewMenu_Denpyo.Image = CType(resources.GetObject("ViewMenu_Denpyo.Image"), System.Drawing.Image)
        Me.ViewMenu_Denpyo.Name = "ViewMenu_Denpyo"
        Me.ViewMenu_Denpyo.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Denpyo.Text = "伝票一覧(&D)"
        '
        'ViewMenu_Tokuisaki
        '
        Me.ViewMenu_Tokuisaki.Image = CType(resources.GetObject("ViewMenu_Tokuisaki.Image"), System.Drawing.Image)
        Me.ViewMenu_Tokuisaki.Name = "ViewMenu_Tokuisaki"
        Me.ViewMenu_Tokuisaki.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Tokuisaki.Text = "得意先一覧(&T)"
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
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemThirtyTwo, Me.MenuItemThirtyThree, Me.MenuItemThirtyFour, Me.SeparatorFourteen, Me.MenuItemThree, Me.SeparatorThree, Me.MenuItemThirtyFive, Me.SeparatorSixteen, Me.ToolsMenu_Options})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(74, 22)
        Me.ToolsMenu.Text = "ツール(&T)"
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
        'ToolsMenu_Options
        '
        Me.ToolsMenu_Options.Image = CType(resources.GetObject("ToolsMenu_Options.Image"), System.Drawing.Image)
        Me.ToolsMenu_Options.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolsMenu_Options.Name = "ToolsMenu_Options"
        Me.ToolsMenu_Options.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_Options.Text = "自社情報(&C)"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindowsMenu_CloseAll})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(102, 22)
        Me.WindowsMenu.Text = "ウィンドウ(&W)"
        '
        'WindowsMenu_CloseAll
        '
        Me.WindowsMenu_CloseAll.Name = "WindowsMenu_CloseAll"
        Me.WindowsMenu_CloseAll.Size = New System.Drawing.Size(165, 22)
        Me.WindowsMenu_CloseAll.Text = "すべて閉じる(&L)"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem, Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.ToolStripSeparator8, Me.HelpMenu_About, Me.LicenseKeyMenuItem, Me.HomePageMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(75, 22)
        Me.HelpMenu.Text = "ヘルプ(&H)"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenu_Help"
        Me.HelpMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.HelpMenuItem.Text = "ヘルプ（&H）"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ContentsToolStripMenuItem.Text = "目次(&C)"
        Me.ContentsToolStripMenuItem.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.IndexToolStripMenuItem.Text = "インデックス(&I)"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(187, 6)
        '
        'HelpMenu_About
        '
        Me.HelpMenu_About.Name = "HelpMenu_About"
        Me.HelpMenu_About.Size = New System.Drawing.Size(190, 22)
        Me.HelpMenu_About.Text = "バージョン情報(&A)..."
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
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_L1, Me.ProgressBar, Me.ToolStripStatusLabel_R2, Me.ToolStripStatusLabel_R1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 402)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(993, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel_L1
        '
        Me.ToolStripStatusLabel_L1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripStatusLabel_L1.Name = "ToolStripStatusLabel_L1"
        Me.ToolStripStatusLabel_L1.Size = New System.Drawing.Size(852, 17)
        Me.ToolStripStatusLabel_L1.Spring = True
        Me.ToolStripStatusLabel_L1.Text = "状態"
        Me.ToolStripStatusLabel_L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ToolStripStatusPB"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Value = 50
        '
        'ToolStripStatusLabel_R2
        '
        Me.ToolStripStatusLabel_R2.Name = "ToolStripStatusLabel_R2"
        Me.ToolStripStatusLabel_R2.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel_R2.Text = " "
        Me.ToolStripStatusLabel_R2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel_R1
        '
        Me.ToolStripStatusLabel_R1.Name = "ToolStripStatusLabel_R1"
        Me.ToolStripStatusLabel_R1.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel_R1.Text = " "
        Me.ToolStripStatusLabel_R1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_View, Me.Tool_Etc1, Me.Tool_Search, Me.Tool_Etc2, Me.Tool_Save, Me.Tool_New, Me.Tool_Copy, Me.Tool_Edit, Me.Tool_Delete, Me.Tool_Etc3, Me.ButtonThree, Me.Tool_Print_Etc, Me.Tool_Etc4, Me.Tool_Grid, Me.Tool_Etc5, Me.Tool_Company, Me.DropDownButton, Me.ButtonOne, Me.SeparatorOne, Me.ButtonTwo, Me.SeparatorTwo})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Size = New System.Drawing.Size(993, 41)
        Me.ToolStrip.TabIndex = 23
        Me.ToolStrip.Text = "ToolStrip"
        '
        'Tool_View
        '
        Me.Tool_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemThirtyOne, Me.SeparatorThirteen, Me.Tool_View_Denpyo, Me.Tool_View_Tokuisaki, Me.Tool_View_Items, Me.ToolStripSeparator2, Me.Tool_View_Sum, Me.ToolStripSeparator1, Me.Tool_View_Nyukin})
        Me.Tool_View.Image = CType(resources.GetObject("Tool_View.Image"), System.Drawing.Image)
        Me.Tool_View.Name = "Tool_View"
        Me.Tool_View.Size = New System.Drawing.Size(85, 38)
        Me.Tool_View.Text = "一覧表示"
        Me.Tool_View.ToolTipText = "一覧表示"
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
        'Tool_View_Denpyo
        '
        Me.Tool_View_Denpyo.Image = CType(resources.GetObject("Tool_View_Denpyo.Image"), System.Drawing.Image)
        Me.Tool_View_Denpyo.Name = "Tool_View_Denpyo"
        Me.Tool_View_Denpyo.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Denpyo.Text = "伝票"
        '
        'Tool_View_Tokuisaki
        '
        Me.Tool_View_Tokuisaki.Image = CType(resources.GetObject("Tool_View_Tokuisaki.Image"), System.Drawing.Image)
        Me.Tool_View_Tokuisaki.Name = "Tool_View_Tokuisaki"
        Me.Tool_View_Tokuisaki.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Tokuisaki.Text = "得意先"
        '
        'Tool_View_Items
        '
        Me.Tool_View_Items.Image = CType(resources.GetObject("Tool_View_Items.Image"), System.Drawing.Image)
        Me.Tool_View_Items.Name = "Tool_View_Items"
        Me.Tool_View_Items.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Items.Text = "商品"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(133, 6)
        '
        'Tool_View_Sum
        '
        Me.Tool_View_Sum.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_View_Sum_TokuisakiUriSum_1, Me.Tool_View_Sum_DayUriSum_1, Me.Tool_View_Sum_DayDenpyoUriSum_1})
        Me.Tool_View_Sum.Image = CType(resources.GetObject("Tool_View_Sum.Image"), System.Drawing.Image)
        Me.Tool_View_Sum.Name = "Tool_View_Sum"
        Me.Tool_View_Sum.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Sum.Text = "集計表"
        '
        'Tool_View_Sum_TokuisakiUriSum_1
        '
        Me.Tool_View_Sum_TokuisakiUriSum_1.Name = "Tool_View_Sum_TokuisakiUriSum_1"
        Me.Tool_View_Sum_TokuisakiUriSum_1.Size = New System.Drawing.Size(184, 22)
        Me.Tool_View_Sum_TokuisakiUriSum_1.Text = "得意先別売上集計表"
        '
        'Tool_View_Sum_DayUriSum_1
        '
        Me.Tool_View_Sum_DayUriSum_1.Name = "Tool_View_Sum_DayUriSum_1"
        Me.Tool_View_Sum_DayUriSum_1.Size = New System.Drawing.Size(184, 22)
        Me.Tool_View_Sum_DayUriSum_1.Text = "日別売上集計表"
        '
        'Tool_View_Sum_DayDenpyoUriSum_1
        '
        Me.Tool_View_Sum_DayDenpyoUriSum_1.Name = "Tool_View_Sum_DayDenpyoUriSum_1"
        Me.Tool_View_Sum_DayDenpyoUriSum_1.Size = New System.Drawing.Size(184, 22)
        Me.Tool_View_Sum_DayDenpyoUriSum_1.Text = "日別売上明細表"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        'Tool_View_Nyukin
        '
        Me.Tool_View_Nyukin.Name = "Tool_View_Nyukin"
        Me.Tool_View_Nyukin.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Nyukin.Text = "入金確認表"
        '
        'Tool_Etc1
        '
        Me.Tool_Etc1.Name = "Tool_Etc1"
        Me.Tool_Etc1.Size = New System.Drawing.Size(6, 41)
        '
        'Tool_Search
        '
        Me.Tool_Search.Image = CType(resources.GetObject("Tool_Search.Image"), System.Drawing.Image)
        Me.Tool_Search.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tool_Search.Name = "Tool_Search"
        Me.Tool_Search.Size = New System.Drawing.Size(52, 38)
        Me.Tool_Search.Text = "検索"
        Me.Tool_Search.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tool_Etc2
        '
        Me.Tool_Etc2.Name = "Tool_Etc2"
        Me.Tool_Etc2.Size = New System.Drawing.Size(6, 41)
        '
        'Tool_Save
        '
        Me.Tool_Save.Image = CType(resources.GetObject("Tool_Save.Image"), System.Drawing.Image)
        Me.Tool_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Save.Name = "Tool_Save"
        Me.Tool_Save.Size = New System.Drawing.Size(52, 38)
        Me.Tool_Save.Text = "保存"
        '
        'Tool_New
        '
        Me.Tool_New.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_New_Mitumori, Me.Tool_New_Nouhin, Me.Tool_New_Seikyu, Me.NewMenuSeparator, Me.NewCustomerMenuItem, Me.NewSeparator, Me.NewItemSoloMenuItem, Me.NewSetMenuItem})
        Me.Tool_New.Image = CType(resources.GetObject("Tool_New.Image"), System.Drawing.Image)
        Me.Tool_New.Name = "Tool_New"
        Me.Tool_New.Size = New System.Drawing.Size(69, 38)
        Me.Tool_New.Text = "新規作成"
        Me.Tool_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_New_Mitumori
        '
        Me.Tool_New_Mitumori.Image = CType(resources.GetObject("Tool_New_Mitumori.Image"), System.Drawing.Image)
        Me.Tool_New_Mitumori.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_New_Mitumori.Name = "Tool_New_Mitumori"
        Me.Tool_New_Mitumori.Size = New System.Drawing.Size(136, 22)
        Me.Tool_New_Mitumori.Text = "見積書"
        '
        'Tool_New_Nouhin
        '
        Me.Tool_New_Nouhin.Image = CType(resources.GetObject("Tool_New_Nouhin.Image"), System.Drawing.Image)
        Me.Tool_New_Nouhin.Name = "Tool_New_Nouhin"
        Me.Tool_New_Nouhin.Size = New System.Drawing.Size(136, 22)
        Me.Tool_New_Nouhin.Text = "納品書"
        '
        'Tool_New_Seikyu
        '
        Me.Tool_New_Seikyu.Image = CType(resources.GetObject("Tool_New_Seikyu.Image"), System.Drawing.Image)
        Me.Tool_New_Seikyu.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_New_Seikyu.Name = "Tool_New_Seikyu"
        Me.Tool_New_Seikyu.Size = New System.Drawing.Size(136, 22)
        Me.Tool_New_Seikyu.Text = "請求書"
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
        'Tool_Copy
        '
        Me.Tool_Copy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Copy_Mitumori, Me.Tool_Copy_Nouhin, Me.Tool_Copy_Seikyu})
        Me.Tool_Copy.Image = CType(resources.GetObject("Tool_Copy.Image"), System.Drawing.Image)
        Me.Tool_Copy.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Copy.Name = "Tool_Copy"
        Me.Tool_Copy.Size = New System.Drawing.Size(45, 38)
        Me.Tool_Copy.Text = "複製"
        Me.Tool_Copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Copy_Mitumori
        '
        Me.Tool_Copy_Mitumori.Image = CType(resources.GetObject("Tool_Copy_Mitumori.Image"), System.Drawing.Image)
        Me.Tool_Copy_Mitumori.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Copy_Mitumori.Name = "Tool_Copy_Mitumori"
        Me.Tool_Copy_Mitumori.Size = New System.Drawing.Size(112, 22)
        Me.Tool_Copy_Mitumori.Text = "見積書"
        '
        'Tool_Copy_Nouhin
        '
        Me.Tool_Copy_Nouhin.Image = CType(resources.GetObject("Tool_Copy_Nouhin.Image"), System.Drawing.Image)
        Me.Tool_Copy_Nouhin.Name = "Tool_Copy_Nouhin"
        Me.Tool_Copy_Nouhin.Size = New System.Drawing.Size(112, 22)
        Me.Tool_Copy_Nouhin.Text = "納品書"
        '
        'Tool_Copy_Seikyu
        '
        Me.Tool_Copy_Seikyu.Image = CType(resources.GetObject("Tool_Copy_Seikyu.Image"), System.Drawing.Image)
        Me.Tool_Copy_Seikyu.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Copy_Seikyu.Name = "Tool_Copy_Seikyu"
        Me.Tool_Copy_Seikyu.Size = New System.Drawing.Size(112, 22)
        Me.Tool_Copy_Seikyu.Text = "請求書"
        '
        'Tool_Edit
        '
        Me.Tool_Edit.Image = CType(resources.GetObject("Tool_Edit.Image"), System.Drawing.Image)
        Me.Tool_Edit.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Edit.Name = "Tool_Edit"
        Me.Tool_Edit.Size = New System.Drawing.Size(52, 38)
        Me.Tool_Edit.Text = "編集"
        '
        'Tool_Delete
        '
        Me.Tool_Delete.Image = CType(resources.GetObject("Tool_Delete.Image"), System.Drawing.Image)
        Me.Tool_Delete.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Delete.Name = "Tool_Delete"
        Me.Tool_Delete.Size = New System.Drawing.Size(52, 38)
        Me.Tool_Delete.Text = "削除"
        '
        'Tool_Etc3
        '
        Me.Tool_Etc3.Name = "Tool_Etc3"
        Me.Tool_Etc3.Size = New System.Drawing.Size(6, 41)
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
        'Tool_Print_Etc
        '
        Me.Tool_Print_Etc.Image = CType(resources.GetObject("Tool_Print_Etc.Image"), System.Drawing.Image)
        Me.Tool_Print_Etc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Print_Etc.Name = "Tool_Print_Etc"
        Me.Tool_Print_Etc.Size = New System.Drawing.Size(36, 38)
        Me.Tool_Print_Etc.Text = "印刷"
        Me.Tool_Print_Etc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Print_Etc.Visible = False
        '
        'Tool_Etc4
        '
        Me.Tool_Etc4.Name = "Tool_Etc4"
        Me.Tool_Etc4.Size = New System.Drawing.Size(6, 41)
        '
        'Tool_Grid
        '
        Me.Tool_Grid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Grid_SpaceInsert, Me.Tool_Grid_Delete, Me.MenuItemThirty})
        Me.Tool_Grid.Image = CType(resources.GetObject("Tool_Grid.Image"), System.Drawing.Image)
        Me.Tool_Grid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Grid.Name = "Tool_Grid"
        Me.Tool_Grid.Size = New System.Drawing.Size(97, 38)
        Me.Tool_Grid.Text = "明細行操作"
        '
        'Tool_Grid_SpaceInsert
        '
        Me.Tool_Grid_SpaceInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Grid_SpaceInsert_Up, Me.Tool_Grid_SpaceInsert_Down})
        Me.Tool_Grid_SpaceInsert.Name = "Tool_Grid_SpaceInsert"
        Me.Tool_Grid_SpaceInsert.Size = New System.Drawing.Size(148, 22)
        Me.Tool_Grid_SpaceInsert.Text = "空白行挿入"
        '
        'Tool_Grid_SpaceInsert_Up
        '
        Me.Tool_Grid_SpaceInsert_Up.Image = CType(resources.GetObject("Tool_Grid_SpaceInsert_Up.Image"), System.Drawing.Image)
        Me.Tool_Grid_SpaceInsert_Up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Grid_SpaceInsert_Up.Name = "Tool_Grid_SpaceInsert_Up"
        Me.Tool_Grid_SpaceInsert_Up.Size = New System.Drawing.Size(124, 22)
        Me.Tool_Grid_SpaceInsert_Up.Text = "上に挿入"
        '
        'Tool_Grid_SpaceInsert_Down
        '
        Me.Tool_Grid_SpaceInsert_Down.Image = CType(resources.GetObject("Tool_Grid_SpaceInsert_Down.Image"), System.Drawing.Image)
        Me.Tool_Grid_SpaceInsert_Down.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Grid_SpaceInsert_Down.Name = "Tool_Grid_SpaceInsert_Down"
        Me.Tool_Grid_SpaceInsert_Down.Size = New System.Drawing.Size(124, 22)
        Me.Tool_Grid_SpaceInsert_Down.Text = "下に挿入"
        '
        'Tool_Grid_Delete
        '
        Me.Tool_Grid_Delete.Image = CType(resources.GetObject("Tool_Grid_Delete.Image"), System.Drawing.Image)
        Me.Tool_Grid_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Grid_Delete.Name = "Tool_Grid_Delete"
        Me.Tool_Grid_Delete.Size = New System.Drawing.Size(148, 22)
        Me.Tool_Grid_Delete.Text = "行削除"
        '
        'MenuItemThirty
        '
        Me.MenuItemThirty.Name = "Tool_Grid_Clear"
        Me.MenuItemThirty.Size = New System.Drawing.Size(148, 22)
        Me.MenuItemThirty.Text = "行内容クリア"
        '
        'Tool_Etc5
        '
        Me.Tool_Etc5.Name = "Tool_Etc5"
        Me.Tool_Etc5.Size = New System.Drawing.Size(6, 41)
        '
        'Tool_Company
        '
        Me.Tool_Company.Image = CType(resources.GetObject("Tool_Company.Image"), System.Drawing.Image)
        Me.Tool_Company.ImageTransparentColor = System.Drawing.Color.Black
        Me.Tool_Company.Name = "Tool_Company"
        Me.Tool_Company.Size = New System.Drawing.Size(76, 38)
        Me.Tool_Company.Text = "自社情報"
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
