Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' WithEvents is what lets a Handles clause in this class bind to these fields, so removing it
    ''' from any field breaks every Handles clause that names it. Assigning a new object to a
    ''' WithEvents field moves those handlers to the new object, and setting it to Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpMenu_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu_CloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu_Options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel_L1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FileMenu_PrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu_PrintSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenu_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu_Denpyo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu_Tokuisaki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel_R2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_R1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Its items below open reports and lists as maximized MDI children, at most one each: a click
    ''' activates an open child whose form Name matches, or else builds, shows and maximizes a new
    ''' one.
    ''' </summary>
    Friend WithEvents Tool_View As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_View_Denpyo As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Opens CustomerDetailsForm, matched by the Name "frm_M02_TokuisakiDetails"; its
    ''' Param_Master_Flag control is hidden before the grid is set up.
    ''' </summary>
    Friend WithEvents Tool_View_Tokuisaki As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Opens ItemDetailsForm, matched by the Name "frm_M03_ItemDetails", with the same steps as the
    ''' customer window.
    ''' </summary>
    Friend WithEvents Tool_View_Items As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tool_View_Sum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_View_Sum_TokuisakiUriSum_1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This and the next item build their grid with InitializeGrid_DayDetail rather than GridView
    ''' before SetControl and Show.
    ''' </summary>
    Friend WithEvents Tool_View_Sum_DayUriSum_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_View_Sum_DayDenpyoUriSum_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Opens PaymentDetailsForm, matched by the Name "frm_41_NyukinDetail"; no flag control is
    ''' hidden for it.
    ''' </summary>
    Friend WithEvents Tool_View_Nyukin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Etc1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Acts on the active child by its Name. It either toggles a resize border between maximized
    ''' and original size or runs a lookup for the focused control, and it does nothing when no
    ''' child is active.
    ''' </summary>
    Friend WithEvents Tool_Search As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Etc2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' In the slip editor, totals are recalculated before SaveSlip runs; in the item set-info
    ''' window, insert_Item runs. Other windows ignore the click.
    ''' </summary>
    Friend WithEvents Tool_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_New As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Always opens a new estimate editor, kind 1 with SyoriKubun 1. It is refused with a message
    ''' when five editors of any kind are already open.
    ''' </summary>
    Friend WithEvents Tool_New_Mitumori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_New_Nouhin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_New_Seikyu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Copy As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Copy_Mitumori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Copy_Nouhin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Copy_Seikyu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Opens the selected slip in an editor with SyoriKubun 2, or activates an editor showing the
    ''' same number and kind. For example, number 12 of kind 3 does not match an open estimate
    ''' numbered 12.
    ''' </summary>
    Friend WithEvents Tool_Edit As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The active window decides what is deleted. In the slip list, FocusedListName chooses between
    ''' deleting the customer and deleting the selected slip.
    ''' </summary>
    Friend WithEvents Tool_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Etc3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tool_Print_Etc As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Etc4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tool_Grid As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Grid_SpaceInsert As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Inserts a line above, in the set-info window or in the slip editor's Details_List1.
    ''' </summary>
    Friend WithEvents Tool_Grid_SpaceInsert_Up As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Inserts a line below, routed the same way as the insert above.
    ''' </summary>
    Friend WithEvents Tool_Grid_SpaceInsert_Down As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Deletes the current line, routed the same way; other windows ignore it.
    ''' </summary>
    Friend WithEvents Tool_Grid_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Etc5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Shows CompanyInfoDialog modally; its title joins _companyName between angle brackets, and
    ''' the dialog is disposed after it closes.
    ''' </summary>
    Friend WithEvents Tool_Company As System.Windows.Forms.ToolStripButton
End Class
