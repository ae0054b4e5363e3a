' Declares the delivery note (納品書) editor form: the designer-created controls, the slip state it
' keeps, and its construction and disposal. The constructor first builds the controls. It then
' takes the database connection string from MainForm.Instance and loads the company settings row
' into _companySettings, which the rest of the class reads later. A shared Current property lets
' outside code reach one editor instance without holding a reference to it. DenpyoNoText exposes
' the slip number as text.
Imports System.Data.SqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DeliveryNoteForm
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are Nothing until assigned. WithEvents lets methods of this class attach to
    ''' their events with Handles clauses.
    ''' </summary>
    Friend WithEvents pnl_Detail_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_DetalsCount As System.Windows.Forms.Label
    Friend WithEvents lbl_Detail_Header As System.Windows.Forms.Label
    Friend WithEvents PB_Header As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents pnl_Detail As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Detail As System.Windows.Forms.Label
    Friend WithEvents PB_Detail As System.Windows.Forms.PictureBox
    Friend WithEvents cmb_Nyukin As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Nyukin As System.Windows.Forms.Label
    Friend WithEvents txt_Place As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Place As System.Windows.Forms.Label
    Friend WithEvents txt_How As System.Windows.Forms.TextBox
    Friend WithEvents txt_Nouki As System.Windows.Forms.TextBox
    Friend WithEvents txt_Kigen As System.Windows.Forms.TextBox
    Friend WithEvents lbl_How As System.Windows.Forms.Label
    Friend WithEvents lbl_Nouki As System.Windows.Forms.Label
    Friend WithEvents lbl_Kigen As System.Windows.Forms.Label
    Friend WithEvents txt_NouhinsakiName As System.Windows.Forms.TextBox
    Friend WithEvents txt_NouhinsakiCode As System.Windows.Forms.TextBox
    Friend WithEvents txt_TokuisakiCode As System.Windows.Forms.TextBox
    Friend WithEvents txt_DenpyoNo_OLD As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Nouhinsaki_Etc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nouhinsaki_Etc1 As System.Windows.Forms.Label
    Friend WithEvents txt_TokuisakiName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Kingaku_Out_Etc As System.Windows.Forms.Label
    Friend WithEvents cmb_Kingaku_Out As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Kingaku_Out As System.Windows.Forms.Label
    Friend WithEvents lbl_Nouhinsaki As System.Windows.Forms.Label
    Friend WithEvents cmb_Keisyo2 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Title As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents lbl_Tokuisaki As System.Windows.Forms.Label
    Friend WithEvents dtp_DenpyoDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_DenpyoDate As System.Windows.Forms.Label
    Friend WithEvents txt_DenpyoNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DenpyoNo As System.Windows.Forms.Label
    Friend WithEvents cmb_Keisyo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This is the detail grid. Its type comes from the Details_List namespace rather than
    ''' System.Windows.Forms.
    ''' </summary>
    Friend WithEvents Details_List1 As Details_List.Details_List
    Friend WithEvents pnl_Details As System.Windows.Forms.Panel
    Friend WithEvents pnl_Footer As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Footer As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PB_Memo As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_Bikou As System.Windows.Forms.Panel
    Friend WithEvents txt_Bikou4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bikou3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bikou2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bikou1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_UpdatePC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UpdatePC As System.Windows.Forms.Label
    Friend WithEvents txt_UpdateDate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UpdateDate As System.Windows.Forms.Label
    Friend WithEvents txt_AddNewPC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AddNewPC As System.Windows.Forms.Label
    Friend WithEvents txt_AddNewDate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AddNewDate As System.Windows.Forms.Label

    ''' <summary>
    ''' Being Shared, there is one slot for the whole process. Every open DeliveryNoteForm sees the
    ''' same value through Current.
    ''' </summary>
    Private Shared _current As DeliveryNoteForm

    ''' <summary>
    ''' These public fields have no property logic behind them, so callers read and write them
    ''' directly. Nothing in this code checks their values.
    ''' </summary>
    Public IsConfirmed As Boolean
    Public ConsigneeName As String
    Public CustomerName As String
    Public Remarks As String
    Private _connectionString As String
    Public DenpyoKbn As Integer
    Public SyoriKubun As Integer
    ''' <summary>
    ''' The default is 0, so DenpyoNoText returns "0" until a caller sets a slip number.
    ''' </summary>
    Public DenpyoNo As Integer
    Private _quantityFormat As String
    Private _categoryText As String
    Private IsEditing As Boolean
    Private _statusText As String
    Private _addedDate As Date
    Private _addedPcName As String
    Private _updatedDate As Date
    Private _updatedPcName As String
    ''' <summary>
    ''' The table is created when the field is initialised, before the constructor body runs, so
    ''' TryFillDataTable receives an existing table. If no row has SEQ=1, it stays without rows, so
    ''' readers should check Rows.Count before reading row 0.
    ''' </summary>
    Private _companySettings As New DataTable
    Private _activeControlName As String
    Private _focusedColumn As Integer
    Private _focusedRow As Integer

    ''' <summary>
    ''' The customer list, opened as a picker, writes the chosen code here.
    ''' </summary>
    Public SelectedCustomerCode As String = ""

    ''' <summary>
    ''' The data file is MainForm's, and TM_自社 (row SEQ=1) is read once for the numbering and the
    ''' decimal places.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The form must not be constructed before MainForm.Instance is set. Reading DbConnection
        ' through a Nothing instance throws a NullReferenceException.
        _connectionString = MainForm.Instance.DbConnection
        ' This call depends on _connectionString from the line above. The WHERE clause limits the
        ' result to the single SEQ=1 settings row.
        Utilities.DataHelpers.TryFillDataTable(_companySettings, _connectionString, "SELECT * FROM TM_自社 WHERE SEQ=1")
    End Sub

    ''' <summary>
    ''' The editor activated last, which MainForm's 検索 acts on.
    ''' </summary>
    Public Shared ReadOnly Property Current() As DeliveryNoteForm
        Get
            ' This returns Nothing until _current is assigned, so callers must test the result
            ' before using it.
            Return _current
        End Get
    End Property

    ''' <summary>
    ''' The number of the slip to load, as the callers put it in the title.
    ''' </summary>
    Public ReadOnly Property DenpyoNoText() As String
        Get
            ' Integer.ToString adds no group separators, so a DenpyoNo of 1234 gives "1234" and a
            ' negative value keeps its minus sign.
            Return DenpyoNo.ToString
        End Get
    End Property

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, as on the finalizer path, the component container is left
            ' alone. The Nothing check covers a form whose designer code never created a
            ' container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
