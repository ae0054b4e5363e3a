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
        Me.FileMenu_New_Mitumori = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_New_Nouhin = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_New_Seikyu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_New_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_New_Item_Soro = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_New_Item_Set = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenu_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_Copy_Mitumori = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_Copy_Nouhin = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu_Copy_Seikyu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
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
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.EditMenu_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.EditMenu_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.EditMenu_Grid = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Grid_SpaceInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Grid_SpaceInsert_Up = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Grid_SpaceInsert_Down = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Grid_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu_Grid_Clear = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewMenu_Denpyo = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Item = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewMenu_Sum = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Sum_TokuisakiUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Sum_DayUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu_Sum_DayDenpyoUriSum_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewMenu_Nyukin = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu_CreateDB = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu_ConnectDB = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu_DropDB = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolsMenu_DB_Util = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolsMenu_Import = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu_Import_MNSV = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolsMenu_Import_Text_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolsMenu_Import_Text_Item = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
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
        Me.Tool_View_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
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
        Me.Tool_Print_Denpyo = New System.Windows.Forms.ToolStripButton
        Me.Tool_Print_Etc = New System.Windows.Forms.ToolStripButton
        Me.Tool_Etc4 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Grid = New System.Windows.Forms.ToolStripDropDownButton
        Me.Tool_Grid_SpaceInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_SpaceInsert_Up = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_SpaceInsert_Down = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Grid_Clear = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Etc5 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Company = New System.Windows.Forms.ToolStripButton
        Me.Tool_Import = New System.Windows.Forms.ToolStripDropDownButton
        Me.Tool_Import_Tokuisaki = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Import_Item = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_DB_Util = New System.Windows.Forms.ToolStripButton
        Me.Tool_Etc6 = New System.Windows.Forms.ToolStripSeparator
        Me.Tool_Window_Close = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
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
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu_New, Me.ToolStripSeparator3, Me.FileMenu_Copy, Me.ToolStripSeparator18, Me.FileMenu_Save, Me.ToolStripSeparator4, Me.FileMenu_Print, Me.FileMenu_PrintPreview, Me.FileMenu_PrintSetup, Me.ToolStripSeparator5, Me.FileMenu_Exit})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(85, 22)
        Me.FileMenu.Text = "ファイル(&F)"
        '
        'FileMenu_New
        '
        Me.FileMenu_New.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu_New_Mitumori, Me.FileMenu_New_Nouhin, Me.FileMenu_New_Seikyu, Me.ToolStripSeparator16, Me.FileMenu_New_Tokuisaki, Me.ToolStripSeparator17, Me.FileMenu_New_Item_Soro, Me.FileMenu_New_Item_Set})
        Me.FileMenu_New.Image = CType(resources.GetObject("FileMenu_New.Image"), System.Drawing.Image)
        Me.FileMenu_New.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_New.Name = "FileMenu_New"
        Me.FileMenu_New.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_New.Text = "新規作成(&N)"
        '
        'FileMenu_New_Mitumori
        '
        Me.FileMenu_New_Mitumori.Image = CType(resources.GetObject("FileMenu_New_Mitumori.Image"), System.Drawing.Image)
        Me.FileMenu_New_Mitumori.Name = "FileMenu_New_Mitumori"
        Me.FileMenu_New_Mitumori.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Mitumori.Text = "見積書"
        '
        'FileMenu_New_Nouhin
        '
        Me.FileMenu_New_Nouhin.Image = CType(resources.GetObject("FileMenu_New_Nouhin.Image"), System.Drawing.Image)
        Me.FileMenu_New_Nouhin.Name = "FileMenu_New_Nouhin"
        Me.FileMenu_New_Nouhin.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Nouhin.Text = "納品書"
        '
        'FileMenu_New_Seikyu
        '
        Me.FileMenu_New_Seikyu.Image = CType(resources.GetObject("FileMenu_New_Seikyu.Image"), System.Drawing.Image)
        Me.FileMenu_New_Seikyu.Name = "FileMenu_New_Seikyu"
        Me.FileMenu_New_Seikyu.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Seikyu.Text = "請求書"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(133, 6)
        '
        'FileMenu_New_Tokuisaki
        '
        Me.FileMenu_New_Tokuisaki.Image = CType(resources.GetObject("FileMenu_New_Tokuisaki.Image"), System.Drawing.Image)
        Me.FileMenu_New_Tokuisaki.Name = "FileMenu_New_Tokuisaki"
        Me.FileMenu_New_Tokuisaki.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Tokuisaki.Text = "得意先"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(133, 6)
        '
        'FileMenu_New_Item_Soro
        '
        Me.FileMenu_New_Item_Soro.Image = CType(resources.GetObject("FileMenu_New_Item_Soro.Image"), System.Drawing.Image)
        Me.FileMenu_New_Item_Soro.Name = "FileMenu_New_Item_Soro"
        Me.FileMenu_New_Item_Soro.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Item_Soro.Text = "商品"
        '
        'FileMenu_New_Item_Set
        '
        Me.FileMenu_New_Item_Set.Image = CType(resources.GetObject("FileMenu_New_Item_Set.Image"), System.Drawing.Image)
        Me.FileMenu_New_Item_Set.Name = "FileMenu_New_Item_Set"
        Me.FileMenu_New_Item_Set.Size = New System.Drawing.Size(136, 22)
        Me.FileMenu_New_Item_Set.Text = "セット商品"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(223, 6)
        '
        'FileMenu_Copy
        '
        Me.FileMenu_Copy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu_Copy_Mitumori, Me.FileMenu_Copy_Nouhin, Me.FileMenu_Copy_Seikyu})
        Me.FileMenu_Copy.Image = CType(resources.GetObject("FileMenu_Copy.Image"), System.Drawing.Image)
        Me.FileMenu_Copy.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileMenu_Copy.Name = "FileMenu_Copy"
        Me.FileMenu_Copy.Size = New System.Drawing.Size(226, 22)
        Me.FileMenu_Copy.Text = "複製(&C)"
        '
        'FileMenu_Copy_Mitumori
        '
        Me.FileMenu_Copy_Mitumori.Image = CType(resources.GetObject("FileMenu_Copy_Mitumori.Image"), System.Drawing.Image)
        Me.FileMenu_Copy_Mitumori.Name = "FileMenu_Copy_Mitumori"
        Me.FileMenu_Copy_Mitumori.Size = New System.Drawing.Size(132, 22)
        Me.FileMenu_Copy_Mitumori.Text = "見積書(&M)"
        '
        'FileMenu_Copy_Nouhin
        '
        Me.FileMenu_Copy_Nouhin.Image = CType(resources.GetObject("FileMenu_Copy_Nouhin.Image"), System.Drawing.Image)
        Me.FileMenu_Copy_Nouhin.Name = "FileMenu_Copy_Nouhin"
        Me.FileMenu_Copy_Nouhin.Size = New System.Drawing.Size(132, 22)
        Me.FileMenu_Copy_Nouhin.Text = "納品書(&N)"
        '
        'FileMenu_Copy_Seikyu
        '
        Me.FileMenu_Copy_Seikyu.Image = CType(resources.GetObject("FileMenu_Copy_Seikyu.Image"), System.Drawing.Image)
        Me.FileMenu_Copy_Seikyu.Name = "FileMenu_Copy_Seikyu"
        Me.FileMenu_Copy_Seikyu.Size = New System.Drawing.Size(132, 22)
        Me.FileMenu_Copy_Seikyu.Text = "請求書(&S)"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(223, 6)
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
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditMenu_Cut, Me.EditMenu_Copy, Me.EditMenu_Paste, Me.ToolStripSeparator7, Me.EditMenu_SelectAll, Me.ToolStripSeparator6, Me.EditMenu_Search, Me.ToolStripSeparator14, Me.EditMenu_Edit, Me.EditMenu_Delete, Me.ToolStripSeparator15, Me.EditMenu_Grid})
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(198, 6)
        Me.ToolStripSeparator6.Visible = False
        '
        'EditMenu_Search
        '
        Me.EditMenu_Search.Image = CType(resources.GetObject("EditMenu_Search.Image"), System.Drawing.Image)
        Me.EditMenu_Search.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Search.Name = "EditMenu_Search"
        Me.EditMenu_Search.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Search.Text = "検索(&S)"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(198, 6)
        '
        'EditMenu_Edit
        '
        Me.EditMenu_Edit.Image = CType(resources.GetObject("EditMenu_Edit.Image"), System.Drawing.Image)
        Me.EditMenu_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Edit.Name = "EditMenu_Edit"
        Me.EditMenu_Edit.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Edit.Text = "編集(&E)"
        '
        'EditMenu_Delete
        '
        Me.EditMenu_Delete.Image = CType(resources.GetObject("EditMenu_Delete.Image"), System.Drawing.Image)
        Me.EditMenu_Delete.ImageTransparentColor = System.Drawing.Color.Black
        Me.EditMenu_Delete.Name = "EditMenu_Delete"
        Me.EditMenu_Delete.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Delete.Text = "削除(&D)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(198, 6)
        '
        'EditMenu_Grid
        '
        Me.EditMenu_Grid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditMenu_Grid_SpaceInsert, Me.EditMenu_Grid_Delete, Me.EditMenu_Grid_Clear})
        Me.EditMenu_Grid.Image = CType(resources.GetObject("EditMenu_Grid.Image"), System.Drawing.Image)
        Me.EditMenu_Grid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Grid.Name = "EditMenu_Grid"
        Me.EditMenu_Grid.Size = New System.Drawing.Size(201, 22)
        Me.EditMenu_Grid.Text = "明細行操作(&D)"
        '
        'EditMenu_Grid_SpaceInsert
        '
        Me.EditMenu_Grid_SpaceInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditMenu_Grid_SpaceInsert_Up, Me.EditMenu_Grid_SpaceInsert_Down})
        Me.EditMenu_Grid_SpaceInsert.Name = "EditMenu_Grid_SpaceInsert"
        Me.EditMenu_Grid_SpaceInsert.Size = New System.Drawing.Size(151, 22)
        Me.EditMenu_Grid_SpaceInsert.Text = "空白行挿入(&I)"
        '
        'EditMenu_Grid_SpaceInsert_Up
        '
        Me.EditMenu_Grid_SpaceInsert_Up.Image = CType(resources.GetObject("EditMenu_Grid_SpaceInsert_Up.Image"), System.Drawing.Image)
        Me.EditMenu_Grid_SpaceInsert_Up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Grid_SpaceInsert_Up.Name = "EditMenu_Grid_SpaceInsert_Up"
        Me.EditMenu_Grid_SpaceInsert_Up.Size = New System.Drawing.Size(143, 22)
        Me.EditMenu_Grid_SpaceInsert_Up.Text = "上に挿入(&U)"
        '
        'EditMenu_Grid_SpaceInsert_Down
        '
        Me.EditMenu_Grid_SpaceInsert_Down.Image = CType(resources.GetObject("EditMenu_Grid_SpaceInsert_Down.Image"), System.Drawing.Image)
        Me.EditMenu_Grid_SpaceInsert_Down.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Grid_SpaceInsert_Down.Name = "EditMenu_Grid_SpaceInsert_Down"
        Me.EditMenu_Grid_SpaceInsert_Down.Size = New System.Drawing.Size(143, 22)
        Me.EditMenu_Grid_SpaceInsert_Down.Text = "下に挿入(&D)"
        '
        'EditMenu_Grid_Delete
        '
        Me.EditMenu_Grid_Delete.Image = CType(resources.GetObject("EditMenu_Grid_Delete.Image"), System.Drawing.Image)
        Me.EditMenu_Grid_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditMenu_Grid_Delete.Name = "EditMenu_Grid_Delete"
        Me.EditMenu_Grid_Delete.Size = New System.Drawing.Size(151, 22)
        Me.EditMenu_Grid_Delete.Text = "行削除(&D)"
        '
        'EditMenu_Grid_Clear
        '
        Me.EditMenu_Grid_Clear.Name = "EditMenu_Grid_Clear"
        Me.EditMenu_Grid_Clear.Size = New System.Drawing.Size(151, 22)
        Me.EditMenu_Grid_Clear.Text = "行内容クリア"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenu_Menu, Me.ToolStripSeparator11, Me.ViewMenu_Denpyo, Me.ViewMenu_Tokuisaki, Me.ViewMenu_Item, Me.ToolStripSeparator12, Me.ViewMenu_Sum, Me.ToolStripSeparator13, Me.ViewMenu_Nyukin})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(62, 22)
        Me.ViewMenu.Text = "表示(&V)"
        '
        'ViewMenu_Menu
        '
        Me.ViewMenu_Menu.Name = "ViewMenu_Menu"
        Me.ViewMenu_Menu.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Menu.Text = "メニュー"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(152, 6)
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
        'ViewMenu_Item
        '
        Me.ViewMenu_Item.Image = CType(resources.GetObject("ViewMenu_Item.Image"), System.Drawing.Image)
        Me.ViewMenu_Item.Name = "ViewMenu_Item"
        Me.ViewMenu_Item.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Item.Text = "商品一覧(&I)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(152, 6)
        '
        'ViewMenu_Sum
        '
        Me.ViewMenu_Sum.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenu_Sum_TokuisakiUriSum_1, Me.ViewMenu_Sum_DayUriSum_1, Me.ViewMenu_Sum_DayDenpyoUriSum_1})
        Me.ViewMenu_Sum.Image = CType(resources.GetObject("ViewMenu_Sum.Image"), System.Drawing.Image)
        Me.ViewMenu_Sum.Name = "ViewMenu_Sum"
        Me.ViewMenu_Sum.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Sum.Text = "集計表(&S)"
        '
        'ViewMenu_Sum_TokuisakiUriSum_1
        '
        Me.ViewMenu_Sum_TokuisakiUriSum_1.Name = "ViewMenu_Sum_TokuisakiUriSum_1"
        Me.ViewMenu_Sum_TokuisakiUriSum_1.Size = New System.Drawing.Size(202, 22)
        Me.ViewMenu_Sum_TokuisakiUriSum_1.Text = "得意先別売上集計表(&T)"
        '
        'ViewMenu_Sum_DayUriSum_1
        '
        Me.ViewMenu_Sum_DayUriSum_1.Name = "ViewMenu_Sum_DayUriSum_1"
        Me.ViewMenu_Sum_DayUriSum_1.Size = New System.Drawing.Size(202, 22)
        Me.ViewMenu_Sum_DayUriSum_1.Text = "日別売上集計表(&S)"
        '
        'ViewMenu_Sum_DayDenpyoUriSum_1
        '
        Me.ViewMenu_Sum_DayDenpyoUriSum_1.Name = "ViewMenu_Sum_DayDenpyoUriSum_1"
        Me.ViewMenu_Sum_DayDenpyoUriSum_1.Size = New System.Drawing.Size(202, 22)
        Me.ViewMenu_Sum_DayDenpyoUriSum_1.Text = "日別売上明細表(&M)"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(152, 6)
        '
        'ViewMenu_Nyukin
        '
        Me.ViewMenu_Nyukin.Name = "ViewMenu_Nyukin"
        Me.ViewMenu_Nyukin.Size = New System.Drawing.Size(155, 22)
        Me.ViewMenu_Nyukin.Text = "入金確認表(&N)"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsMenu_CreateDB, Me.ToolsMenu_ConnectDB, Me.ToolsMenu_DropDB, Me.ToolStripSeparator20, Me.ToolsMenu_DB_Util, Me.ToolStripSeparator10, Me.ToolsMenu_Import, Me.ToolStripSeparator21, Me.ToolsMenu_Options})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(74, 22)
        Me.ToolsMenu.Text = "ツール(&T)"
        '
        'ToolsMenu_CreateDB
        '
        Me.ToolsMenu_CreateDB.Image = CType(resources.GetObject("ToolsMenu_CreateDB.Image"), System.Drawing.Image)
        Me.ToolsMenu_CreateDB.Name = "ToolsMenu_CreateDB"
        Me.ToolsMenu_CreateDB.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_CreateDB.Text = "新規データベース作成(&C)"
        '
        'ToolsMenu_ConnectDB
        '
        Me.ToolsMenu_ConnectDB.Name = "ToolsMenu_ConnectDB"
        Me.ToolsMenu_ConnectDB.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_ConnectDB.Text = "接続データベース変更(&N)"
        '
        'ToolsMenu_DropDB
        '
        Me.ToolsMenu_DropDB.Image = CType(resources.GetObject("ToolsMenu_DropDB.Image"), System.Drawing.Image)
        Me.ToolsMenu_DropDB.Name = "ToolsMenu_DropDB"
        Me.ToolsMenu_DropDB.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_DropDB.Text = "データベース削除"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(248, 6)
        '
        'ToolsMenu_DB_Util
        '
        Me.ToolsMenu_DB_Util.Image = CType(resources.GetObject("ToolsMenu_DB_Util.Image"), System.Drawing.Image)
        Me.ToolsMenu_DB_Util.Name = "ToolsMenu_DB_Util"
        Me.ToolsMenu_DB_Util.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_DB_Util.Text = "データベースユーティリティ(&D)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(248, 6)
        '
        'ToolsMenu_Import
        '
        Me.ToolsMenu_Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsMenu_Import_MNSV, Me.ToolStripSeparator22, Me.ToolsMenu_Import_Text_Tokuisaki, Me.ToolStripSeparator23, Me.ToolsMenu_Import_Text_Item, Me.ImportSetMenuItem})
        Me.ToolsMenu_Import.Name = "ToolsMenu_Import"
        Me.ToolsMenu_Import.Size = New System.Drawing.Size(251, 22)
        Me.ToolsMenu_Import.Text = "外部データインポート"
        '
        'ToolsMenu_Import_MNSV
        '
        Me.ToolsMenu_Import_MNSV.Name = "ToolsMenu_Import_MNSV"
        Me.ToolsMenu_Import_MNSV.Size = New System.Drawing.Size(388, 22)
        Me.ToolsMenu_Import_MNSV.Text = "販売ちゃんからインポート"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(385, 6)
        '
        'ToolsMenu_Import_Text_Tokuisaki
        '
        Me.ToolsMenu_Import_Text_Tokuisaki.Name = "ToolsMenu_Import_Text_Tokuisaki"
        Me.ToolsMenu_Import_Text_Tokuisaki.Size = New System.Drawing.Size(388, 22)
        Me.ToolsMenu_Import_Text_Tokuisaki.Text = "テキストファイルから得意先データのインポート"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(385, 6)
        '
        'ToolsMenu_Import_Text_Item
        '
        Me.ToolsMenu_Import_Text_Item.Name = "ToolsMenu_Import_Text_Item"
        Me.ToolsMenu_Import_Text_Item.Size = New System.Drawing.Size(388, 22)
        Me.ToolsMenu_Import_Text_Item.Text = "テキストファイルから商品データ（単品）のインポート"
        '
        'ImportSetMenuItem
        '
        Me.ImportSetMenuItem.Name = "ToolsMenu_Import_Text_Item_Set"
        Me.ImportSetMenuItem.Size = New System.Drawing.Size(388, 22)
        Me.ImportSetMenuItem.Text = "テキストファイルから商品データ（セット）のインポート"
        Me.ImportSetMenuItem.Visible = False
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(248, 6)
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_View, Me.Tool_Etc1, Me.Tool_Search, Me.Tool_Etc2, Me.Tool_Save, Me.Tool_New, Me.Tool_Copy, Me.Tool_Edit, Me.Tool_Delete, Me.Tool_Etc3, Me.Tool_Print_Denpyo, Me.Tool_Print_Etc, Me.Tool_Etc4, Me.Tool_Grid, Me.Tool_Etc5, Me.Tool_Company, Me.Tool_Import, Me.Tool_DB_Util, Me.Tool_Etc6, Me.Tool_Window_Close, Me.ToolStripSeparator9})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Size = New System.Drawing.Size(993, 41)
        Me.ToolStrip.TabIndex = 23
        Me.ToolStrip.Text = "ToolStrip"
        '
        'Tool_View
        '
        Me.Tool_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_View_Menu, Me.ToolStripSeparator19, Me.Tool_View_Denpyo, Me.Tool_View_Tokuisaki, Me.Tool_View_Items, Me.ToolStripSeparator2, Me.Tool_View_Sum, Me.ToolStripSeparator1, Me.Tool_View_Nyukin})
        Me.Tool_View.Image = CType(resources.GetObject("Tool_View.Image"), System.Drawing.Image)
        Me.Tool_View.Name = "Tool_View"
        Me.Tool_View.Size = New System.Drawing.Size(85, 38)
        Me.Tool_View.Text = "一覧表示"
        Me.Tool_View.ToolTipText = "一覧表示"
        '
        'Tool_View_Menu
        '
        Me.Tool_View_Menu.Name = "Tool_View_Menu"
        Me.Tool_View_Menu.Size = New System.Drawing.Size(136, 22)
        Me.Tool_View_Menu.Text = "メニュー"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(133, 6)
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
        'Tool_Print_Denpyo
        '
        Me.Tool_Print_Denpyo.Image = CType(resources.GetObject("Tool_Print_Denpyo.Image"), System.Drawing.Image)
        Me.Tool_Print_Denpyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Print_Denpyo.Name = "Tool_Print_Denpyo"
        Me.Tool_Print_Denpyo.Size = New System.Drawing.Size(36, 38)
        Me.Tool_Print_Denpyo.Text = "印刷"
        Me.Tool_Print_Denpyo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.Tool_Grid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Grid_SpaceInsert, Me.Tool_Grid_Delete, Me.Tool_Grid_Clear})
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
        'Tool_Grid_Clear
        '
        Me.Tool_Grid_Clear.Name = "Tool_Grid_Clear"
        Me.Tool_Grid_Clear.Size = New System.Drawing.Size(148, 22)
        Me.Tool_Grid_Clear.Text = "行内容クリア"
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
        'Tool_Import
        '
        Me.Tool_Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Import_Tokuisaki, Me.Tool_Import_Item})
        Me.Tool_Import.Image = CType(resources.GetObject("Tool_Import.Image"), System.Drawing.Image)
        Me.Tool_Import.ImageTransparentColor = System.Drawing.Color.White
        Me.Tool_Import.Name = "Tool_Import"
        Me.Tool_Import.Size = New System.Drawing.Size(97, 38)
        Me.Tool_Import.Text = "インポート"
        Me.Tool_Import.Visible = False
        '
        'Tool_Import_Tokuisaki
        '
        Me.Tool_Import_Tokuisaki.Name = "Tool_Import_Tokuisaki"
        Me.Tool_Import_Tokuisaki.Size = New System.Drawing.Size(148, 22)
        Me.Tool_Import_Tokuisaki.Text = "得意先データ"
        '
        'Tool_Import_Item
        '
        Me.Tool_Import_Item.Enabled = False
        Me.Tool_Import_Item.Name = "Tool_Import_Item"
        Me.Tool_Import_Item.Size = New System.Drawing.Size(148, 22)
        Me.Tool_Import_Item.Text = "商品データ"
        '
        'Tool_DB_Util
        '
        Me.Tool_DB_Util.Image = CType(resources.GetObject("Tool_DB_Util.Image"), System.Drawing.Image)
        Me.Tool_DB_Util.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_DB_Util.Name = "Tool_DB_Util"
        Me.Tool_DB_Util.Size = New System.Drawing.Size(81, 38)
        Me.Tool_DB_Util.Text = "DBツール"
        '
        'Tool_Etc6
        '
        Me.Tool_Etc6.Name = "Tool_Etc6"
        Me.Tool_Etc6.Size = New System.Drawing.Size(6, 41)
        '
        'Tool_Window_Close
        '
        Me.Tool_Window_Close.Image = CType(resources.GetObject("Tool_Window_Close.Image"), System.Drawing.Image)
        Me.Tool_Window_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Window_Close.Name = "Tool_Window_Close"
        Me.Tool_Window_Close.Size = New System.Drawing.Size(64, 38)
        Me.Tool_Window_Close.Text = "閉じる"
        Me.Tool_Window_Close.ToolTipText = "閉じる"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 41)
        Me.ToolStripSeparator9.Visible = False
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
