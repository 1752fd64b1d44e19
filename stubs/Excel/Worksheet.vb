' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), used because Excel
' cannot be had here. A Worksheet keeps its cell values keyed by (row, column), its merged
' areas, column widths, row heights, hidden columns, and a list of the formats written to its
' ranges; ExportAsFixedFormat writes the visible cells as plain text instead of a PDF.
Imports System
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic

Namespace Microsoft.Office.Interop.Excel

    ' A rectangle of cells, rows R1 to R2 and columns C1 to C2 (from 1).
    Friend Structure Area
        Public R1, C1, R2, C2 As Integer

        Public Sub New(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub

        Public Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= R1 AndAlso r <= R2 AndAlso c >= C1 AndAlso c <= C2
        End Function

        Public Function Intersects(a As Area) As Boolean
            Return a.R1 <= R2 AndAlso a.R2 >= R1 AndAlso a.C1 <= C2 AndAlso a.C2 >= C1
        End Function
    End Structure

    ' One format written to a range: Key is the property, as "WrapText", "Font.Size",
    ' "Interior.Pattern" or "Borders(7).LineStyle".
    Friend Class FormatEntry
        Public Where As Range
        Public Key As String
        Public Value As Object
    End Class

    Public Class Worksheet
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384
        Friend Const DefaultWidth As Double = 8.43
        Friend Const DefaultFontSize As Double = 11

        Friend ReadOnly Book As Workbook
        Public Property Name As String
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Shapes As Shapes
        Friend ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)
        Friend ReadOnly Widths As New Dictionary(Of Integer, Double)
        Friend ReadOnly Heights As New Dictionary(Of Integer, Double)
        Friend ReadOnly HiddenColumns As New HashSet(Of Integer)
        Friend ReadOnly Merges As New List(Of Area)
        Friend ReadOnly Formats As New List(Of FormatEntry)

        Friend Sub New(book As Workbook, name As String)
            Me.Book = book
            Me.Name = name
            Shapes = New Shapes(Me)
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, New Area(1, 1, MaxRows, MaxColumns), RangeKind.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, New Area(1, 1, MaxRows, MaxColumns), RangeKind.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, New Area(1, 1, MaxRows, MaxColumns), RangeKind.Columns)
            End Get
        End Property

        ' An address such as "A1", "A1:B1", "2:4", "B:B,I:I" or "6:10,12:13".
        Public Function Range(Cell1 As Object) As Range
            ' Only an address string is read. Excel's Range also takes a Range object or a second
            ' corner, Cell2, and this stub has no parameter for Cell2.
            Return New Range(Me, ParseAddress(CStr(Cell1)))
        End Function

        Public Sub Activate()
            Book.ActiveSheet = Me
            Book.App.ActiveBook = Book
        End Sub

        Public Sub [Select]()
            Activate()
        End Sub

        Public Sub Delete()
            If Book.Sheets.List.Count = 1 Then Throw New COMException("A workbook must keep at least one sheet.")
            Dim i = Book.Sheets.List.IndexOf(Me)
            Book.Sheets.List.Remove(Me)
            If Book.ActiveSheet Is Me Then Book.ActiveSheet = Book.Sheets.List(Math.Min(i, Book.Sheets.List.Count - 1))
        End Sub

        ' Writes the cells a printout would show, as UTF-8 text: one line per row from row 1 to the
        ' last row with text, the cells of a row from column A separated by tabs. Hidden columns
        ' and the covered part of merged cells are left empty; line breaks inside a cell become
        ' spaces. The text of each text box follows the cells, line by line. The folder must exist.
        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing,
                                       Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing)
            ' Excel writes a PDF that follows the page setup. This stub ignores Quality,
            ' IncludeDocProperties and every PageSetup setting, such as PrintArea, print titles,
            ' headers, footers and orientation.
            Dim shown As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, String))
            For Each kv In Values
                Dim r = kv.Key.Item1, c = kv.Key.Item2
                Dim text = CellText(kv.Value)
                If text = "" OrElse HiddenColumns.Contains(c) OrElse IsCovered(r, c) Then Continue For
                If Not shown.ContainsKey(r) Then shown(r) = New SortedDictionary(Of Integer, String)
                shown(r)(c) = text.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
            Next
            Dim lines As New List(Of String)
            Dim lastRow = If(shown.Count = 0, 0, shown.Keys.Last())
            For r = 1 To lastRow
                Dim fields As New List(Of String)
                If shown.ContainsKey(r) Then
                    For c = 1 To shown(r).Keys.Last()
                        fields.Add(If(shown(r).ContainsKey(c), shown(r)(c), ""))
                    Next
                End If
                lines.Add(String.Join(vbTab, fields))
            Next
            For Each shape In Shapes.List
                Dim text = If(shape.TextFrame2.TextRange.Text, "").TrimEnd(CChar(vbCr), CChar(vbLf))
                If text <> "" Then lines.AddRange(text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf)))
            Next
            File.WriteAllLines(CStr(Filename), lines, New UTF8Encoding(False))
        End Sub

        ' Values as Excel keeps them: Nothing, DBNull and "" empty the cell, and a leading
        ' apostrophe (which only forces text) is not part of the value.
        Friend Sub SetValue(r As Integer, c As Integer, value As Object)
            If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then value = CStr(value).Substring(1)
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
                Values.Remove((r, c))
            Else
                Values((r, c)) = value
            End If
        End Sub

        Friend Function GetValue(r As Integer, c As Integer) As Object
            Dim value As Object = Nothing
            Values.TryGetValue((r, c), value)
            Return value
        End Function

        ' Text as shown with the General format.
        Friend Shared Function CellText(value As Object) As String
            If value Is Nothing Then Return ""
            If TypeOf value Is String Then Return CStr(value)
            If TypeOf value Is Boolean Then Return If(CBool(value), "TRUE", "FALSE")
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy/M/d", CultureInfo.InvariantCulture)
            If IsNumeric(value) Then Return Convert.ToDouble(value).ToString("G15", CultureInfo.InvariantCulture)
            Return value.ToString()
        End Function

        Friend Sub SetFormat(where As Range, key As String, value As Object)
            If TypeOf value Is [Enum] Then value = Convert.ToInt32(value)
            Formats.Add(New FormatEntry With {.Where = where, .Key = key, .Value = value})
        End Sub

        ' The format last written to a range holding the cell, or Nothing.
        Friend Function GetFormat(r As Integer, c As Integer, key As String) As Object
            For i = Formats.Count - 1 To 0 Step -1
                If Formats(i).Key = key AndAlso Formats(i).Where.Contains(r, c) Then Return Formats(i).Value
            Next
            Return Nothing
        End Function

        Friend Function IsMerged(r As Integer, c As Integer) As Boolean
            Return Merges.Exists(Function(m) m.Contains(r, c))
        End Function

        ' Inside a merged area but not its upper-left cell.
        Friend Function IsCovered(r As Integer, c As Integer) As Boolean
            Return Merges.Exists(Function(m) m.Contains(r, c) AndAlso (m.R1 <> r OrElse m.C1 <> c))
        End Function

        ' Merging keeps only the upper-left value.
        Friend Sub Merge(a As Area)
            Merges.RemoveAll(Function(m) m.Intersects(a))
            Merges.Add(a)
            For Each key In Values.Keys.ToArray()
                If a.Contains(key.Item1, key.Item2) AndAlso (key.Item1 <> a.R1 OrElse key.Item2 <> a.C1) Then Values.Remove(key)
            Next
        End Sub

        Friend Function RowHeightOf(r As Integer) As Double
            Dim h As Double
            If Heights.TryGetValue(r, h) Then Return h
            Return LineHeight(FontSize(r, 1))
        End Function

        Friend Function ColumnWidthOf(c As Integer) As Double
            Dim w As Double
            If Widths.TryGetValue(c, w) Then Return w
            Return DefaultWidth
        End Function

        ' AutoFit measures text roughly: a wide (CJK) character is 2 units, others 1, scaled by
        ' the font size against 11 points; a line is 1.36 times the font size high, in steps of
        ' 0.75 point. Merged cells are left out, as in Excel, and wrapped text is split by the
        ' column width.
        Friend Sub AutoFitRow(r As Integer)
            Dim height = LineHeight(FontSize(r, 1))
            For Each kv In Values
                If kv.Key.Item1 <> r OrElse IsMerged(r, kv.Key.Item2) Then Continue For
                Dim c = kv.Key.Item2
                Dim size = FontSize(r, c)
                Dim lines = 0
                For Each part In LinesOf(CellText(kv.Value))
                    If CBool(If(GetFormat(r, c, "WrapText"), False)) Then
                        lines += Math.Max(1, CInt(Math.Ceiling(TextWidth(part, size) / ColumnWidthOf(c))))
                    Else
                        lines = 1
                    End If
                Next
                height = Math.Max(height, lines * LineHeight(size))
            Next
            Heights(r) = Math.Min(409, height)
        End Sub

        Friend Sub AutoFitColumn(c As Integer)
            Dim width = -1.0
            For Each kv In Values
                If kv.Key.Item2 <> c OrElse IsMerged(kv.Key.Item1, c) Then Continue For
                For Each part In LinesOf(CellText(kv.Value))
                    width = Math.Max(width, TextWidth(part, FontSize(kv.Key.Item1, c)) + 0.71)
                Next
            Next
            If width >= 0 Then Widths(c) = Math.Min(255, Math.Round(width, 2))
        End Sub

        Private Function FontSize(r As Integer, c As Integer) As Double
            Return CDbl(If(GetFormat(r, c, "Font.Size"), DefaultFontSize))
        End Function

        Private Shared Function LineHeight(size As Double) As Double
            Return Math.Round(size * 1.36 / 0.75) * 0.75
        End Function

        Private Shared Function LinesOf(text As String) As String()
            Return text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
        End Function

        Private Shared Function TextWidth(text As String, size As Double) As Double
            Dim units = 0
            For Each ch In text
                units += If(Convert.ToInt32(ch) >= &H2E80, 2, 1)
            Next
            Return units * size / DefaultFontSize
        End Function

        Friend Shared Function ParseAddress(address As String) As List(Of Area)
            Dim areas As New List(Of Area)
            For Each part In address.Replace("$", "").Split(","c)
                Dim ends = part.Trim().Split(":"c)
                Dim a = ParseReference(ends(0))
                Dim b = If(ends.Length > 1, ParseReference(ends(1)), a)
                areas.Add(New Area(Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2)))
            Next
            Return areas
        End Function

        ' "B3" is a cell, "B" a whole column and "3" a whole row.
        Private Shared Function ParseReference(text As String) As Area
            text = text.Trim().ToUpperInvariant()
            Dim i = 0, col = 0, row = 0
            While i < text.Length AndAlso text(i) >= "A"c AndAlso text(i) <= "Z"c
                col = col * 26 + Convert.ToInt32(text(i)) - Convert.ToInt32("A"c) + 1
                i += 1
            End While
            Dim digits = text.Substring(i)
            If (col = 0 AndAlso digits = "") OrElse (digits <> "" AndAlso Not Integer.TryParse(digits, row)) Then
                Throw New COMException("Bad range address: " & text)
            End If
            If col = 0 Then Return New Area(row, 1, row, MaxColumns)
            If digits = "" Then Return New Area(1, col, MaxRows, col)
            Return New Area(row, col, row, col)
        End Function
    End Class

    Public Class PageSetup
        Public Property PrintArea As String = ""
        Public Property PrintTitleRows As String = ""
        Public Property PrintTitleColumns As String = ""
        Public Property LeftHeader As String = ""
        Public Property CenterHeader As String = ""
        Public Property RightHeader As String = ""
        Public Property LeftFooter As String = ""
        Public Property CenterFooter As String = ""
        Public Property RightFooter As String = ""
        ''' <summary>
        ''' These margins start at 0, whereas a new Excel sheet starts with nonzero Normal margins.
        ''' </summary>
        Public Property LeftMargin As Double
        Public Property RightMargin As Double
        Public Property TopMargin As Double
        Public Property BottomMargin As Double
        Public Property HeaderMargin As Double
        Public Property FooterMargin As Double
        Public Property PrintHeadings As Boolean
        Public Property PrintGridlines As Boolean
        Public Property CenterHorizontally As Boolean
        Public Property CenterVertically As Boolean
        Public Property Draft As Boolean
        Public Property BlackAndWhite As Boolean
        Public Property FirstPageNumber As Object = Constants.xlAutomatic
        Public Property Orientation As XlPageOrientation = XlPageOrientation.xlPortrait
        Public Property Zoom As Object = 100
        Public Property FitToPagesWide As Object = 1
        Public Property FitToPagesTall As Object = 1
        Public Property OddAndEvenPagesHeaderFooter As Boolean
        Public Property DifferentFirstPageHeaderFooter As Boolean
        Public Property ScaleWithDocHeaderFooter As Boolean
        Public Property AlignMarginsHeaderFooter As Boolean
        Public ReadOnly Property EvenPage As New Page
        Public ReadOnly Property FirstPage As New Page
        Public ReadOnly Property CenterHeaderPicture As New Graphic
    End Class

    Public Class Page
        Public ReadOnly Property LeftHeader As New HeaderFooter
        Public ReadOnly Property CenterHeader As New HeaderFooter
        Public ReadOnly Property RightHeader As New HeaderFooter
        Public ReadOnly Property LeftFooter As New HeaderFooter
        Public ReadOnly Property CenterFooter As New HeaderFooter
        Public ReadOnly Property RightFooter As New HeaderFooter
    End Class

    Public Class HeaderFooter
        Public Property Text As String = ""
    End Class

    Public Class Graphic
        Public Property Filename As String = ""
        Public Property Height As Double
        Public Property Width As Double
    End Class

End Namespace
