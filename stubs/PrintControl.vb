' Stand-in for the outside report print control Musashi.RprtNET.PrintControl. The report renderer
' itself is not rebuilt: this plain replacement reads a template in its own text format (the
' Report\*.rpr files), takes the texts and table cells the Sales code sets, and draws them at the
' template's places on the Graphics of a page. Only the members the Sales code calls are here.
'
' Template format: one item a line, words separated by blanks; lengths in mm from the page's top
' left corner, font sizes in points, ALIGN is L, C or R; a line starting with ";" is a comment.
'   font FAMILY                              font of every text (default: the sans-serif font)
'   line X1 Y1 X2 Y2 [PEN]                   a line, PEN wide (default 0.2)
'   box X Y W H [PEN]                        a rectangle
'   text X Y W H PT ALIGN TEXT               a fixed text (the rest of the line)
'   field NAME X Y W H PT ALIGN              the place of SetText(NAME, ...)
'   fields COUNT DY NAME X Y W H PT ALIGN    COUNT places: "#" in NAME becomes 1..COUNT, each DY lower
'   table NAME X Y ROWS ROWH PT [grid]       a table of rows 0..ROWS-1, row r at Y + r * ROWH
'   column NAME W ALIGN                      the next column of table NAME, left to right from X
'   cell NAME ROW COL TEXT                   a fixed cell text; SetTableCellText replaces it
Imports System.Globalization
Imports System.IO

Namespace Musashi.RprtNET

    Public Class PrintControl
        Inherits System.ComponentModel.Component

        Private Class Place
            Public X, Y, W, H, Size As Single
            Public Align As StringAlignment
        End Class

        Private Class Table
            Public X, Y, RowHeight, Size As Single
            Public Rows As Integer
            Public Grid As Boolean
            Public ReadOnly Widths As New List(Of Single)
            Public ReadOnly Aligns As New List(Of StringAlignment)
            ''' <summary>Cell texts keyed by (column, row).</summary>
            Public ReadOnly Cells As New Dictionary(Of Point, String)
        End Class

        Private _fontFamily As String = FontFamily.GenericSansSerif.Name
        Private ReadOnly _lines As New List(Of Single())
        Private ReadOnly _boxes As New List(Of Single())
        Private ReadOnly _texts As New List(Of KeyValuePair(Of Place, String))
        Private ReadOnly _fields As New Dictionary(Of String, Place)
        Private ReadOnly _values As New Dictionary(Of String, String)
        Private ReadOnly _tables As New Dictionary(Of String, Table)

        ''' <summary>Loads a template and forgets every text set for the previous one.</summary>
        Public Sub OpenFile(ByVal path As String)
            Dim lines As String() = File.ReadAllLines(path.Replace("\"c, IO.Path.DirectorySeparatorChar))
            _fontFamily = FontFamily.GenericSansSerif.Name
            _lines.Clear() : _boxes.Clear() : _texts.Clear() : _fields.Clear() : _values.Clear() : _tables.Clear()
            For Each raw As String In lines
                Dim line As String = raw.Trim()
                If line = "" OrElse line.StartsWith(";") Then Continue For
                Dim w As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Select Case w(0).ToLowerInvariant()
                    Case "font"
                        _fontFamily = line.Substring(4).Trim()
                    Case "line", "box"
                        Dim pen As Single = If(w.Length > 5, Num(w(5)), 0.2F)
                        Dim item As Single() = {Num(w(1)), Num(w(2)), Num(w(3)), Num(w(4)), pen}
                        If w(0).ToLowerInvariant() = "line" Then _lines.Add(item) Else _boxes.Add(item)
                    Case "text"
                        _texts.Add(New KeyValuePair(Of Place, String)(ToPlace(w, 1, 0), Rest(line, 7)))
                    Case "field"
                        _fields(w(1)) = ToPlace(w, 2, 0)
                    Case "fields"
                        For n As Integer = 1 To CInt(w(1))
                            _fields(w(3).Replace("#", n.ToString())) = ToPlace(w, 4, (n - 1) * Num(w(2)))
                        Next
                    Case "table"
                        Dim t As New Table With {.X = Num(w(2)), .Y = Num(w(3)), .Rows = CInt(w(4)), .RowHeight = Num(w(5)), .Size = Num(w(6))}
                        t.Grid = w.Length > 7 AndAlso w(7).ToLowerInvariant() = "grid"
                        _tables(w(1)) = t
                    Case "column"
                        _tables(w(1)).Widths.Add(Num(w(2)))
                        _tables(w(1)).Aligns.Add(ToAlign(w(3)))
                    Case "cell"
                        _tables(w(1)).Cells(New Point(CInt(w(3)), CInt(w(2)))) = Rest(line, 4)
                    Case Else
                        Throw New InvalidDataException(path & ": " & line)
                End Select
            Next
        End Sub

        ''' <summary>Sets the text of a field; a name the template lacks is ignored.</summary>
        Public Sub SetText(ByVal name As String, ByVal text As String)
            If _fields.ContainsKey(name) Then _values(name) = Literal(text)
        End Sub

        ''' <summary>Sets the text of a table cell; a cell outside the template's table is ignored.</summary>
        Public Sub SetTableCellText(ByVal tableName As String, ByVal row As Integer, ByVal column As Integer, ByVal text As String)
            Dim t As Table = Nothing
            If Not _tables.TryGetValue(tableName, t) Then Return
            If row < 0 OrElse row >= t.Rows OrElse column < 0 OrElse column >= t.Widths.Count Then Return
            t.Cells(New Point(column, row)) = Literal(text)
        End Sub

        ''' <summary>Page units per millimetre of the page being drawn.</summary>
        Private Dots As Single

        ''' <summary>Draws the template with the texts set on the page's Graphics, in its units,
        ''' leaving what is already drawn there (no background). Mono's printer page (a PostScript
        ''' page, the one with no visible bounds) takes text coordinates as points whatever the page
        ''' unit is, so that page is drawn in points.</summary>
        Public Sub PrintPage(ByVal g As Graphics)
            Dim unit As GraphicsUnit = g.PageUnit
            If g.VisibleClipBounds.IsEmpty Then g.PageUnit = GraphicsUnit.Point
            Dots = UnitsPerMillimetre(g)
            DrawTemplate(g)
            g.PageUnit = unit
        End Sub

        Private Sub DrawTemplate(ByVal g As Graphics)
            Dim k As Single = Dots
            For Each l As Single() In _lines
                Using pen As New Pen(Color.Black, l(4) * k)
                    g.DrawLine(pen, l(0) * k, l(1) * k, l(2) * k, l(3) * k)
                End Using
            Next
            For Each b As Single() In _boxes
                Using pen As New Pen(Color.Black, b(4) * k)
                    g.DrawRectangle(pen, b(0) * k, b(1) * k, b(2) * k, b(3) * k)
                End Using
            Next
            For Each t As KeyValuePair(Of Place, String) In _texts
                Draw(g, t.Value, t.Key)
            Next
            For Each v As KeyValuePair(Of String, String) In _values
                Draw(g, v.Value, _fields(v.Key))
            Next
            For Each t As Table In _tables.Values
                Dim x As Single = t.X
                For c As Integer = 0 To t.Widths.Count - 1
                    For r As Integer = 0 To t.Rows - 1
                        Dim y As Single = t.Y + r * t.RowHeight
                        If t.Grid Then
                            Using pen As New Pen(Color.Black, 0.2F * k)
                                g.DrawRectangle(pen, x * k, y * k, t.Widths(c) * k, t.RowHeight * k)
                            End Using
                        End If
                        Dim cellText As String = Nothing
                        If t.Cells.TryGetValue(New Point(c, r), cellText) Then
                            Draw(g, cellText, New Place With {.X = x + 1, .Y = y, .W = t.Widths(c) - 2, .H = t.RowHeight, .Size = t.Size, .Align = t.Aligns(c)})
                        End If
                    Next
                    x += t.Widths(c)
                Next
            Next
        End Sub

        ''' <summary>How many of the Graphics' page units make a millimetre.</summary>
        Private Shared Function UnitsPerMillimetre(ByVal g As Graphics) As Single
            Dim perInch As Single
            Select Case g.PageUnit
                Case GraphicsUnit.Pixel : perInch = g.DpiX
                Case GraphicsUnit.Point : perInch = 72
                Case GraphicsUnit.Inch : perInch = 1
                Case GraphicsUnit.Document : perInch = 300
                Case GraphicsUnit.Millimeter : perInch = 25.4F
                Case Else : perInch = 100
            End Select
            Return perInch / 25.4F / g.PageScale
        End Function

        ''' <summary>Draws a text in its place on the page; the font size is in points.</summary>
        Private Sub Draw(ByVal g As Graphics, ByVal text As String, ByVal p As Place)
            If String.IsNullOrEmpty(text) Then Return
            Using font As New Font(_fontFamily, p.Size, FontStyle.Regular, GraphicsUnit.Point), sf As New StringFormat
                sf.Alignment = p.Align
                sf.LineAlignment = If(text.Contains(vbLf), StringAlignment.Near, StringAlignment.Center)
                sf.Trimming = StringTrimming.Character
                g.DrawString(text, font, Brushes.Black, New RectangleF(p.X * Dots, p.Y * Dots, p.W * Dots, p.H * Dots), sf)
            End Using
        End Sub

        ''' <summary>A leading apostrophe marks the rest as literal text and is not printed.</summary>
        Private Shared Function Literal(ByVal text As String) As String
            If text Is Nothing Then Return ""
            If text.StartsWith("'") Then Return text.Substring(1)
            Return text
        End Function

        ''' <summary>Reads "X Y W H PT ALIGN" from the words at start, moved down by dy.</summary>
        Private Shared Function ToPlace(ByVal w As String(), ByVal start As Integer, ByVal dy As Single) As Place
            Return New Place With {.X = Num(w(start)), .Y = Num(w(start + 1)) + dy, .W = Num(w(start + 2)), .H = Num(w(start + 3)), .Size = Num(w(start + 4)), .Align = ToAlign(w(start + 5))}
        End Function

        Private Shared Function ToAlign(ByVal word As String) As StringAlignment
            Select Case word.ToUpperInvariant()
                Case "C" : Return StringAlignment.Center
                Case "R" : Return StringAlignment.Far
                Case Else : Return StringAlignment.Near
            End Select
        End Function

        Private Shared Function Num(ByVal word As String) As Single
            Return Single.Parse(word, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The text after the first count words of a line.</summary>
        Private Shared Function Rest(ByVal line As String, ByVal count As Integer) As String
            Return System.Text.RegularExpressions.Regex.Replace(line, "^([^ \t]+[ \t]+){" & count & "}", "")
        End Function

    End Class

End Namespace
