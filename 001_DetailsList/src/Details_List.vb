' Builds and runs an editable grid of line items as a user control, in one of two layouts chosen
' by ListType (0 or 1). Setting ListType rebuilds the header labels, the row controls and the
' footer, in that order, because rows and footer are placed from the header labels' Left and
' Width. Row cells live in parallel arrays indexed by row. Handlers identify a cell by its Tag
' (the row index) and by its Name prefix (the column). Focus, validation and the line operations
' feed GetTotalKingaku, which writes the footer totals, and each change of the total text raises
' TotalKingakuChange.
Imports System.Drawing.Drawing2D

Public Class Details_List
#Region "Private Structure"
    ''' <summary>
    ''' Snapshot of one row's texts. BackupDetailArray fills an array of these, so the line
    ''' operations can rewrite rows from a copy while the controls are being overwritten. ItemNo is
    ''' filled only in layout 0 and JANCode only in layout 1. Zeikubun takes the combo text in
    ''' layout 0 and the label text in layout 1.
    ''' </summary>
    Private Structure Detail
        Dim ItemNo As String
        Dim ItemCode As String
        Dim ItemName As String
        Dim Suryo As String
        Dim Tani As String
        Dim Tanka As String
        Dim Kingaku As String
        Dim Zeikubun As String
        Dim JANCode As String
    End Structure
#End Region

#Region "Component row and column definitely"
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
    End Sub
    ''' <summary>
    ''' Header label count, for indexes 0 to 10, one per header column including the hidden ones.
    ''' Loops over ColumnsHeaderItems rely on it matching the array that CreateColumnHeader
    ''' allocates.
    ''' </summary>
    Private MaxColumnsCount As Integer = 11
    ''' <summary>
    ''' Public, so the host can read column positions. CreateColumnHeader rebuilds the array and
    ''' disposes the old labels, so label references taken before a ListType change point at
    ''' disposed labels afterwards.
    ''' </summary>
    Public ColumnsHeaderItems() As Label
    Private _ColumnsHeadersFont As Font = New Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    ''' <summary>
    ''' Declared without a type. CreateColumnHeader copies it to each header label's ForeColor.
    ''' </summary>
    Dim ColumnsHeadersForeColor = Color.RoyalBlue
    ''' <summary>
    ''' Row count for the current layout. CreateDetailRows overwrites it with 50 in layout 0 or 25
    ''' in layout 1, and the row loops and the line operations are bounded by it.
    ''' </summary>
    Private MaxRowsCount As Integer = 50
    ''' <summary>
    ''' Parallel per-row control arrays: index n in each belongs to the row panel
    ''' pnl_Detail_List(n). txt_ItemNo_List and cmb_Zeikubun_List are allocated only in layout 0;
    ''' lbl_Zeikubun_List and txt_JAN_List only in layout 1.
    ''' </summary>
    Private pnl_Detail_List() As Panel
    Private lbl_No_List() As Label
    Private txt_ItemNo_List() As TextBox
    Private txt_ItemCode_List() As TextBox
    Private txt_ItemName_List() As TextBox
    Private txt_Suryo_List() As TextBox
    Private txt_Tani_List() As ComboBox
    Private txt_Tanka_List() As TextBox
    Private txt_Kingaku_List() As TextBox
    Private lbl_Zeikubun_List() As Label
    Private cmb_Zeikubun_List() As ComboBox
    Private txt_JAN_List() As TextBox
    Private img_LineProc_List() As PictureBox
    Public lbl_RowNoForeColor As System.Drawing.Color = Color.RoyalBlue
    ''' <summary>
    ''' Shading for odd rows and for the footer background; even rows keep the panel's default
    ''' BackColor. Cells copy the colour of their row panel, and the focus and validation handlers
    ''' restore that colour when a cell is left.
    ''' </summary>
    Public lbl_BackColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
    ''' <summary>
    ''' Row fonts: bold for the row numbers, regular for text boxes and combos. CreateDetailRows
    ''' applies them to every rebuilt row.
    ''' </summary>
    Private _RowsNoFont = New Font("MS Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Private _RowsTextFont = New Font("MS Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Private _RowsComboBoxFont = New Font("MS Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    ''' <summary>
    ''' _ColumnNo and _RowNo record the cell that last got focus, in the column numbering of the
    ''' current layout. They stay set after focus leaves, so the line operations act on the last
    ''' focused row.
    ''' </summary>
    Private _ColumnNo As Integer = 0
    Private _RowNo As Integer = 0
    ''' <summary>
    ''' 0 or 1. Selects which columns exist (layout 0 has the item number and a Zeikubun combo;
    ''' layout 1 has a Zeikubun label and the JAN column) and which footer is shown.
    ''' </summary>
    Private _ListType As Integer = 0
    ''' <summary>
    ''' Hint text for the focused cell. Detail_Control_GotFocus sets it; focus loss and numeric
    ''' validation clear it. It is exposed only through StatusText, and no event is raised when it
    ''' changes.
    ''' </summary>
    Private _StatusText As String = ""
    ''' <summary>
    ''' Number format for Suryo cells, applied on focus loss, on validation and when SuryoFormat is
    ''' set. With this default, 12.34 is shown as 12.3 and 1234 as 1,234.0.
    ''' </summary>
    Private _SuryoFormat As String = "#,##0.0"
    ''' <summary>
    ''' True while a row cell has focus: GotFocus sets it and LostFocus clears it.
    ''' </summary>
    Private _ToolLineProcEnabled As Boolean = False
#End Region

#Region "Event declaration"
    ''' <summary>
    ''' Raised from Detail_Control_GotFocus with the layout's column number and the row index of the
    ''' newly focused cell.
    ''' </summary>
    Public Event ColumnRowChanged(ByVal Column As Integer, ByVal Row As Integer)
    ''' <summary>
    ''' Raised after a non-empty item code passes Detail_Control_INT_Validating.
    ''' </summary>
    Public Event ItemCodeChanged(ByVal Column As Integer, ByVal Row As Integer, ByVal ItemCode As String)
    ''' <summary>
    ''' Raised by txt_Total_Kingaku_TextChanged when the total text changes, and directly with 0
    ''' when the layout 1 footer is reset.
    ''' </summary>
    Public Event TotalKingakuChange(ByVal TotalKingaku As Long)
#End Region

    ''' <summary>
    ''' Setting ListType first builds the header, rows and footer, and the later setters depend on
    ''' that: RowNoForeColor loops over the row labels, and HowToCalc and Zeiritu write to footer
    ''' controls. HowToCalc -1 clears the rounding selection, so GetTotalKingaku adds no tax until a
    ''' rounding item is chosen. Zeiritu 0 replaces the 5 that CreateFooter set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ListType = 0
        SuryoFormat = "#,##0.0"
        RowNoForeColor = Color.RoyalBlue
        HowToCalc = -1
        Zeiritu = 0
        ColumnsHeadersFont = New Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128I, Byte))
    End Sub
    ''' <summary>
    ''' The setter applies the font to the header labels that exist now. CreateColumnHeader also
    ''' reads _ColumnsHeadersFont, so the choice survives a ListType rebuild.
    ''' </summary>
    Public Property ColumnsHeadersFont() As Font
        Get
            Return _ColumnsHeadersFont
        End Get
        Set(ByVal value As Font)
            _ColumnsHeadersFont = value
            ColumnsHeadersFontChange()
        End Set
    End Property
    ''' <summary>
    ''' Right edge of the last visible header column in index order. With the widths set in
    ''' CreateColumnHeader, this is 898 for layout 0 and 969 for layout 1. CreateDetailRows sizes
    ''' each row panel from it, so it is only meaningful after the header has been built.
    ''' </summary>
    Public ReadOnly Property ColumnTotalWidth() As Integer
        Get
            Dim ReturnWidth As Integer = 0
            For ColumnIndex = 0 To MaxColumnsCount - 1
                If ColumnsHeaderItems(ColumnIndex).Visible Then
                    ReturnWidth = ColumnsHeaderItems(ColumnIndex).Left + ColumnsHeaderItems(ColumnIndex).Width
                End If
            Next
            Return ReturnWidth
        End Get
    End Property
    ''' <summary>
    ''' The setter recolours the existing row-number labels. CreateDetailRows also uses the stored
    ''' value, so rows from later rebuilds keep the colour.
    ''' </summary>
    Public Property RowNoForeColor() As System.Drawing.Color
        Get
            Return lbl_RowNoForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            lbl_RowNoForeColor = value
            For RowIndex = 0 To MaxRowsCount - 1
                lbl_No_List(RowIndex).ForeColor = value
            Next
        End Set
    End Property
    Public ReadOnly Property MaxRows() As Integer
        Get
            Return MaxRowsCount
        End Get
    End Property
    Public ReadOnly Property CurrentColumn() As Integer
        Get
            Return _ColumnNo
        End Get
    End Property
    Public ReadOnly Property CurrentRow() As Integer
        Get
            Return _RowNo
        End Get
    End Property
    ''' <summary>
    ''' Rebuilding disposes all row controls, so all row content is lost. The order matters:
    ''' CreateDetailRows and CreateFooter read the ColumnsHeaderItems positions that
    ''' CreateColumnHeader has just set. CreateDetailRows suspends and resumes layout on its own.
    ''' </summary>
    Public Property ListType() As Integer
        Get
            Return _ListType
        End Get
        Set(ByVal value As Integer)
            _ListType = value
            Me.ResumeLayout()
            CreateColumnHeader()
            CreateDetailRows()
            CreateFooter()
        End Set
    End Property
    ''' <summary>
    ''' Reformats numeric Suryo texts at once; for example, with "#,##0.00", "1,234.0" becomes
    ''' "1,234.00". Non-numeric texts are left as they are.
    ''' </summary>
    Public Property SuryoFormat() As String
        Get
            Return _SuryoFormat
        End Get
        Set(ByVal value As String)
            _SuryoFormat = value
            For dlCnt As Integer = 0 To MaxRowsCount - 1
                If IsNumeric(txt_Suryo_List(dlCnt).Text) Then
                    txt_Suryo_List(dlCnt).Text = Format(CDbl(txt_Suryo_List(dlCnt).Text), value)
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Appends the items to each row's unit combo. Setting it twice adds the items twice. Rows
    ''' built by a later ListType change start with empty lists.
    ''' </summary>
    Public WriteOnly Property TaniArray() As Array
        Set(ByVal value As Array)
            For dlCnt As Integer = 0 To MaxRowsCount - 1
                txt_Tani_List(dlCnt).Items.AddRange(value)
            Next
        End Set
    End Property
    Public ReadOnly Property StatusText() As String
        Get
            Return _StatusText
        End Get
    End Property
    Dim _ConsumptionTax As Boolean
    ''' <summary>
    ''' Read only by GetTotalKingaku, in layout 0; when it is False, no tax is added. Setting it
    ''' does not recompute the totals.
    ''' </summary>
    Public Property ConsumptionTax() As Boolean
        Get
            Return _ConsumptionTax
        End Get
        Set(ByVal Value As Boolean)
            _ConsumptionTax = Value
        End Set
    End Property
    Dim _Zeiritu As Integer = 0
    ''' <summary>
    ''' Tax rate in percent. Writing txt_Zeiritu.Value raises its ValueChanged, whose handler copies
    ''' the value back into _Zeiritu and recomputes; the GetTotalKingaku call that follows
    ''' recomputes again.
    ''' </summary>
    Public Property Zeiritu() As Integer
        Get
            Return _Zeiritu
        End Get
        Set(ByVal Value As Integer)
            _Zeiritu = Value
            If IsNumeric(Value) Then
                txt_Zeiritu.Value = Value
            Else
                txt_Zeiritu.Value = 0
            End If
            GetTotalKingaku()
        End Set
    End Property
    Dim _HowToCalc As Integer = -1
    ''' <summary>
    ''' Index into the rounding combo: 0, 1 or 2, or -1 for none. Only layout 0 pushes it to
    ''' cmb_HowToCalc, whose SelectedIndexChanged handler stores the index again and recomputes. In
    ''' layout 1 only the field changes.
    ''' </summary>
    Public Property HowToCalc() As Integer
        Get
            Return _HowToCalc
        End Get
        Set(ByVal Value As Integer)
            _HowToCalc = Value
            If _ListType = 0 Then
                cmb_HowToCalc.SelectedIndex = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' These footer properties convert the displayed, comma-formatted text back to Long. They
    ''' reflect the last GetTotalKingaku run rather than recomputing anything.
    ''' </summary>
    Public ReadOnly Property KazeiKingaku() As Long
        Get
            Return txt_KazeiKingaku.Text
        End Get
    End Property
    Public ReadOnly Property SyoukeiKingaku() As Long
        Get
            Return txt_Syoukei.Text
        End Get
    End Property
    Public ReadOnly Property Zeigaku() As Long
        Get
            Return txt_Zei.Text
        End Get
    End Property
    ''' <summary>
    ''' Layout 1 discount shown in the footer. The setter formats the value; unlike
    ''' txt_Discount_Validating, it neither negates the value nor recomputes the total.
    ''' </summary>
    Public Property Discount() As Long
        Get
            Return txt_Discount.Text
        End Get
        Set(ByVal Value As Long)
            txt_Discount.Text = Format(Value, "#,##0")
        End Set
    End Property
    Public ReadOnly Property TotalKingaku() As Long
        Get
            Return txt_Total_Kingaku.Text
        End Get
    End Property
    Public ReadOnly Property ToolLineProcEnabled() As Boolean
        Get
            Return _ToolLineProcEnabled
        End Get
    End Property
    ''' <summary>
    ''' Returns whichever child control has focus, which may be a footer control rather than a grid
    ''' cell.
    ''' </summary>
    Public ReadOnly Property ActiveCell() As Control
        Get
            Return Me.ActiveControl
        End Get
    End Property
    ''' <summary>
    ''' Default property indexed by (Column, Row). In layout 0 the columns are: 0 row number, 1
    ''' ItemNo, 2 ItemCode, 3 ItemName, 4 Suryo, 5 Tani, 6 Tanka, 7 Kingaku, 8 Zeikubun combo.
    ''' Layout 1 drops ItemNo and shifts the rest down, with 7 the Zeikubun label and 8 JAN. These
    ''' numbers match ColumnRowChanged, not the ColumnsHeaderItems indexes. Other columns read ""
    ''' and writes to them are ignored.
    ''' </summary>
    Default Public Property DetailText(ByVal Column As Integer, ByVal Row As Integer) As String
        Get
            Dim ReturnText As String = ""
            If _ListType = 0 Then
                Select Case Column
                    Case 0 : ReturnText = lbl_No_List(Row).Text
                    Case 1 : ReturnText = txt_ItemNo_List(Row).Text
                    Case 2 : ReturnText = txt_ItemCode_List(Row).Text
                    Case 3 : ReturnText = txt_ItemName_List(Row).Text
                    Case 4 : ReturnText = txt_Suryo_List(Row).Text
                    Case 5 : ReturnText = txt_Tani_List(Row).Text
                    Case 6 : ReturnText = txt_Tanka_List(Row).Text
                    Case 7 : ReturnText = txt_Kingaku_List(Row).Text
                    Case 8 : ReturnText = cmb_Zeikubun_List(Row).Text
                End Select
            Else
                Select Case Column
                    Case 0 : ReturnText = lbl_No_List(Row).Text
                    Case 1 : ReturnText = txt_ItemCode_List(Row).Text
                    Case 2 : ReturnText = txt_ItemName_List(Row).Text
                    Case 3 : ReturnText = txt_Suryo_List(Row).Text
                    Case 4 : ReturnText = txt_Tani_List(Row).Text
                    Case 5 : ReturnText = txt_Tanka_List(Row).Text
                    Case 6 : ReturnText = txt_Kingaku_List(Row).Text
                    Case 7 : ReturnText = lbl_Zeikubun_List(Row).Text
                    Case 8 : ReturnText = txt_JAN_List(Row).Text
                End Select
            End If

            Return ReturnText
        End Get
        Set(ByVal Value As String)
            If _ListType = 0 Then
                Select Case Column
                    Case 0 : lbl_No_List(Row).Text = Value
                    Case 1 : txt_ItemNo_List(Row).Text = Value
                    Case 2 : txt_ItemCode_List(Row).Text = Value
                    Case 3 : txt_ItemName_List(Row).Text = Value
                    Case 4 : txt_Suryo_List(Row).Text = Value
                    Case 5 : txt_Tani_List(Row).Text = Value
                    Case 6 : txt_Tanka_List(Row).Text = Value
                    Case 7 : txt_Kingaku_List(Row).Text = Value
                    Case 8 : cmb_Zeikubun_List(Row).Text = Value
                End Select
            Else
                Select Case Column
                    Case 0 : lbl_No_List(Row).Text = Value
                    Case 1 : txt_ItemCode_List(Row).Text = Value
                    Case 2 : txt_ItemName_List(Row).Text = Value
                    Case 3 : txt_Suryo_List(Row).Text = Value
                    Case 4 : txt_Tani_List(Row).Text = Value
                    Case 5 : txt_Tanka_List(Row).Text = Value
                    Case 6 : txt_Kingaku_List(Row).Text = Value
                    Case 7 : lbl_Zeikubun_List(Row).Text = Value
                    Case 8 : txt_JAN_List(Row).Text = Value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns a new 9-element string array for one row, in the same column order as DetailText.
    ''' For ListType values other than 0 and 1, every element stays Nothing.
    ''' </summary>
    Public Property DetailArray(ByVal Row As Integer) As Array
        Get
            Dim ReturnDetail(8) As String
            Select Case _ListType
                Case 0
                    ReturnDetail(0) = lbl_No_List(Row).Text
                    ReturnDetail(1) = txt_ItemNo_List(Row).Text
                    ReturnDetail(2) = txt_ItemCode_List(Row).Text
                    ReturnDetail(3) = txt_ItemName_List(Row).Text
                    ReturnDetail(4) = txt_Suryo_List(Row).Text
                    ReturnDetail(5) = txt_Tani_List(Row).Text
                    ReturnDetail(6) = txt_Tanka_List(Row).Text
                    ReturnDetail(7) = txt_Kingaku_List(Row).Text
                    ReturnDetail(8) = cmb_Zeikubun_List(Row).Text
                Case 1
                    ReturnDetail(0) = lbl_No_List(Row).Text
                    ReturnDetail(1) = txt_ItemCode_List(Row).Text
                    ReturnDetail(2) = txt_ItemName_List(Row).Text
                    ReturnDetail(3) = txt_Suryo_List(Row).Text
                    ReturnDetail(4) = txt_Tani_List(Row).Text
                    ReturnDetail(5) = txt_Tanka_List(Row).Text
                    ReturnDetail(6) = txt_Kingaku_List(Row).Text
                    ReturnDetail(7) = lbl_Zeikubun_List(Row).Text
                    ReturnDetail(8) = txt_JAN_List(Row).Text
            End Select

            Return ReturnDetail
        End Get
        Set(ByVal Value As Array)
            Select Case _ListType
                Case 0
                    txt_ItemNo_List(Row).Text = Value(1)
                    txt_ItemCode_List(Row).Text = Value(2)
                    txt_ItemName_List(Row).Text = Value(3)
                    txt_Suryo_List(Row).Text = Value(4)
                    txt_Tani_List(Row).Text = Value(5)
                    txt_Tanka_List(Row).Text = Value(6)
                    txt_Kingaku_List(Row).Text = Value(7)
                    cmb_Zeikubun_List(Row).Text = Value(8)
                Case 1
                    txt_ItemCode_List(Row).Text = Value(1)
                    txt_ItemName_List(Row).Text = Value(2)
                    txt_Suryo_List(Row).Text = Value(3)
                    txt_Tani_List(Row).Text = Value(4)
                    txt_Tanka_List(Row).Text = Value(5)
                    txt_Kingaku_List(Row).Text = Value(6)
                    lbl_Zeikubun_List(Row).Text = Value(7)
                    txt_JAN_List(Row).Text = Value(8)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' カラムヘッダーの表示
    ''' </summary>
    Private Sub CreateColumnHeader()
        ' Running x position for the layout pass after the creation loop.
        Dim NextLeft As Integer = 0

        pnl_Details_Header.Height = 24
        ' Old labels are disposed before Clear, since Clear only detaches them. A copy made with
        ' ToArray is iterated because disposing a label removes it from the collection.
        For Each OldItem As Control In pnl_Details_Header.Controls.Cast(Of Control).ToArray() : OldItem.Dispose() : Next
        pnl_Details_Header.Controls.Clear()
        ReDim ColumnsHeaderItems(MaxColumnsCount - 1)

        ' All eleven labels are created, including columns hidden in this layout, so indexes 0 to
        ' 10 stay valid for every reader of ColumnsHeaderItems.
        For NewColumn = 0 To MaxColumnsCount - 1
            ColumnsHeaderItems(NewColumn) = New Label
            ColumnsHeaderItems(NewColumn).Name = "ColumnsHeaderItems_List_" & NewColumn.ToString
            ColumnsHeaderItems(NewColumn).Tag = NewColumn
            ColumnsHeaderItems(NewColumn).AutoSize = False
            ColumnsHeaderItems(NewColumn).Parent = pnl_Details_Header
            ColumnsHeaderItems(NewColumn).ForeColor = ColumnsHeadersForeColor
            ColumnsHeaderItems(NewColumn).TextAlign = ContentAlignment.MiddleCenter

            ' Column 1 is visible only in layout 0, and column 9 only in layout 1; the others are
            ' visible in both. Widths by index: 40, 45, 75, 330, 80, 55, 80, 100, 68, 116, 25.
            Select Case NewColumn
                Case 0   '行番号
                    ColumnsHeaderItems(NewColumn).Text = ""
                    ColumnsHeaderItems(NewColumn).Width = 40
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 1   '項目
                    ColumnsHeaderItems(NewColumn).Text = "項目"
                    ColumnsHeaderItems(NewColumn).Width = 45
                    If _ListType = 0 Then
                        ColumnsHeaderItems(NewColumn).Visible = True
                    Else
                        ColumnsHeaderItems(NewColumn).Visible = False
                    End If
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 2   '商品コード
                    ColumnsHeaderItems(NewColumn).Text = "商品ｺｰﾄﾞ"
                    ColumnsHeaderItems(NewColumn).Width = 75
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 3   '商品名
                    ColumnsHeaderItems(NewColumn).Text = "商品名"
                    ColumnsHeaderItems(NewColumn).Width = 330
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 4   '数量
                    ColumnsHeaderItems(NewColumn).Text = "数量"
                    ColumnsHeaderItems(NewColumn).Width = 80
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 5   '単位
                    ColumnsHeaderItems(NewColumn).Text = "単位"
                    ColumnsHeaderItems(NewColumn).Width = 55
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 6   '単価
                    ColumnsHeaderItems(NewColumn).Text = "単価"
                    ColumnsHeaderItems(NewColumn).Width = 80
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 7   '金額
                    ColumnsHeaderItems(NewColumn).Text = "金額"
                    ColumnsHeaderItems(NewColumn).Width = 100
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 8   '税区分
                    ColumnsHeaderItems(NewColumn).Text = "税区分"
                    ColumnsHeaderItems(NewColumn).Width = 68
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 9   'JANｺｰﾄﾞ
                    ColumnsHeaderItems(NewColumn).Text = "JANｺｰﾄﾞ"
                    ColumnsHeaderItems(NewColumn).Width = 116
                    If _ListType = 0 Then
                        ColumnsHeaderItems(NewColumn).Visible = False
                    Else
                        ColumnsHeaderItems(NewColumn).Visible = True
                    End If
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
                Case 10  'スペース
                    ColumnsHeaderItems(NewColumn).Text = " "
                    ColumnsHeaderItems(NewColumn).Width = 25
                    ColumnsHeaderItems(NewColumn).Visible = True
                    ColumnsHeaderItems(NewColumn).Font = _ColumnsHeadersFont
            End Select

            ' Custom paint draws the gradient and the text; see ColumnsHeaderItems_Paint.
            AddHandler ColumnsHeaderItems(NewColumn).Paint, AddressOf ColumnsHeaderItems_Paint
        Next
        ' Packs the visible labels left to right; a hidden label keeps Left 0. Layout 0 gives
        ' lefts 0, 40, 85, 160, 490, 570, 625, 705, 805 and 873 for columns 0 to 8 and 10. Layout
        ' 1 gives 0, 40, 115, 445, 525, 580, 660, 760, 828 and 944 for columns 0 and 2 to 10.
        For NewColumn = 0 To MaxColumnsCount - 1
            If ColumnsHeaderItems(NewColumn).Visible Then
                ColumnsHeaderItems(NewColumn).Left = NextLeft
                NextLeft = ColumnsHeaderItems(NewColumn).Left + ColumnsHeaderItems(NewColumn).Width
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called by the ColumnsHeadersFont setter, and needs CreateColumnHeader to have filled the
    ''' array first.
    ''' </summary>
    Private Sub ColumnsHeadersFontChange()
        For dlCnt = 0 To MaxColumnsCount - 1
            ColumnsHeaderItems(dlCnt).Font = _ColumnsHeadersFont
        Next
    End Sub
    ''' <summary>
    ''' 明細行の表示
    ''' </summary>
    Private Sub CreateDetailRows()
        ' Read before the rows are built, so the header must already be laid out for this layout.
        Dim DetailWidth As Integer = ColumnTotalWidth
        Dim TabIndexNo As Integer = 0
        ' Items for the layout 0 Zeikubun combo. GetTotalKingaku counts a row as taxable only when
        ' its combo text equals the first item.
        Dim Zeikubun() As String = {"外税", "非課税"}

        If _ListType = 0 Then
            MaxRowsCount = 50
        Else
            MaxRowsCount = 25
        End If

        ' Layout stays suspended while up to 50 rows of controls are added, and is released by
        ' ResumeLayout(False) at the end.
        Me.SuspendLayout()
        pnl_Details_List.BackColor = Color.White
        ' Old row panels are disposed together with their child cells before new arrays replace
        ' the references.
        For Each OldRow As Control In pnl_Details_List.Controls.Cast(Of Control).ToArray() : OldRow.Dispose() : Next
        pnl_Details_List.Controls.Clear()
        ' The arrays for the other layout's columns are not resized here. Afterwards, only the
        ' arrays that belong to the current layout hold live controls.
        ReDim pnl_Detail_List(MaxRowsCount - 1)
        ReDim lbl_No_List(MaxRowsCount - 1)
        If _ListType = 0 Then
            ReDim txt_ItemNo_List(MaxRowsCount - 1)
        End If
        ReDim txt_ItemCode_List(MaxRowsCount - 1)
        ReDim txt_ItemName_List(MaxRowsCount - 1)
        ReDim txt_Suryo_List(MaxRowsCount - 1)
        ReDim txt_Tani_List(MaxRowsCount - 1)
        ReDim txt_Tanka_List(MaxRowsCount - 1)
        ReDim txt_Kingaku_List(MaxRowsCount - 1)
        If _ListType = 0 Then
            ReDim cmb_Zeikubun_List(MaxRowsCount - 1)
        Else
            ReDim lbl_Zeikubun_List(MaxRowsCount - 1)
            ReDim txt_JAN_List(MaxRowsCount - 1)
        End If
        ReDim img_LineProc_List(MaxRowsCount - 1)

        ' Row panels are 23 pixels tall and stacked at y = row × 23, so row 3 sits at y = 69.
        For NewRow = 0 To MaxRowsCount - 1
            '------------------------------------------------------------------------------空き行
            pnl_Detail_List(NewRow) = New Panel
            pnl_Detail_List(NewRow).Name = "pnl_Detail_List_" & NewRow.ToString
            pnl_Detail_List(NewRow).Tag = NewRow
            pnl_Detail_List(NewRow).Location = New System.Drawing.Point(0, NewRow * 23)
            ' The width from this Size is overwritten on the next line, where it becomes the
            ' header's total width plus 3; only the height of 23 remains from here.
            pnl_Detail_List(NewRow).Size = New System.Drawing.Size(pnl_Details_List.Width + 5, 23)
            pnl_Detail_List(NewRow).Width = DetailWidth + 3
            pnl_Detail_List(NewRow).AutoSize = False
            pnl_Detail_List(NewRow).AutoScroll = False
            pnl_Detail_List(NewRow).BorderStyle = BorderStyle.FixedSingle
            pnl_Detail_List(NewRow).Parent = pnl_Details_List
            ' Odd rows (the second, fourth and so on) get the shaded colour. Each cell copies its
            ' panel's BackColor, so the stripe spans the whole row.
            If NewRow Mod 2 = 1 Then
                pnl_Detail_List(NewRow).BackColor = lbl_BackColor
            End If
            AddHandler pnl_Detail_List(NewRow).Paint, AddressOf pnl_Detail_List_Paint
            '------------------------------------------------------------------------------空き行
            '------------------------------------------------------------------------------行番号
            lbl_No_List(NewRow) = New Label
            lbl_No_List(NewRow).Parent = pnl_Detail_List(NewRow)
            lbl_No_List(NewRow).TextAlign = ContentAlignment.MiddleRight
            lbl_No_List(NewRow).AutoSize = False
            lbl_No_List(NewRow).BorderStyle = BorderStyle.None
            lbl_No_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            lbl_No_List(NewRow).ForeColor = lbl_RowNoForeColor
            lbl_No_List(NewRow).Font = _RowsNoFont
            lbl_No_List(NewRow).Name = "lbl_No_List_" & NewRow.ToString
            lbl_No_List(NewRow).Tag = NewRow
            ' Row numbers are shown 1-based, while Tag and all the arrays are 0-based.
            lbl_No_List(NewRow).Text = (NewRow + 1).ToString
            lbl_No_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(0).Width - 5, 20)
            lbl_No_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(0).Left, 2)
            '------------------------------------------------------------------------------行番号
            '------------------------------------------------------------------------------項目
            If _ListType = 0 Then
                txt_ItemNo_List(NewRow) = New TextBox
                txt_ItemNo_List(NewRow).Parent = pnl_Detail_List(NewRow)
                txt_ItemNo_List(NewRow).TextAlign = HorizontalAlignment.Right
                txt_ItemNo_List(NewRow).BorderStyle = BorderStyle.None
                txt_ItemNo_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
                txt_ItemNo_List(NewRow).ImeMode = ImeMode.Off
                txt_ItemNo_List(NewRow).Font = _RowsTextFont
                txt_ItemNo_List(NewRow).Name = "txt_ItemNo_List_" & NewRow.ToString
                ' Tag holds the row index, which the focus, validation and mouse handlers read to
                ' find the row. The Name prefix tells them the column, so both must be kept when
                ' cells are added or renamed.
                txt_ItemNo_List(NewRow).Tag = NewRow
                ' Centres the text box vertically in the 23-pixel row from its PreferredHeight,
                ' raised by 2 pixels. Horizontally it is inset 2 pixels and is 6 pixels narrower
                ' than its header column.
                txt_ItemNo_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(1).Left + 2, (pnl_Detail_List(NewRow).Height - txt_ItemNo_List(NewRow).PreferredHeight) / 2 - 2)
                txt_ItemNo_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(1).Width - 6, 20)
                ' TabIndex counts up across the whole grid row by row, so Tab walks through one
                ' row's cells and then moves to the next row.
                txt_ItemNo_List(NewRow).TabIndex = TabIndexNo
                TabIndexNo += 1
                AddHandler txt_ItemNo_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
                AddHandler txt_ItemNo_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
                ' The item number, name, unit and JAN cells use the string validator, which limits
                ' Shift-JIS byte length. The code, quantity, unit price and amount cells use the
                ' numeric validator.
                AddHandler txt_ItemNo_List(NewRow).Validating, AddressOf Detail_Control_STR_Validating
            End If
            '------------------------------------------------------------------------------項目
            '------------------------------------------------------------------------------商品ｺｰﾄﾞ
            txt_ItemCode_List(NewRow) = New TextBox
            txt_ItemCode_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_ItemCode_List(NewRow).TextAlign = HorizontalAlignment.Right
            txt_ItemCode_List(NewRow).BorderStyle = BorderStyle.None
            txt_ItemCode_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_ItemCode_List(NewRow).ImeMode = ImeMode.Disable
            txt_ItemCode_List(NewRow).Font = _RowsTextFont
            txt_ItemCode_List(NewRow).Name = "txt_ItemCode_List_" & NewRow.ToString
            txt_ItemCode_List(NewRow).Tag = NewRow
            txt_ItemCode_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(2).Left + 2, (pnl_Detail_List(NewRow).Height - txt_ItemCode_List(NewRow).PreferredHeight) / 2 - 2)
            txt_ItemCode_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(2).Width - 6, 20)
            txt_ItemCode_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_ItemCode_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_ItemCode_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_ItemCode_List(NewRow).Validating, AddressOf Detail_Control_INT_Validating
            '------------------------------------------------------------------------------商品ｺｰﾄﾞ
            '------------------------------------------------------------------------------商品名
            txt_ItemName_List(NewRow) = New TextBox
            txt_ItemName_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_ItemName_List(NewRow).TextAlign = HorizontalAlignment.Left
            txt_ItemName_List(NewRow).BorderStyle = BorderStyle.None
            txt_ItemName_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_ItemName_List(NewRow).ImeMode = ImeMode.Hiragana
            txt_ItemName_List(NewRow).Font = _RowsTextFont
            txt_ItemName_List(NewRow).Name = "txt_ItemName_List_" & NewRow.ToString
            txt_ItemName_List(NewRow).Tag = NewRow
            txt_ItemName_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(3).Left + 2, (pnl_Detail_List(NewRow).Height - txt_ItemName_List(NewRow).PreferredHeight) / 2 - 2)
            txt_ItemName_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(3).Width - 6, 20)
            txt_ItemName_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_ItemName_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_ItemName_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_ItemName_List(NewRow).Validating, AddressOf Detail_Control_STR_Validating
            '------------------------------------------------------------------------------商品名
            '------------------------------------------------------------------------------数量
            txt_Suryo_List(NewRow) = New TextBox
            txt_Suryo_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_Suryo_List(NewRow).TextAlign = HorizontalAlignment.Right
            txt_Suryo_List(NewRow).BorderStyle = BorderStyle.None
            txt_Suryo_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_Suryo_List(NewRow).ImeMode = ImeMode.Off
            txt_Suryo_List(NewRow).Font = _RowsTextFont
            ' MaxLength limits typed characters: 6 for Suryo, 7 for Tanka and 9 for Kingaku. Text
            ' set from code is not limited by it.
            txt_Suryo_List(NewRow).MaxLength = 6
            txt_Suryo_List(NewRow).Name = "txt_Suryo_List_" & NewRow.ToString
            txt_Suryo_List(NewRow).Tag = NewRow
            txt_Suryo_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(4).Left + 2, (pnl_Detail_List(NewRow).Height - txt_Suryo_List(NewRow).PreferredHeight) / 2 - 2)
            txt_Suryo_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(4).Width - 6, 20)
            txt_Suryo_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_Suryo_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_Suryo_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_Suryo_List(NewRow).Validating, AddressOf Detail_Control_INT_Validating
            '------------------------------------------------------------------------------数量
            '------------------------------------------------------------------------------単位
            txt_Tani_List(NewRow) = New ComboBox
            txt_Tani_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_Tani_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_Tani_List(NewRow).ImeMode = ImeMode.Hiragana
            txt_Tani_List(NewRow).Font = _RowsComboBoxFont
            ' An editable drop-down: the unit can be typed or picked from the items supplied
            ' through TaniArray.
            txt_Tani_List(NewRow).DropDownStyle = ComboBoxStyle.DropDown
            txt_Tani_List(NewRow).Name = "txt_Tani_List_" & NewRow.ToString
            txt_Tani_List(NewRow).Tag = NewRow
            txt_Tani_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(5).Left, (pnl_Detail_List(NewRow).Height - txt_Tani_List(NewRow).PreferredHeight) / 2 - 1)
            txt_Tani_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(5).Width - 2, 20)
            txt_Tani_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_Tani_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_Tani_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_Tani_List(NewRow).Validating, AddressOf Detail_Control_STR_Validating
            '------------------------------------------------------------------------------単位
            '------------------------------------------------------------------------------単価
            txt_Tanka_List(NewRow) = New TextBox
            txt_Tanka_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_Tanka_List(NewRow).TextAlign = HorizontalAlignment.Right
            txt_Tanka_List(NewRow).BorderStyle = BorderStyle.None
            txt_Tanka_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_Tanka_List(NewRow).ImeMode = ImeMode.Off
            txt_Tanka_List(NewRow).Font = _RowsTextFont
            txt_Tanka_List(NewRow).MaxLength = 7
            txt_Tanka_List(NewRow).Name = "txt_Tanka_List_" & NewRow.ToString
            txt_Tanka_List(NewRow).Tag = NewRow
            txt_Tanka_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(6).Left + 2, (pnl_Detail_List(NewRow).Height - txt_Tanka_List(NewRow).PreferredHeight) / 2 - 2)
            txt_Tanka_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(6).Width - 6, 20)
            txt_Tanka_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_Tanka_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_Tanka_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_Tanka_List(NewRow).Validating, AddressOf Detail_Control_INT_Validating
            '------------------------------------------------------------------------------単価
            '------------------------------------------------------------------------------金額
            txt_Kingaku_List(NewRow) = New TextBox
            txt_Kingaku_List(NewRow).Parent = pnl_Detail_List(NewRow)
            txt_Kingaku_List(NewRow).TextAlign = HorizontalAlignment.Right
            txt_Kingaku_List(NewRow).BorderStyle = BorderStyle.None
            txt_Kingaku_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
            txt_Kingaku_List(NewRow).ImeMode = ImeMode.Off
            txt_Kingaku_List(NewRow).Font = _RowsTextFont
            txt_Kingaku_List(NewRow).MaxLength = 9
            txt_Kingaku_List(NewRow).Name = "txt_Kingaku_List_" & NewRow.ToString
            txt_Kingaku_List(NewRow).Tag = NewRow
            txt_Kingaku_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(7).Left + 2, (pnl_Detail_List(NewRow).Height - txt_Kingaku_List(NewRow).PreferredHeight) / 2 - 2)
            txt_Kingaku_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(7).Width - 6, 20)
            txt_Kingaku_List(NewRow).TabIndex = TabIndexNo
            TabIndexNo += 1
            AddHandler txt_Kingaku_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
            AddHandler txt_Kingaku_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
            AddHandler txt_Kingaku_List(NewRow).Validating, AddressOf Detail_Control_INT_Validating
            '------------------------------------------------------------------------------金額
            If _ListType = 0 Then
                '------------------------------------------------------------------------------税区分
                cmb_Zeikubun_List(NewRow) = New ComboBox
                cmb_Zeikubun_List(NewRow).Parent = pnl_Detail_List(NewRow)
                cmb_Zeikubun_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
                cmb_Zeikubun_List(NewRow).ImeMode = ImeMode.Hiragana
                cmb_Zeikubun_List(NewRow).Font = _RowsComboBoxFont
                ' Each new row starts with the first item selected, which GetTotalKingaku treats
                ' as taxable.
                cmb_Zeikubun_List(NewRow).Items.AddRange(Zeikubun)
                cmb_Zeikubun_List(NewRow).SelectedIndex = 0
                cmb_Zeikubun_List(NewRow).DropDownStyle = ComboBoxStyle.DropDownList
                cmb_Zeikubun_List(NewRow).Name = "cmb_Zeikubun_List_" & NewRow.ToString
                cmb_Zeikubun_List(NewRow).Tag = NewRow
                cmb_Zeikubun_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(8).Left, (pnl_Detail_List(NewRow).Height - cmb_Zeikubun_List(NewRow).PreferredHeight) / 2 - 1)
                cmb_Zeikubun_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(8).Width - 2, 20)
                cmb_Zeikubun_List(NewRow).TabIndex = TabIndexNo
                TabIndexNo += 1
                AddHandler cmb_Zeikubun_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
                AddHandler cmb_Zeikubun_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
                ' A change of selection recomputes the totals at once, since taxability depends on
                ' it. The handler is attached after the initial selection, so building the rows
                ' triggers no recomputation.
                AddHandler cmb_Zeikubun_List(NewRow).SelectedIndexChanged, AddressOf cmb_Zeikubun_List_SelectedIndexChanged
                '------------------------------------------------------------------------------税区分
            Else
                '------------------------------------------------------------------------------税区分
                lbl_Zeikubun_List(NewRow) = New Label
                lbl_Zeikubun_List(NewRow).Parent = pnl_Detail_List(NewRow)
                lbl_Zeikubun_List(NewRow).AutoSize = False
                lbl_Zeikubun_List(NewRow).TextAlign = ContentAlignment.MiddleCenter
                lbl_Zeikubun_List(NewRow).BorderStyle = BorderStyle.None
                lbl_Zeikubun_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
                lbl_Zeikubun_List(NewRow).ImeMode = ImeMode.Off
                lbl_Zeikubun_List(NewRow).Font = _RowsTextFont
                lbl_Zeikubun_List(NewRow).Name = "lbl_Zeikubun_List_" & NewRow.ToString
                lbl_Zeikubun_List(NewRow).Tag = NewRow
                lbl_Zeikubun_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(8).Left + 2, 0)
                lbl_Zeikubun_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(8).Width - 4, 20)
                '------------------------------------------------------------------------------税区分

                '------------------------------------------------------------------------------JANｺｰﾄﾞ
                txt_JAN_List(NewRow) = New TextBox
                txt_JAN_List(NewRow).Parent = pnl_Detail_List(NewRow)
                txt_JAN_List(NewRow).TextAlign = HorizontalAlignment.Right
                txt_JAN_List(NewRow).BorderStyle = BorderStyle.None
                txt_JAN_List(NewRow).BackColor = pnl_Detail_List(NewRow).BackColor
                txt_JAN_List(NewRow).ImeMode = ImeMode.Disable
                txt_JAN_List(NewRow).Font = _RowsTextFont
                txt_JAN_List(NewRow).Name = "txt_JAN_List_" & NewRow.ToString
                txt_JAN_List(NewRow).Tag = NewRow
                txt_JAN_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(9).Left + 2, (pnl_Detail_List(NewRow).Height - txt_JAN_List(NewRow).PreferredHeight) / 2 - 2)
                txt_JAN_List(NewRow).Size = New System.Drawing.Size(ColumnsHeaderItems(9).Width - 6, 20)
                txt_JAN_List(NewRow).TabIndex = TabIndexNo
                TabIndexNo += 1
                AddHandler txt_JAN_List(NewRow).GotFocus, AddressOf Detail_Control_GotFocus
                AddHandler txt_JAN_List(NewRow).LostFocus, AddressOf Detail_Control_LostFocus
                AddHandler txt_JAN_List(NewRow).Validating, AddressOf Detail_Control_STR_Validating
                '------------------------------------------------------------------------------JANｺｰﾄﾞ
            End If
            '------------------------------------------------------------------------------行操作
            img_LineProc_List(NewRow) = New PictureBox
            img_LineProc_List(NewRow).Parent = pnl_Detail_List(NewRow)
            ' Shows the first image of IL_LineProc. A mouse press on it opens the line-operation
            ' menu.
            img_LineProc_List(NewRow).Image = IL_LineProc.Images(0)
            img_LineProc_List(NewRow).Name = "img_LineProc_List_" & NewRow.ToString
            img_LineProc_List(NewRow).Tag = NewRow
            img_LineProc_List(NewRow).SizeMode = PictureBoxSizeMode.AutoSize
            ' Centres the icon horizontally in column 10 and vertically in the row, using the size
            ' that AutoSize gave it from the image.
            img_LineProc_List(NewRow).Location = New System.Drawing.Point(ColumnsHeaderItems(10).Left + ((ColumnsHeaderItems(10).Width - img_LineProc_List(NewRow).Width) / 2), (pnl_Detail_List(NewRow).Height - img_LineProc_List(NewRow).Height) / 2 - 2)
            img_LineProc_List(NewRow).Size = New System.Drawing.Size(20, 20)
            AddHandler img_LineProc_List(NewRow).MouseDown, AddressOf img_LineProc_List_MouseDown
            '------------------------------------------------------------------------------行操作
        Next
        ' Puts focus on the first editable cell of row 0 in the new layout.
        If _ListType = 0 Then
            txt_ItemNo_List(0).Focus()
        Else
            txt_ItemCode_List(0).Focus()
        End If
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Highlights the focused cell, sets the status hint and records the column and row before
    ''' raising ColumnRowChanged. Numeric cells have their thousands separators removed on entry, so
    ''' the raw number is edited; "1,200" becomes "1200", and LostFocus or validation formats it
    ''' again.
    ''' </summary>
    Private Sub Detail_Control_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim RowNo As Integer = 0
        Dim ColumnNo As Integer = 0
        Try
            If TypeOf sender Is Control Then
                Dim Item As Control = CType(sender, Control)
                ' The row comes from Tag; the column comes from the Name prefix tested below.
                RowNo = Item.Tag
                Item.BackColor = Color.BlanchedAlmond

                _ToolLineProcEnabled = True
                '自分自身のcontrol名を取得
                If _ListType = 0 Then
                    ' Select Case True runs the first Case whose Like test is true. The column
                    ' numbers here are the DetailText numbers for layout 0.
                    Select Case True
                        Case Item.Name Like "txt_ItemNo_List*"
                            ColumnNo = 1
                            _StatusText = "項目番号を入力してください。全角で2文字(半角4文字)"
                        Case Item.Name Like "txt_ItemCode_List*"
                            ColumnNo = 2
                            _StatusText = "商品コードを入力してください。半角6文字"
                        Case Item.Name Like "txt_ItemName_List*"
                            ColumnNo = 3
                            _StatusText = "商品名を入力してください。全角20文字（半角40文字）"
                        Case Item.Name Like "txt_Suryo_List*"
                            ColumnNo = 4
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "数量を入力してください。"
                        Case Item.Name Like "txt_Tani_List*"
                            ColumnNo = 5
                            _StatusText = "単位を入力してください。全角2文字（半角4文字）"
                        Case Item.Name Like "txt_Tanka_List*"
                            ColumnNo = 6
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "単価を入力してください。"
                        Case Item.Name Like "txt_Kingaku_List*"
                            ColumnNo = 7
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "金額を入力してください。"
                        Case Item.Name Like "cmb_Zeikubun_List*"
                            ColumnNo = 8
                            _StatusText = "税区分を選択してください。"
                        Case Item.Name Like "txt_JAN_List*"
                            ColumnNo = 9
                            _StatusText = "JANコードを入力してください。半角13文字"
                        Case Item.Name Like "img_LineProc_List*"
                            ColumnNo = 10
                            _StatusText = ""
                    End Select
                Else
                    ' Layout 1 numbers are one lower than layout 0's. A name matching the ItemNo
                    ' prefix hits the empty first Case and leaves the column at 0.
                    Select Case True
                        Case Item.Name Like "txt_ItemNo_List*"
                        Case Item.Name Like "txt_ItemCode_List*"
                            ColumnNo = 1
                            _StatusText = "商品コードを入力してください。半角6文字"
                        Case Item.Name Like "txt_ItemName_List*"
                            ColumnNo = 2
                            _StatusText = "商品名を入力してください。全角20文字（半角40文字）"
                        Case Item.Name Like "txt_Suryo_List*"
                            ColumnNo = 3
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "数量を入力してください。"
                        Case Item.Name Like "txt_Tani_List*"
                            ColumnNo = 4
                            _StatusText = "単位を入力してください。全角2文字（半角4文字）"
                        Case Item.Name Like "txt_Tanka_List*"
                            ColumnNo = 5
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "単価を入力してください。"
                        Case Item.Name Like "txt_Kingaku_List*"
                            ColumnNo = 6
                            Item.Text = Item.Text.Replace(",", "")
                            _StatusText = "金額を入力してください。"
                        Case Item.Name Like "cmb_Zeikubun_List*"
                            ColumnNo = 7
                            _StatusText = "税区分を選択してください。"
                        Case Item.Name Like "txt_JAN_List*"
                            ColumnNo = 8
                            _StatusText = "JANコードを入力してください。半角13文字"
                        Case Item.Name Like "img_LineProc_List*"
                            ColumnNo = 9
                            _StatusText = ""
                    End Select
                End If
            Else
            End If
            ' Stored even when no Case matched, in which case the column is 0.
            _ColumnNo = ColumnNo : _RowNo = RowNo
            RaiseEvent ColumnRowChanged(_ColumnNo, _RowNo)
        Catch exc As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves focus to a cell given in DetailText numbering, which runs GotFocus and so updates
    ''' CurrentColumn and CurrentRow. Column 0 does nothing in either layout. Layout 0 handles
    ''' columns 1 to 8; layout 1 handles 1 to 6 and 8, because column 7 is the Zeikubun label.
    ''' </summary>
    Public Sub SetCurrentCell(ByVal Column As Integer, ByVal Row As Integer)
        If _ListType = 0 Then
            Select Case Column - 1
                Case 0 : txt_ItemNo_List(Row).Focus()
                Case 1 : txt_ItemCode_List(Row).Focus()
                Case 2 : txt_ItemName_List(Row).Focus()
                Case 3 : txt_Suryo_List(Row).Focus()
                Case 4 : txt_Tani_List(Row).Focus()
                Case 5 : txt_Tanka_List(Row).Focus()
                Case 6 : txt_Kingaku_List(Row).Focus()
                Case 7 : cmb_Zeikubun_List(Row).Focus()
            End Select
        Else
            Select Case Column - 1
                Case 0 : txt_ItemCode_List(Row).Focus()
                Case 1 : txt_ItemName_List(Row).Focus()
                Case 2 : txt_Suryo_List(Row).Focus()
                Case 3 : txt_Tani_List(Row).Focus()
                Case 4 : txt_Tanka_List(Row).Focus()
                Case 5 : txt_Kingaku_List(Row).Focus()
                Case 7 : txt_JAN_List(Row).Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Restores the row colour and clears the hint and the line-tool flag. It then reformats
    ''' numeric cells for display: a numeric item code is zero-padded to six digits ("42" becomes
    ''' "000042"), Suryo uses _SuryoFormat, and Tanka and Kingaku get thousands separators ("1200"
    ''' becomes "1,200"). Non-numeric text is left as typed.
    ''' </summary>
    Private Sub Detail_Control_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim RowNo As Integer = 0
        Dim ColumnNo As Integer = 0
        If TypeOf sender Is Control Then
            Dim Item As Control = CType(sender, Control)
            RowNo = Item.Tag
            ' The row panel's colour is the stripe colour, so the cell blends back into its row.
            Item.BackColor = pnl_Detail_List(RowNo).BackColor
            _StatusText = ""
            _ToolLineProcEnabled = False
            '自分自身のcontrol名を取得
            Select Case True
                Case Item.Name Like "txt_ItemNo_List*"
                    ColumnNo = 1
                Case Item.Name Like "txt_ItemCode_List*"
                    ColumnNo = 2
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), "000000")
                    End If
                Case Item.Name Like "txt_ItemName_List*"
                    ColumnNo = 3
                Case Item.Name Like "txt_Suryo_List*"
                    ColumnNo = 4
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), _SuryoFormat)
                    End If
                Case Item.Name Like "txt_Tani_List*"
                    ColumnNo = 5
                Case Item.Name Like "txt_Tanka_List*"
                    ColumnNo = 6
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), "#,###")
                    End If
                Case Item.Name Like "txt_Kingaku_List*"
                    ColumnNo = 7
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), "#,###")
                    End If
                Case Item.Name Like "cmb_Zeikubun_List*"
                    ColumnNo = 8
                Case Item.Name Like "txt_JAN_List*"
                    ColumnNo = 9
                Case Item.Name Like "img_LineProc_List*"
                    ColumnNo = 10
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Limits text length by Shift-JIS byte count, in which half-width characters take one byte and
    ''' full-width ones two. The limits are 4 bytes for ItemNo and Tani, 40 for ItemName and 13 for
    ''' JAN. Over-long text is reported and cut with TruncateToByteCount. Validation is not
    ''' cancelled, so focus still moves on.
    ''' </summary>
    Private Sub Detail_Control_STR_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim RowNo As Integer = 0
        Dim ColumnNo As Integer = 0
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")

        If TypeOf sender Is Control Then
            Dim Item As Control = CType(sender, Control)
            RowNo = Item.Tag
            Item.BackColor = pnl_Detail_List(RowNo).BackColor

            '自分自身のcontrol名を取得
            Select Case True
                Case Item.Name Like "txt_ItemNo_List*"
                    ColumnNo = 1
                    If sjisEnc.GetByteCount(Item.Text) > 4 Then
                        MessageBox.Show("「項目」で入力可能な文字数は、全角で2文字(半角4文字)以内です。", "「項目」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Item.Text = TruncateToByteCount(Item.Text, 4)
                    End If
                Case Item.Name Like "txt_ItemName_List*"
                    ColumnNo = 3
                    If sjisEnc.GetByteCount(Item.Text) > 40 Then
                        MessageBox.Show("「品名」で入力可能な文字数は、全角で20文字(半角40文字)以内です。", "「品名」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Item.Text = TruncateToByteCount(Item.Text, 40)
                    End If
                Case Item.Name Like "txt_Tani_List*"
                    ColumnNo = 5
                    ' A unit of three full-width characters counts 6 bytes, exceeds 4, and is cut
                    ' back to its first two characters.
                    If sjisEnc.GetByteCount(Item.Text) > 4 Then
                        MessageBox.Show("「単位」で入力可能な文字数は、全角で2文字(半角4文字)以内です。", "「単位」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Item.Text = TruncateToByteCount(Item.Text, 4)
                    End If
                Case Item.Name Like "cmb_Zeikubun_List*"
                    ColumnNo = 8
                    GetTotalKingaku()
                Case Item.Name Like "txt_JAN_List*"
                    ColumnNo = 9
                    If sjisEnc.GetByteCount(Item.Text) > 13 Then
                        MessageBox.Show("「JANコード」で入力可能な文字数は、半角13文字以内です。", "「JANコード」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Item.Text = TruncateToByteCount(Item.Text, 13)
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The text cut to at most byteCount Shift-JIS bytes. Whole characters are dropped from the
    ''' end, so a double-byte character that would be split at the boundary goes entirely.
    ''' </summary>
    Private Shared Function TruncateToByteCount(ByVal text As String, ByVal byteCount As Integer) As String
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")
        ' Drops one character at a time from the end until the byte count fits. With limit 6,
        ' "abcde" plus one full-width character (7 bytes) loses that character and keeps 5 bytes.
        ' For any limit of 0 or more, the loop stops at the empty string at the latest.
        Do While sjisEnc.GetByteCount(text) > byteCount : text = text.Remove(text.Length - 1) : Loop
        Return text
    End Function
    ''' <summary>
    ''' Handles the item code and the three numeric cells. A change to Suryo or Tanka recomputes
    ''' Kingaku as Tanka × Suryo, and an amount over nine characters cancels validation, which keeps
    ''' focus in the cell. Paths that pass refresh the totals. The row's text is then coloured red
    ''' for a negative Kingaku and black otherwise.
    ''' </summary>
    Private Sub Detail_Control_INT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim RowNo As Integer = 0
        Dim ColumnNo As Integer = 0
        Dim Suuji As String = ""
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-Jis")
        Dim iLoopCount As Integer
        Dim iMax As Integer

        If TypeOf sender Is Control Then
            Dim Item As Control = CType(sender, Control)
            RowNo = Item.Tag
            Item.BackColor = pnl_Detail_List(RowNo).BackColor
            _StatusText = ""

            '自分自身のcontrol名を取得
            Select Case True
                Case Item.Name Like "txt_ItemCode_List*"
                    ColumnNo = 2
                    ' Item code is limited to 6 Shift-JIS bytes. An empty code leaves the sub
                    ' before the event and before the row recolouring.
                    If sjisEnc.GetByteCount(Item.Text) > 6 Then
                        MessageBox.Show("「商品コード」で入力可能な文字数は、半角6文字以内です。", "「商品コード」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Item.Text = TruncateToByteCount(Item.Text, 6)
                    End If
                    If Item.Text = "" Then Exit Sub
                    ' Reports the validated cell: its own row, and the code column of this layout (2, or
                    ' 1 where there is no item-number column).
                    RaiseEvent ItemCodeChanged(ColumnNo - _ListType, RowNo, Item.Text)
                Case Item.Name Like "txt_Suryo_List*"
                    ColumnNo = 4
                    ' Rebuilds the text keeping only the first decimal point, so "12.5.0" becomes
                    ' "12.50" and then "12.5" with the default format. The loop runs one step past
                    ' the end, where Mid returns an empty string.
                    iMax = Item.Text.Length

                    For iLoopCount = 0 To iMax Step 1
                        If Mid(Item.Text, iLoopCount + 1, 1) = "." Then
                            If InStr(Suuji, ".") = 0 Then
                                Suuji = Suuji & Mid(Item.Text, iLoopCount + 1, 1)
                            End If
                        Else
                            Suuji = Suuji & Mid(Item.Text, iLoopCount + 1, 1)
                        End If
                    Next

                    Item.Text = Suuji
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), _SuryoFormat)
                    End If
                    ' With both numbers present, Kingaku is set; Tanka "1,200" and Suryo "2.5"
                    ' give "3,000". With Tanka not numeric, Kingaku is cleared. With Suryo not
                    ' numeric, Kingaku keeps its value.
                    If IsNumeric(Item.Text) And IsNumeric(txt_Tanka_List(RowNo).Text) Then
                        txt_Kingaku_List(RowNo).Text = Format(CDbl(txt_Tanka_List(RowNo).Text) * CDbl(Item.Text), "#,##0")
                        ' Length is taken on the plain number without separators, so more than
                        ' nine characters means 10 digits or more, such as 1,000,000,000; a minus
                        ' sign counts as one character. The too-large value stays in Kingaku while
                        ' focus remains in this cell.
                        If CStr(CDbl(txt_Kingaku_List(RowNo).Text)).Length > 9 Then
                            MessageBox.Show("「金額」の値が大きすぎます。" & vbCrLf & vbCrLf & "「単価」と「数量」の確認をしてください", "「単価」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                            Exit Sub
                        End If
                    ElseIf IsNumeric(Item.Text) And Not IsNumeric(txt_Tanka_List(RowNo).Text) Then
                        txt_Kingaku_List(RowNo).Text = ""
                    End If
                    GetTotalKingaku()
                ' Tanka is formatted first, and Kingaku is then recomputed from it the same way as
                ' for Suryo.
                Case Item.Name Like "txt_Tanka_List*"
                    ColumnNo = 6
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), "#,##0")
                    End If
                    If IsNumeric(txt_Suryo_List(RowNo).Text) And IsNumeric(Item.Text) Then
                        txt_Kingaku_List(RowNo).Text = Format(CDbl(Item.Text) * CDbl(txt_Suryo_List(RowNo).Text), "#,##0")
                        If CStr(CDbl(txt_Kingaku_List(RowNo).Text)).Length > 9 Then
                            MessageBox.Show("「金額」の値が大きすぎます。" & vbCrLf & vbCrLf & "「単価」と「数量」の確認をしてください", "「単価」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                            Exit Sub
                        End If
                    ElseIf IsNumeric(txt_Suryo_List(RowNo).Text) And Not IsNumeric(Item.Text) Then
                        txt_Kingaku_List(RowNo).Text = ""
                    End If
                    GetTotalKingaku()
                ' A typed Kingaku is formatted with separators and no decimals. It is not compared
                ' with Tanka × Suryo.
                Case Item.Name Like "txt_Kingaku_List*"
                    ColumnNo = 7
                    If IsNumeric(Item.Text) Then
                        Item.Text = Format(CDbl(Item.Text), "#,##0")
                        If CStr(CDbl(Item.Text)).Length > 9 Then
                            MessageBox.Show("「金額」の値が大きすぎます。" & vbCrLf & vbCrLf & "確認してください", "「金額」入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    GetTotalKingaku()
            End Select
            ' Recolours the validated row: red text for a negative amount, black otherwise. When
            ' Kingaku is not numeric, the colours are left unchanged.
            If IsNumeric(txt_Kingaku_List(RowNo).Text) Then
                If CDbl(txt_Kingaku_List(RowNo).Text) < 0 Then
                    If _ListType = 0 Then
                        txt_ItemNo_List(RowNo).ForeColor = Color.Red
                    End If
                    txt_ItemCode_List(RowNo).ForeColor = Color.Red
                    txt_ItemName_List(RowNo).ForeColor = Color.Red
                    txt_Suryo_List(RowNo).ForeColor = Color.Red
                    txt_Tani_List(RowNo).ForeColor = Color.Red
                    txt_Tanka_List(RowNo).ForeColor = Color.Red
                    txt_Kingaku_List(RowNo).ForeColor = Color.Red
                    If _ListType = 1 Then
                        txt_JAN_List(RowNo).ForeColor = Color.Red
                    End If
                Else
                    If _ListType = 0 Then
                        txt_ItemNo_List(RowNo).ForeColor = Color.Black
                    End If
                    txt_ItemCode_List(RowNo).ForeColor = Color.Black
                    txt_ItemName_List(RowNo).ForeColor = Color.Black
                    txt_Suryo_List(RowNo).ForeColor = Color.Black
                    txt_Tani_List(RowNo).ForeColor = Color.Black
                    txt_Tanka_List(RowNo).ForeColor = Color.Black
                    txt_Kingaku_List(RowNo).ForeColor = Color.Black
                    If _ListType = 1 Then
                        txt_JAN_List(RowNo).ForeColor = Color.Black
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes as soon as a row's Zeikubun selection changes.
    ''' </summary>
    Private Sub cmb_Zeikubun_List_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        GetTotalKingaku()
    End Sub
    ''' <summary>
    ''' Handles the line-operation icon. Focus moves to the same column on the clicked row, so
    ''' CurrentRow becomes that row before the menu acts on it. The active cell is first reformatted
    ''' as LostFocus would do it. A left button then opens ContextMenu_LineProc at the cursor.
    ''' </summary>
    Private Sub img_LineProc_List_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim RowNo As Integer = 0
        Dim ColumnNo As Integer = 0
        Dim Item As Control = CType(sender, Control)
        RowNo = Item.Tag
        ' With no active control yet, the row's first editable cell gets focus, so the Select Case
        ' below has a control to inspect.
        If Me.ActiveControl Is Nothing Then
            Select Case ListType
                Case 0 : txt_ItemNo_List(RowNo).Focus()
                Case 1 : txt_ItemCode_List(RowNo).Focus()
            End Select
        End If
        Select Case True
            Case Me.ActiveControl.Name Like "txt_ItemNo_List*"
                ColumnNo = 1
                txt_ItemNo_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_ItemCode_List*"
                ColumnNo = 2
                If IsNumeric(Me.ActiveControl.Text) Then
                    Me.ActiveControl.Text = Format(CDbl(Me.ActiveControl.Text), "000000")
                End If
                txt_ItemCode_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_ItemName_List*"
                ColumnNo = 3
                txt_ItemName_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_Suryo_List*"
                ColumnNo = 4
                If IsNumeric(Me.ActiveControl.Text) Then
                    Me.ActiveControl.Text = Format(CDbl(Me.ActiveControl.Text), _SuryoFormat)
                End If
                txt_Suryo_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_Tani_List*"
                ColumnNo = 5
                txt_Tani_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_Tanka_List*"
                ColumnNo = 6
                If IsNumeric(Me.ActiveControl.Text) Then
                    Me.ActiveControl.Text = Format(CDbl(Me.ActiveControl.Text), "#,###")
                End If
                txt_Tanka_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_Kingaku_List*"
                ColumnNo = 7
                If IsNumeric(Me.ActiveControl.Text) Then
                    Me.ActiveControl.Text = Format(CDbl(Me.ActiveControl.Text), "#,###")
                End If
                txt_Kingaku_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "cmb_Zeikubun_List*"
                ColumnNo = 8
                cmb_Zeikubun_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "txt_JAN_List*"
                ColumnNo = 9
                txt_JAN_List(RowNo).Focus()
            Case Me.ActiveControl.Name Like "img_LineProc_List*"
                ColumnNo = 10
        End Select
        If e.Button = MouseButtons.Left Then
            ' Cursor.Position is in screen coordinates. PointToClient converts it because Show
            ' places the menu relative to this control.
            ContextMenu_LineProc.Show(Me, Me.PointToClient(System.Windows.Forms.Cursor.Position))
        End If
    End Sub
    ''' <summary>
    ''' Act on the current row (CurrentRow: the row of the cell focused last, 0 before any). The
    ''' public line operations wrap the data move and the total refresh in one layout suspension.
    ''' </summary>
    Public Sub LineClear()
        ' GetTotalKingaku runs after the data change, because the row amounts it sums have been
        ' moved or cleared.
        Me.SuspendLayout()
        LineClear(_RowNo)
        GetTotalKingaku()
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Removes the current row and shifts the later rows up; the last row ends up empty.
    ''' </summary>
    Public Sub LineDelete()
        Me.SuspendLayout()
        LineDelete(_RowNo)
        GetTotalKingaku()
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Inserts an empty row at the current row. The rows from there down shift by one, and the last
    ''' row's content is lost.
    ''' </summary>
    Public Sub LineInsertUp()
        Me.SuspendLayout()
        LineInsert_Up(_RowNo)
        GetTotalKingaku()
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Inserts an empty row below the current row; the last row's content is lost.
    ''' </summary>
    Public Sub LineInsertDown()
        Me.SuspendLayout()
        LineInsert_Down(_RowNo)
        GetTotalKingaku()
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Empties one row. In layout 0 the Zeikubun combo is reset to its first item instead of being
    ''' emptied.
    ''' </summary>
    Private Sub LineClear(ByVal ClearIndex As Integer)
        If _ListType = 0 Then
            txt_ItemNo_List(ClearIndex).Text = ""
        End If
        txt_ItemCode_List(ClearIndex).Text = ""
        txt_ItemName_List(ClearIndex).Text = ""
        txt_Suryo_List(ClearIndex).Text = ""
        txt_Tani_List(ClearIndex).Text = ""
        txt_Tanka_List(ClearIndex).Text = ""
        txt_Kingaku_List(ClearIndex).Text = ""
        If _ListType = 0 Then
            cmb_Zeikubun_List(ClearIndex).SelectedIndex = 0
        Else
            lbl_Zeikubun_List(ClearIndex).Text = ""
            txt_JAN_List(ClearIndex).Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies all rows into ArrayWork, then rewrites rows 0 to MaxRowsCount − 2. DetailCount is
    ''' advanced once more at the deleted index, which skips that row. With 50 rows and DeleteIndex
    ''' 3, rows 0 to 2 keep their text, rows 3 to 48 take old rows 4 to 49, and row 49 is cleared
    ''' after the loop.
    ''' </summary>
    Private Sub LineDelete(ByVal DeleteIndex As Integer)
        Dim ArrayWork() As Detail
        Dim RowCount As Integer = 0
        Dim DetailCount As Integer = 0

        ReDim ArrayWork(MaxRowsCount - 1)

        '------------------------------------------------------------------------データ的に１行消す
        BackupDetailArray(ArrayWork)
        ' After the loop, RowCount is MaxRowsCount − 1, which is the row cleared below. Deleting
        ' the last row copies the other rows onto themselves and only clears that row.
        For RowCount = 0 To MaxRowsCount - 2
            If RowCount = DeleteIndex Then DetailCount += 1
            If _ListType = 0 Then
                txt_ItemNo_List(RowCount).Text = ArrayWork(DetailCount).ItemNo
            End If
            txt_ItemCode_List(RowCount).Text = ArrayWork(DetailCount).ItemCode
            txt_ItemName_List(RowCount).Text = ArrayWork(DetailCount).ItemName
            txt_Suryo_List(RowCount).Text = ArrayWork(DetailCount).Suryo
            txt_Tani_List(RowCount).Text = ArrayWork(DetailCount).Tani
            txt_Tanka_List(RowCount).Text = ArrayWork(DetailCount).Tanka
            txt_Kingaku_List(RowCount).Text = ArrayWork(DetailCount).Kingaku
            If _ListType = 0 Then
                cmb_Zeikubun_List(RowCount).Text = ArrayWork(DetailCount).Zeikubun
            Else
                lbl_Zeikubun_List(RowCount).Text = ArrayWork(DetailCount).Zeikubun
                txt_JAN_List(RowCount).Text = ArrayWork(DetailCount).JANCode
            End If
            DetailCount += 1
        Next

        If _ListType = 0 Then
            txt_ItemNo_List(RowCount).Text = ""
        End If
        txt_ItemCode_List(RowCount).Text = ""
        txt_ItemName_List(RowCount).Text = ""
        txt_Suryo_List(RowCount).Text = ""
        txt_Tani_List(RowCount).Text = ""
        txt_Tanka_List(RowCount).Text = ""
        txt_Kingaku_List(RowCount).Text = ""
        If _ListType = 0 Then
            cmb_Zeikubun_List(RowCount).SelectedIndex = 0
        Else
            lbl_Zeikubun_List(RowCount).Text = ""
            txt_JAN_List(RowCount).Text = ""
        End If
        '------------------------------------------------------------------------データ的に１行消す
        SetDetailsForeColor()
    End Sub
    ''' <summary>
    ''' Rows above InsertIndex are rewritten unchanged, the row at InsertIndex is emptied, and each
    ''' row from InsertIndex on moves down by one. The loop stops at MaxRowsCount − 2, so the old
    ''' last row has no target and is dropped. With 25 rows and InsertIndex 2, row 2 becomes empty,
    ''' old rows 2 to 23 move to 3 to 24, and old row 24 is lost.
    ''' </summary>
    Private Sub LineInsert_Up(ByVal InsertIndex As Integer)
        Dim ArrayWork() As Detail
        Dim RowCount As Integer = 0
        ReDim ArrayWork(MaxRowsCount - 1)
        '------------------------------------------------------------------------データ的に１行上に追加
        BackupDetailArray(ArrayWork)
        For RowCount = 0 To MaxRowsCount - 2
            If RowCount < InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount).Text = ArrayWork(RowCount).JANCode
                End If
            End If
            If RowCount = InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount).Text = ""
                End If
                txt_ItemCode_List(RowCount).Text = ""
                txt_ItemName_List(RowCount).Text = ""
                txt_Suryo_List(RowCount).Text = ""
                txt_Tani_List(RowCount).Text = ""
                txt_Tanka_List(RowCount).Text = ""
                txt_Kingaku_List(RowCount).Text = ""
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount).SelectedIndex = 0
                Else
                    lbl_Zeikubun_List(RowCount).Text = ""
                    txt_JAN_List(RowCount).Text = ""
                End If
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount + 1).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount + 1).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount + 1).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount + 1).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount + 1).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount + 1).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount + 1).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount + 1).Text = ArrayWork(RowCount).JANCode
                End If
            End If
            If RowCount > InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount + 1).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount + 1).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount + 1).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount + 1).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount + 1).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount + 1).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount + 1).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount + 1).Text = ArrayWork(RowCount).JANCode
                End If
            End If
        Next
        ' When the current row is the last, the loop never reaches InsertIndex, so that row is
        ' just emptied.
        If InsertIndex = MaxRowsCount - 1 Then LineClear(InsertIndex)
        '------------------------------------------------------------------------データ的に１行上に追加
        SetDetailsForeColor()
    End Sub
    ''' <summary>
    ''' The same shift as LineInsert_Up, one row lower. InsertIndex is incremented first, so the
    ''' empty row appears below the current row: with current row 5, row 6 is emptied and old rows
    ''' from 6 onward move down by one.
    ''' </summary>
    Private Sub LineInsert_Down(ByVal InsertIndex As Integer)
        Dim ArrayWork() As Detail
        Dim RowCount As Integer = 0
        ReDim ArrayWork(MaxRowsCount - 1)
        InsertIndex += 1
        '------------------------------------------------------------------------データ的に１行下に追加
        BackupDetailArray(ArrayWork)
        For RowCount = 0 To MaxRowsCount - 2
            If RowCount < InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount).Text = ArrayWork(RowCount).JANCode
                End If
            End If
            If RowCount = InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount).Text = ""
                End If
                txt_ItemCode_List(RowCount).Text = ""
                txt_ItemName_List(RowCount).Text = ""
                txt_Suryo_List(RowCount).Text = ""
                txt_Tani_List(RowCount).Text = ""
                txt_Tanka_List(RowCount).Text = ""
                txt_Kingaku_List(RowCount).Text = ""
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount).SelectedIndex = 0
                Else
                    lbl_Zeikubun_List(RowCount).Text = ""
                    txt_JAN_List(RowCount).Text = ""
                End If
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount + 1).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount + 1).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount + 1).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount + 1).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount + 1).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount + 1).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount + 1).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount + 1).Text = ArrayWork(RowCount).JANCode
                End If
            End If
            If RowCount > InsertIndex Then
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount + 1).Text = ArrayWork(RowCount).ItemNo
                End If
                txt_ItemCode_List(RowCount + 1).Text = ArrayWork(RowCount).ItemCode
                txt_ItemName_List(RowCount + 1).Text = ArrayWork(RowCount).ItemName
                txt_Suryo_List(RowCount + 1).Text = ArrayWork(RowCount).Suryo
                txt_Tani_List(RowCount + 1).Text = ArrayWork(RowCount).Tani
                txt_Tanka_List(RowCount + 1).Text = ArrayWork(RowCount).Tanka
                txt_Kingaku_List(RowCount + 1).Text = ArrayWork(RowCount).Kingaku
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                Else
                    lbl_Zeikubun_List(RowCount + 1).Text = ArrayWork(RowCount).Zeikubun
                    txt_JAN_List(RowCount + 1).Text = ArrayWork(RowCount).JANCode
                End If
            End If
        Next
        ' Reached when the current row is the second-to-last, and the last row is emptied. When
        ' the current row is the last, InsertIndex equals MaxRowsCount, no row matches, and the
        ' rows are rewritten with their own text.
        If InsertIndex = MaxRowsCount - 1 Then LineClear(InsertIndex)
        '------------------------------------------------------------------------データ的に１行下に追加
        SetDetailsForeColor()
    End Sub
    ''' <summary>
    ''' Fills the caller's array, which must hold MaxRowsCount entries, with the current texts of
    ''' all rows. The caller keeps this copy as the source while the controls are overwritten.
    ''' </summary>
    Private Sub BackupDetailArray(ByRef BackupText() As Detail)
        For RowCount = 0 To MaxRowsCount - 1
            If _ListType = 0 Then
                BackupText(RowCount).ItemNo = txt_ItemNo_List(RowCount).Text
            End If
            BackupText(RowCount).ItemCode = txt_ItemCode_List(RowCount).Text
            BackupText(RowCount).ItemName = txt_ItemName_List(RowCount).Text
            BackupText(RowCount).Suryo = txt_Suryo_List(RowCount).Text
            BackupText(RowCount).Tani = txt_Tani_List(RowCount).Text
            BackupText(RowCount).Tanka = txt_Tanka_List(RowCount).Text
            BackupText(RowCount).Kingaku = txt_Kingaku_List(RowCount).Text
            If _ListType = 0 Then
                BackupText(RowCount).Zeikubun = cmb_Zeikubun_List(RowCount).Text
            Else
                BackupText(RowCount).Zeikubun = lbl_Zeikubun_List(RowCount).Text
                BackupText(RowCount).JANCode = txt_JAN_List(RowCount).Text
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets each row's text red when its Kingaku is a negative number, and black otherwise,
    ''' including empty or non-numeric Kingaku. The Zeikubun cell is coloured too.
    ''' </summary>
    Private Sub SetDetailsForeColor()
        For RowCount = 0 To MaxRowsCount - 1
            If IsNumeric(txt_Kingaku_List(RowCount).Text) Then
                If CDbl(txt_Kingaku_List(RowCount).Text) < 0 Then
                    If _ListType = 0 Then
                        txt_ItemNo_List(RowCount).ForeColor = Color.Red
                    End If
                    txt_ItemCode_List(RowCount).ForeColor = Color.Red
                    txt_ItemName_List(RowCount).ForeColor = Color.Red
                    txt_Suryo_List(RowCount).ForeColor = Color.Red
                    txt_Tani_List(RowCount).ForeColor = Color.Red
                    txt_Tanka_List(RowCount).ForeColor = Color.Red
                    txt_Kingaku_List(RowCount).ForeColor = Color.Red
                    If _ListType = 0 Then
                        cmb_Zeikubun_List(RowCount).ForeColor = Color.Red
                    Else
                        lbl_Zeikubun_List(RowCount).ForeColor = Color.Red
                        txt_JAN_List(RowCount).ForeColor = Color.Red
                    End If
                Else
                    If _ListType = 0 Then
                        txt_ItemNo_List(RowCount).ForeColor = Color.Black
                    End If
                    txt_ItemCode_List(RowCount).ForeColor = Color.Black
                    txt_ItemName_List(RowCount).ForeColor = Color.Black
                    txt_Suryo_List(RowCount).ForeColor = Color.Black
                    txt_Tani_List(RowCount).ForeColor = Color.Black
                    txt_Tanka_List(RowCount).ForeColor = Color.Black
                    txt_Kingaku_List(RowCount).ForeColor = Color.Black
                    If _ListType = 0 Then
                        cmb_Zeikubun_List(RowCount).ForeColor = Color.Black
                    Else
                        lbl_Zeikubun_List(RowCount).ForeColor = Color.Black
                        txt_JAN_List(RowCount).ForeColor = Color.Black
                    End If
                End If
            Else
                If _ListType = 0 Then
                    txt_ItemNo_List(RowCount).ForeColor = Color.Black
                End If
                txt_ItemCode_List(RowCount).ForeColor = Color.Black
                txt_ItemName_List(RowCount).ForeColor = Color.Black
                txt_Suryo_List(RowCount).ForeColor = Color.Black
                txt_Tani_List(RowCount).ForeColor = Color.Black
                txt_Tanka_List(RowCount).ForeColor = Color.Black
                txt_Kingaku_List(RowCount).ForeColor = Color.Black
                If _ListType = 0 Then
                    cmb_Zeikubun_List(RowCount).ForeColor = Color.Black
                Else
                    lbl_Zeikubun_List(RowCount).ForeColor = Color.Black
                    txt_JAN_List(RowCount).ForeColor = Color.Black
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The ContextMenu_LineProc items map directly to the public line operations, which act on
    ''' CurrentRow.
    ''' </summary>
    Private Sub ToolStripMenu_InsertUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenu_InsertUp.Click
        LineInsertUp()
    End Sub
    Private Sub ToolStripMenu_InsertDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenu_InsertDown.Click
        LineInsertDown()
    End Sub
    Private Sub ToolStripMenu_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenu_Delete.Click
        LineDelete()
    End Sub
    Private Sub ToolStripMenu_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenu_Clear.Click
        LineClear()
    End Sub

    ''' <summary>
    ''' Lays out the footer against the header columns and resets all footer values to 0. Layout 0
    ''' shows three 24-pixel rows: the amounts sit in column 7 with their captions across columns 5
    ''' and 6, and the taxable amount, rate and rounding sit further left. Layout 1 shows only the
    ''' discount and the total.
    ''' </summary>
    Private Sub CreateFooter()
        pnl_Details_Footer.BackColor = lbl_BackColor

        Select Case _ListType
            Case 0
                pnl_Details_Footer.Height = 72
                lbl_Discount.Visible = False
                txt_Discount.Visible = False
                txt_Syoukei.Visible = True
                txt_Syoukei.Top = 0
                txt_Syoukei.Height = 24
                ' With the layout 0 widths, the amounts sit at x 705 (width 100) and their
                ' captions at 570 (width 135). The taxable, rate and rounding controls sit at 470,
                ' and their captions at 335.
                txt_Syoukei.Left = ColumnsHeaderItems(7).Left
                txt_Syoukei.Width = ColumnsHeaderItems(7).Width
                txt_Zei.Visible = True
                txt_Zei.Top = 24
                txt_Zei.Height = 24
                txt_Zei.Left = txt_Syoukei.Left
                txt_Zei.Width = txt_Syoukei.Width
                txt_Total_Kingaku.Visible = True
                txt_Total_Kingaku.Top = 48
                txt_Total_Kingaku.Height = 24
                txt_Total_Kingaku.Left = txt_Syoukei.Left
                txt_Total_Kingaku.Width = txt_Syoukei.Width

                lbl_Syoukei.Visible = True
                lbl_Syoukei.Top = 0
                lbl_Syoukei.Height = 24
                lbl_Syoukei.Left = ColumnsHeaderItems(5).Left
                lbl_Syoukei.Width = ColumnsHeaderItems(5).Width + ColumnsHeaderItems(6).Width
                lbl_Zei.Visible = True
                lbl_Zei.Top = 24
                lbl_Zei.Height = 24
                lbl_Zei.Left = lbl_Syoukei.Left
                lbl_Zei.Width = lbl_Syoukei.Width
                lbl_Total_Kingaku_Etc.Visible = True
                lbl_Total_Kingaku_Etc.Top = 48
                lbl_Total_Kingaku_Etc.Height = 24
                lbl_Total_Kingaku_Etc.Left = lbl_Syoukei.Left
                lbl_Total_Kingaku_Etc.Width = lbl_Syoukei.Width

                txt_KazeiKingaku.Visible = True
                txt_KazeiKingaku.Top = 0
                txt_KazeiKingaku.Height = 24
                txt_KazeiKingaku.Left = lbl_Syoukei.Left - txt_Syoukei.Width
                txt_KazeiKingaku.Width = txt_Syoukei.Width
                txt_Zeiritu.Visible = True
                txt_Zeiritu.Top = 25
                txt_Zeiritu.Height = 24
                txt_Zeiritu.Left = txt_KazeiKingaku.Left
                txt_Zeiritu.Width = txt_KazeiKingaku.Width
                cmb_HowToCalc.Visible = True
                cmb_HowToCalc.Top = 48
                cmb_HowToCalc.Height = 24
                cmb_HowToCalc.Left = txt_KazeiKingaku.Left
                cmb_HowToCalc.Width = txt_KazeiKingaku.Width

                lbl_KazeiKingaku.Visible = True
                lbl_KazeiKingaku.Top = 0
                lbl_KazeiKingaku.Height = 24
                lbl_KazeiKingaku.Left = txt_KazeiKingaku.Left - lbl_Syoukei.Width
                lbl_KazeiKingaku.Width = lbl_Syoukei.Width
                lbl_Zeiritu.Visible = True
                lbl_Zeiritu.Top = 24
                lbl_Zeiritu.Height = 24
                lbl_Zeiritu.Left = lbl_KazeiKingaku.Left
                lbl_Zeiritu.Width = lbl_KazeiKingaku.Width
                lbl_HowToCalc.Visible = True
                lbl_HowToCalc.Top = 48
                lbl_HowToCalc.Height = 24
                lbl_HowToCalc.Left = lbl_KazeiKingaku.Left
                lbl_HowToCalc.Width = lbl_KazeiKingaku.Width

                ' Indexes 0, 1 and 2 of these items select Floor, Ceiling and Round away from zero
                ' in GetTotalKingaku, so their order must stay as it is. Index 0 is chosen here;
                ' when this runs from the constructor, HowToCalc = -1 clears the selection
                ' afterwards.
                Dim TaxCharge() As String = {"切り捨て", "切り上げ", "四捨五入"}
                cmb_HowToCalc.Items.Clear()
                cmb_HowToCalc.Items.AddRange(TaxCharge)
                cmb_HowToCalc.SelectedIndex = 0

                ' Each Text is assigned Integer 0, which becomes "0".
                txt_KazeiKingaku.Text = 0
                txt_Zeiritu.Text = 0
                txt_Zei.Text = 0
                txt_Syoukei.Text = 0
                txt_Discount.Text = 0
                txt_Total_Kingaku.Text = 0
                ' Setting Zeiritu writes txt_Zeiritu and recomputes the totals. ConsumptionTax is
                ' set only after that, so the flag first takes effect at the next recomputation.
                Zeiritu = 5
                ConsumptionTax = True
            Case 1
                ' Layout 1 hides the tax controls. The rounding combo is filled but left with no
                ' selection.
                pnl_Details_Footer.Height = 46
                txt_Syoukei.Visible = False
                txt_Zei.Visible = False
                lbl_Syoukei.Visible = False
                lbl_Zei.Visible = False
                txt_KazeiKingaku.Visible = False
                txt_Zeiritu.Visible = False
                cmb_HowToCalc.Visible = False
                lbl_KazeiKingaku.Visible = False
                lbl_Zeiritu.Visible = False
                lbl_HowToCalc.Visible = False

                txt_Discount.Visible = True
                txt_Discount.Top = 0
                txt_Discount.Height = 24
                ' With the layout 1 widths, the discount and the total sit at x 660 (width 100),
                ' and their captions at 525 (width 135).
                txt_Discount.Left = ColumnsHeaderItems(7).Left
                txt_Discount.Width = ColumnsHeaderItems(7).Width
                txt_Total_Kingaku.Visible = True
                txt_Total_Kingaku.Top = 22
                txt_Total_Kingaku.Height = 24
                txt_Total_Kingaku.Left = txt_Discount.Left
                txt_Total_Kingaku.Width = txt_Discount.Width

                lbl_Discount.Visible = True
                lbl_Discount.Top = -1
                lbl_Discount.Height = 24
                lbl_Discount.Left = ColumnsHeaderItems(5).Left
                lbl_Discount.Width = ColumnsHeaderItems(5).Width + ColumnsHeaderItems(6).Width
                lbl_Total_Kingaku_Etc.Visible = True
                lbl_Total_Kingaku_Etc.Top = 22
                lbl_Total_Kingaku_Etc.Height = 24
                lbl_Total_Kingaku_Etc.Left = lbl_Discount.Left
                lbl_Total_Kingaku_Etc.Width = lbl_Discount.Width

                Dim TaxCharge() As String = {"切り捨て", "切り上げ", "四捨五入"}
                cmb_HowToCalc.Items.Clear()
                cmb_HowToCalc.Items.AddRange(TaxCharge)
                cmb_HowToCalc.SelectedIndex = -1

                txt_KazeiKingaku.Text = 0
                txt_Zeiritu.Text = 0
                txt_Zei.Text = 0
                txt_Syoukei.Text = 0
                txt_Discount.Text = 0
                txt_Total_Kingaku.Text = 0
                ' Setting the total to 0 above already raised TotalKingakuChange through
                ' TextChanged if the text changed; this line raises it once more.
                RaiseEvent TotalKingakuChange(0)
        End Select
    End Sub
    ''' <summary>
    ''' Keeps _Zeiritu in step with user edits of the rate control, then recomputes.
    ''' </summary>
    Private Sub txt_Zeiritu_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Zeiritu.ValueChanged
        _Zeiritu = txt_Zeiritu.Value
        GetTotalKingaku()
    End Sub
    ''' <summary>
    ''' Stores the chosen rounding index. -1 means nothing is chosen, which leaves the tax at 0.
    ''' </summary>
    Private Sub cmb_HowToCalc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_HowToCalc.SelectedIndexChanged
        _HowToCalc = cmb_HowToCalc.SelectedIndex
        GetTotalKingaku()
    End Sub

    ''' <summary>
    ''' The discount is kept as a negative number so that GetTotalKingaku can simply add it. "500"
    ''' becomes "-500", "-300" stays as it is, and non-numeric text becomes "0". The text is red in
    ''' every case.
    ''' </summary>
    Private Sub txt_Discount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_Discount.Validating
        If IsNumeric(txt_Discount.Text) Then
            If CDbl(txt_Discount.Text) > 0 Then txt_Discount.Text = CDbl(txt_Discount.Text) * -1
            txt_Discount.Text = Format(CDbl(txt_Discount.Text), "#,##0")
            txt_Discount.ForeColor = Color.Red
        Else
            txt_Discount.Text = "0"
            txt_Discount.ForeColor = Color.Red
        End If
        GetTotalKingaku()
    End Sub

    ''' <summary>
    ''' Turns on double buffering for the three panels through reflection, since DoubleBuffered is a
    ''' protected property of Control. This reduces flicker when the rows repaint.
    ''' </summary>
    Private Sub User_CNT_Details_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As Type = GetType(Panel)
        Dim p As System.Reflection.PropertyInfo
        p = t.GetProperty( _
               "DoubleBuffered", _
               System.Reflection.BindingFlags.Instance Or _
               System.Reflection.BindingFlags.NonPublic)
        p.SetValue(pnl_Details_Header, True, Nothing)
        p.SetValue(pnl_Details_List, True, Nothing)
        p.SetValue(pnl_Details_Footer, True, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the header strip with a vertical gradient from white to light gray behind the column
    ''' labels.
    ''' </summary>
    Private Sub pnl_Details_Header_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_Details_Header.Paint
        Const dir As LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        Dim br As LinearGradientBrush = New LinearGradientBrush(DirectCast(sender, Panel).ClientRectangle, Color.White, Color.LightGray, dir)
        e.Graphics.FillRectangle(br, DirectCast(sender, Panel).ClientRectangle)
        br.Dispose()
    End Sub
    ''' <summary>
    ''' Paints over the label's own drawing: a gradient background, then the text centred from
    ''' PreferredWidth and PreferredHeight (2 pixels lower) in RoyalBlue. A 3-pixel silver line at
    ''' the right edge serves as the column divider.
    ''' </summary>
    Private Sub ColumnsHeaderItems_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Const dir As LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        Dim br As LinearGradientBrush = New LinearGradientBrush(DirectCast(sender, Label).ClientRectangle, Color.White, Color.LightGray, dir)
        e.Graphics.FillRectangle(br, DirectCast(sender, Label).ClientRectangle)

        ' Half the spare width, converted to Integer: a width of 80 with a preferred width of 40
        ' gives x = 20.
        Dim GotStrX As Integer = (DirectCast(sender, Label).Width - DirectCast(sender, Label).PreferredWidth) / 2
        Dim GotStrY As Integer = (DirectCast(sender, Label).Height - DirectCast(sender, Label).PreferredHeight) / 2 + 2
        e.Graphics.DrawString(DirectCast(sender, Label).Text, DirectCast(sender, Label).Font, Brushes.RoyalBlue, GotStrX, GotStrY)

        Dim pen = New Pen(Color.Silver, 3)
        e.Graphics.DrawLine(pen, DirectCast(sender, Label).Width, GotStrY, DirectCast(sender, Label).Width, GotStrY + DirectCast(sender, Label).Height)
        br.Dispose() : pen.Dispose()
    End Sub
    ''' <summary>
    ''' The footer captions share the header look; see ColumnsHeaderItems_Paint.
    ''' </summary>
    Private Sub lbl_Footer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lbl_Discount.Paint, lbl_HowToCalc.Paint, lbl_KazeiKingaku.Paint, lbl_Total_Kingaku_Etc.Paint, lbl_Syoukei.Paint, lbl_Zei.Paint, lbl_Zeiritu.Paint
        Const dir As LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
        Dim br As LinearGradientBrush = New LinearGradientBrush(DirectCast(sender, Label).ClientRectangle, Color.White, Color.LightGray, dir)
        e.Graphics.FillRectangle(br, DirectCast(sender, Label).ClientRectangle)

        Dim GotStrX As Integer = (DirectCast(sender, Label).Width - DirectCast(sender, Label).PreferredWidth) / 2
        Dim GotStrY As Integer = (DirectCast(sender, Label).Height - DirectCast(sender, Label).PreferredHeight) / 2 + 2
        e.Graphics.DrawString(DirectCast(sender, Label).Text, DirectCast(sender, Label).Font, Brushes.RoyalBlue, GotStrX, GotStrY)

        Dim pen = New Pen(Color.Silver, 3)
        e.Graphics.DrawLine(pen, DirectCast(sender, Label).Width, GotStrY, DirectCast(sender, Label).Width, GotStrY + DirectCast(sender, Label).Height)
        br.Dispose() : pen.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the column separators inside a row: a 2-pixel gray line one pixel left of each visible
    ''' header column's Left, so the rows line up with the header.
    ''' </summary>
    Private Sub pnl_Detail_List_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pen = New Pen(Color.Gray, 2)
        For CntJ = 0 To MaxColumnsCount - 1
            If ColumnsHeaderItems(CntJ).Visible Then
                e.Graphics.DrawLine(pen, ColumnsHeaderItems(CntJ).Left - 1, 0, ColumnsHeaderItems(CntJ).Left - 1, DirectCast(sender, Panel).Height)
            End If
        Next
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Recomputes the footer from the row texts. Layout 0 sums numeric Kingaku into the subtotal,
    ''' and into the taxable amount for rows whose Zeikubun is the first combo item. Tax is taxable
    ''' × rate / 100, rounded per cmb_HowToCalc, and is added to give the total: taxable 1,234 at 5%
    ''' is 61.7, giving tax 61, 62 or 62 for index 0, 1 or 2. Layout 1 adds the negative discount to
    ''' the sum.
    ''' </summary>
    Public Sub GetTotalKingaku()
        Dim KazeiKingaku As Long = 0
        Dim SyoukeiKingaku As Long = 0
        Dim ZeinukiKingaku As Long = 0
        ' Local copy of the rate, which shadows the Zeiritu property inside this method.
        Dim Zeiritu As Integer = CLng(_Zeiritu)
        Dim Zei_Real As Double = 0
        Dim Zei As Integer = 0
        Select Case _ListType
            Case 0
                For RowCount = 0 To MaxRowsCount - 1
                    ' Empty or non-numeric amounts are skipped, so blank rows add nothing.
                    If IsNumeric(txt_Kingaku_List(RowCount).Text) Then
                        If cmb_Zeikubun_List(RowCount).Text = "外税" Then
                            KazeiKingaku += CLng(txt_Kingaku_List(RowCount).Text)
                        End If
                        SyoukeiKingaku += CLng(txt_Kingaku_List(RowCount).Text)
                    End If
                Next
                ' No tax is added when ConsumptionTax is off, when the rate is 0 or negative, or
                ' when no rounding item is selected.
                If _ConsumptionTax Then
                    If Zeiritu > 0 Then
                        Zei_Real = CDbl(KazeiKingaku) * (Zeiritu / 100)
                        Select Case cmb_HowToCalc.SelectedIndex
                            Case 0
                                Zei = System.Math.Floor(CDec(Zei_Real))
                            Case 1
                                Zei = System.Math.Ceiling(CDec(Zei_Real))
                            Case 2
                                ' AwayFromZero sends halves away from zero, so 0.5 becomes 1, not
                                ' the 0 that the default banker's rounding would give.
                                Zei = System.Math.Round(CDec(Zei_Real), MidpointRounding.AwayFromZero)
                        End Select
                    Else
                        Zei = 0
                    End If
                Else
                    Zei_Real = 0
                    Zei = 0
                End If
                ' ZeinukiKingaku keeps the pre-tax subtotal for txt_Syoukei. After the next line,
                ' SyoukeiKingaku holds the subtotal plus tax and becomes the grand total.
                ZeinukiKingaku = SyoukeiKingaku
                SyoukeiKingaku += Zei
                txt_Syoukei.Text = Format(ZeinukiKingaku, "#,##0")
                txt_Zei.Text = Format(Zei, "#,##0")
                txt_Total_Kingaku.Text = Format(SyoukeiKingaku, "#,##0")
                txt_KazeiKingaku.Text = Format(KazeiKingaku, "#,##0")
            Case 1
                For RowCount = 0 To MaxRowsCount - 1
                    If IsNumeric(txt_Kingaku_List(RowCount).Text) Then
                        SyoukeiKingaku += CLng(txt_Kingaku_List(RowCount).Text)
                    End If
                Next

                ' After validation txt_Discount holds a negative number, so adding it lowers the
                ' total.
                If IsNumeric(txt_Discount.Text) Then
                    SyoukeiKingaku += CLng(txt_Discount.Text)
                End If
                ' Writing the total raises TotalKingakuChange through
                ' txt_Total_Kingaku_TextChanged when the text differs from before.
                txt_Total_Kingaku.Text = Format(SyoukeiKingaku, "#,##0")
        End Select
    End Sub

    ''' <summary>
    ''' Turns the formatted total back into a number for the event; non-numeric text reports 0. It
    ''' fires in both layouts, since both GetTotalKingaku and CreateFooter write this text box.
    ''' </summary>
    Private Sub txt_Total_Kingaku_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Total_Kingaku.TextChanged
        Dim GotTotal As Long
        If IsNumeric(txt_Total_Kingaku.Text) Then
            GotTotal = CDbl(txt_Total_Kingaku.Text)
        Else
            GotTotal = 0
        End If
        RaiseEvent TotalKingakuChange(GotTotal)
    End Sub
End Class
