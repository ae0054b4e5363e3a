' Defines the application's main window as a designer-backed partial form. It declares the menu,
' tool and status strips, print documents, help provider and image list, and disposes designer
' components on close. Its instance fields hold the Jet database connection string and folder, the
' config file path and the company, customer and slip text used for printing. They also keep
' pagination counters, report file names and working DataTables. All field initializers run when
' the form is constructed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        ' Components are released only when disposing is True, meaning an explicit Dispose call
        ' rather than finalization.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any method with a Handles clause naming them receives
    ''' their events as soon as a control is assigned to the field.
    ''' </summary>
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents MdiTabStrip1 As MdiTabStrip.MdiTabStrip
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripStatusPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents PrintDocument_TokuisakiPrint_1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument_ItemPrint_1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolsMenu_Import_Text_Item_Set As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tool_New_Tokuisaki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tool_New_Item_Solo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_New_Set As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu_LicenseKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu_HomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IL_BackGround As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The path is built from Application.StartupPath when the form is created. It points at
    ''' Data0100.mdb inside the same Database folder that _databaseFolder names, through the Jet 4.0
    ''' OLE DB provider.
    ''' </summary>
    Private _connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\Database\Data0100.mdb"
    Private _rowThreshold As Integer = 10
    Private _maxRowsPerPage As Integer = 30
    Private _databaseFolder As String = Application.StartupPath & "\Database"
    Private _defaultDbName As String = ""
    Private _serverName As String = ""
    Private _configFilePath As String = Application.StartupPath & "\Config.ini"
    Private _appTitle As String = "販売ちゃん"
    Private _dataFileLabel As String = ""
    Private _companyName As String = ""
    Private _filterName As String = ""
    Private _connectionString2 As String = ""
    ''' <summary>
    ''' The field is Shared, so every MainForm instance sees the same value.
    ''' </summary>
    Private Shared _instance As MainForm
    Private _localHostName As String = My.Computer.Name
    Public IsInitializing As Boolean = False
    Public IsLicensed As Boolean = False
    ''' <summary>
    ''' The array stays Nothing until assigned, so indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Public StatusFlags As Boolean()
    ''' <summary>
    ''' Shadows hides the read-only CompanyName inherited from Control. Code typed as MainForm reads
    ''' this field, while code holding the form as Form or Control still gets the base property.
    ''' </summary>
    Public Shadows CompanyName As String = ""
    Public CompanyAddress As String = ""
    Public CompanyPhone As String = ""
    Public CustomerName As String = ""
    Public CustomerAddress As String = ""
    Public CustomerHonorific As String = ""
    Public SlipNote As String = ""
    Public Remarks As String = ""
    Public _orderNumber As String = ""
    Public _deliveryNumber As String = ""
    Public _invoiceNumber As String = ""
    ''' <summary>
    ''' Now is captured once, at construction, and is not refreshed by itself.
    ''' </summary>
    Public PrintedAt As DateTime = Now
    Public PageNumber As String = ""
    Public Footer As String = ""
    Public Reference As String = ""
    Private _dateFrom As String = ""
    Private ExtraReportFile1 As String = ""
    Private DetailReportFile As String = ""
    Private _toCode As String = ""
    Private ReportFileName As String = ""
    Private SlipNumber As Integer = 0
    Private DocumentType As Integer = 0
    Private Details As DetailLine()
    Private PageCount As Integer
    ''' <summary>
    ''' Each instance gets its own empty table, so these fields are never Nothing.
    ''' </summary>
    Private CompanyTable As DataTable = New DataTable()
    Private _denpyoTable As DataTable = New DataTable()
    Private HeaderTable As DataTable = New DataTable()
    Private DetailTable As DataTable = New DataTable()
    Private CustomerTitleMode As Integer
    Private PreviousReportKind As Integer
    Private PageIndex As Integer
    Private PrimaryReportFile As String
    Private SecondaryReportFile As String
    Private DocumentKind As String
    Private DocumentTitle As String
    Private ReportKind As Integer = 1
    Private LineCursor As Integer = 0
    Private PageStartIndex As Integer = 0
    Private FilterClause As String
    Private _filePath As String
    Private _exportFormat As String
    Private FilterDescription As String
    Private ResultTable As DataTable = New DataTable()
    Private _totalAmount As Double = 0.0
    Private _taxAmount As Double = 0.0
    Private _backdropScale As Double = 0.0
    Private _rowHeight As Integer = 120
    Private _displayFont As Font = New Font("Segoe UI", 14.0F)
    Private PageNumber2 As Integer = 0
    Private PrintStartTime As DateTime
    ''' <summary>
    ''' The image file is read while the form is constructed, so a missing or unreadable
    ''' BackImage.png makes creating MainForm throw.
    ''' </summary>
    Private _backdropImage As Bitmap = New Bitmap(IO.Path.Combine(Application.StartupPath, "BackImage.png"))

    ''' <summary>
    ''' VB runs the field initializers above before this body, so the connection string, paths and
    ''' background image already exist when InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
