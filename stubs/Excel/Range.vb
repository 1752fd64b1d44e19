' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), used because Excel
' cannot be had here. A Range names one or more rectangles of its sheet; what is written to it
' goes to the sheet, and formats read back the value last written over the range's first cell.
Imports System
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Namespace Microsoft.Office.Interop.Excel

    ' How Item(n) with one number counts: cell by cell, row by row, or column by column.
    Friend Enum RangeKind
        Cells
        Rows
        Columns
    End Enum

    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Areas As List(Of Area)
        Private ReadOnly Kind As RangeKind

        Friend Sub New(sheet As Worksheet, areas As List(Of Area), Optional kind As RangeKind = RangeKind.Cells)
            Me.Sheet = sheet
            Me.Areas = areas
            Me.Kind = kind
        End Sub

        Friend Sub New(sheet As Worksheet, area As Area, Optional kind As RangeKind = RangeKind.Cells)
            Me.New(sheet, New List(Of Area) From {area}, kind)
        End Sub

        ' Cells(row, column), Rows(n), Columns(n), or an address as in Rows("1:1"), Columns("A:A").
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return Pick(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                Pick(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Private Function Pick(RowIndex As Object, ColumnIndex As Object) As Range
            ' An address string is read against the whole sheet here, so Rows("1:1") taken from a
            ' range that starts below row 1 still gives sheet row 1. Excel reads such an address
            ' relative to the range's upper-left cell.
            If TypeOf RowIndex Is String Then Return New Range(Sheet, Worksheet.ParseAddress(CStr(RowIndex)))
            Dim a = Areas(0)
            Dim i = CInt(RowIndex)
            If ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is System.Reflection.Missing Then
                Select Case Kind
                    Case RangeKind.Rows
                        Return New Range(Sheet, New Area(a.R1 + i - 1, a.C1, a.R1 + i - 1, a.C2))
                    Case RangeKind.Columns
                        Return New Range(Sheet, New Area(a.R1, a.C1 + i - 1, a.R2, a.C1 + i - 1))
                    Case Else
                        Dim across = a.C2 - a.C1 + 1
                        Dim r = a.R1 + (i - 1) \ across, c = a.C1 + (i - 1) Mod across
                        Return New Range(Sheet, New Area(r, c, r, c))
                End Select
            End If
            Dim row = a.R1 + i - 1, col = a.C1 + CInt(ColumnIndex) - 1
            Return New Range(Sheet, New Area(row, col, row, col))
        End Function

        ' The first cell's value; writing fills every cell of the range.
        Public Property Value As Object
            Get
                ' For a range of more than one cell, Excel's Value returns a two-dimensional array
                ' holding every cell. This stub returns only the first cell's value.
                Return Sheet.GetValue(Areas(0).R1, Areas(0).C1)
            End Get
            Set(v As Object)
                For Each a In Areas
                    For r = a.R1 To a.R2
                        For c = a.C1 To a.C2
                            Sheet.SetValue(r, c, v)
                        Next
                    Next
                Next
            End Set
        End Property

        ' As in Excel, only a range of the active sheet can be selected.
        Public Sub [Select]()
            If Sheet.Book.App.ActiveBook IsNot Sheet.Book OrElse Sheet.Book.ActiveSheet IsNot Sheet Then
                Throw New COMException("Select method of Range class failed")
            End If
            Sheet.Book.App.CurrentSelection = Me
        End Sub

        Public Sub Merge()
            For Each a In Areas
                Sheet.Merge(a)
            Next
        End Sub

        Public Property MergeCells As Boolean
            Get
                Dim a = Areas(0)
                ' When only part of the range is merged, Excel gives Null. This stub gives False.
                Return Sheet.Merges.Exists(Function(m) m.Contains(a.R1, a.C1) AndAlso m.Contains(a.R2, a.C2))
            End Get
            Set(v As Boolean)
                If v Then
                    Merge()
                Else
                    Sheet.Merges.RemoveAll(Function(m) Areas.Exists(Function(a) a.Intersects(m)))
                End If
            End Set
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, Areas.ConvertAll(Function(a) New Area(a.R1, 1, a.R2, Worksheet.MaxColumns)))
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, Areas.ConvertAll(Function(a) New Area(1, a.C1, Worksheet.MaxRows, a.C2)))
            End Get
        End Property

        ' Fits whole columns to their text, or whole rows to theirs.
        Public Sub AutoFit()
            For Each a In Areas
                If a.R1 = 1 AndAlso a.R2 = Worksheet.MaxRows Then
                    For c = a.C1 To a.C2
                        Sheet.AutoFitColumn(c)
                    Next
                ElseIf a.C1 = 1 AndAlso a.C2 = Worksheet.MaxColumns Then
                    For r = a.R1 To a.R2
                        Sheet.AutoFitRow(r)
                    Next
                Else
                    Throw New COMException("AutoFit method of Range class failed")
                End If
            Next
        End Sub

        ' The distance in points from the top of the sheet to the range's first row.
        Public ReadOnly Property Top As Double
            Get
                Dim t As Double
                For r = 1 To Areas(0).R1 - 1
                    t += Sheet.RowHeightOf(r)
                Next
                Return t
            End Get
        End Property

        ' Excel refuses heights over 409 points and widths over 255 characters.
        Public Property RowHeight As Double
            Get
                ' When the rows differ in height, Excel gives Null. This stub gives the first
                ' row's height.
                Return Sheet.RowHeightOf(Areas(0).R1)
            End Get
            Set(v As Double)
                If v < 0 OrElse v > 409 Then Throw New COMException("Unable to set the RowHeight property of the Range class")
                For Each a In Areas
                    For r = a.R1 To a.R2
                        Sheet.Heights(r) = v
                    Next
                Next
            End Set
        End Property

        Public Property ColumnWidth As Double
            Get
                ' When the columns differ in width, Excel gives Null. This stub gives the first
                ' column's width.
                Return Sheet.ColumnWidthOf(Areas(0).C1)
            End Get
            Set(v As Double)
                If v < 0 OrElse v > 255 Then Throw New COMException("Unable to set the ColumnWidth property of the Range class")
                For Each a In Areas
                    For c = a.C1 To a.C2
                        Sheet.Widths(c) = v
                    Next
                Next
            End Set
        End Property

        ' The program hides whole columns only (EntireColumn.Hidden), so Hidden is kept per column.
        Public Property Hidden As Boolean
            Get
                Return Sheet.HiddenColumns.Contains(Areas(0).C1)
            End Get
            Set(v As Boolean)
                ' In Excel, hiding an EntireRow range hides those rows. This stub only marks
                ' columns as hidden, so for an EntireRow range it hides every column of the sheet.
                For Each a In Areas
                    For c = a.C1 To a.C2
                        If v Then Sheet.HiddenColumns.Add(c) Else Sheet.HiddenColumns.Remove(c)
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return GetFormat("HorizontalAlignment")
            End Get
            Set(v As Object)
                SetFormat("HorizontalAlignment", v)
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return GetFormat("VerticalAlignment")
            End Get
            Set(v As Object)
                SetFormat("VerticalAlignment", v)
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return GetFormat("WrapText")
            End Get
            Set(v As Object)
                SetFormat("WrapText", v)
            End Set
        End Property

        Public Property Orientation As Object
            Get
                Return GetFormat("Orientation")
            End Get
            Set(v As Object)
                SetFormat("Orientation", v)
            End Set
        End Property

        Public Property AddIndent As Object
            Get
                Return GetFormat("AddIndent")
            End Get
            Set(v As Object)
                SetFormat("AddIndent", v)
            End Set
        End Property

        Public Property IndentLevel As Object
            Get
                Return GetFormat("IndentLevel")
            End Get
            Set(v As Object)
                SetFormat("IndentLevel", v)
            End Set
        End Property

        Public Property ShrinkToFit As Object
            Get
                Return GetFormat("ShrinkToFit")
            End Get
            Set(v As Object)
                SetFormat("ShrinkToFit", v)
            End Set
        End Property

        Public Property ReadingOrder As Object
            Get
                Return GetFormat("ReadingOrder")
            End Get
            Set(v As Object)
                SetFormat("ReadingOrder", v)
            End Set
        End Property

        Friend Function Contains(r As Integer, c As Integer) As Boolean
            Return Areas.Exists(Function(a) a.Contains(r, c))
        End Function

        Friend Function GetFormat(key As String) As Object
            ' A property that was never written gives Nothing here, whereas Excel gives the cell's
            ' actual default, such as the font's name and size. When the cells of the range
            ' differ, this stub gives the first cell's value, whereas Excel gives Null.
            Return Sheet.GetFormat(Areas(0).R1, Areas(0).C1, key)
        End Function

        Friend Sub SetFormat(key As String, value As Object)
            Sheet.SetFormat(Me, key, value)
        End Sub
    End Class

    Public Class Font
        Private ReadOnly Owner As Range

        Friend Sub New(owner As Range)
            Me.Owner = owner
        End Sub

        Public Property Name As Object
            Get
                Return Owner.GetFormat("Font.Name")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Name", v)
            End Set
        End Property

        Public Property Size As Object
            Get
                Return Owner.GetFormat("Font.Size")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Size", v)
            End Set
        End Property

        Public Property Bold As Object
            Get
                Return Owner.GetFormat("Font.Bold")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Bold", v)
            End Set
        End Property

        Public Property Strikethrough As Object
            Get
                Return Owner.GetFormat("Font.Strikethrough")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Strikethrough", v)
            End Set
        End Property

        Public Property Superscript As Object
            Get
                Return Owner.GetFormat("Font.Superscript")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Superscript", v)
            End Set
        End Property

        Public Property Subscript As Object
            Get
                Return Owner.GetFormat("Font.Subscript")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Subscript", v)
            End Set
        End Property

        Public Property OutlineFont As Object
            Get
                Return Owner.GetFormat("Font.OutlineFont")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.OutlineFont", v)
            End Set
        End Property

        Public Property Shadow As Object
            Get
                Return Owner.GetFormat("Font.Shadow")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Shadow", v)
            End Set
        End Property

        Public Property Underline As Object
            Get
                Return Owner.GetFormat("Font.Underline")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.Underline", v)
            End Set
        End Property

        Public Property ThemeColor As Object
            Get
                Return Owner.GetFormat("Font.ThemeColor")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.ThemeColor", v)
            End Set
        End Property

        Public Property TintAndShade As Object
            Get
                Return Owner.GetFormat("Font.TintAndShade")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.TintAndShade", v)
            End Set
        End Property

        Public Property ThemeFont As Object
            Get
                Return Owner.GetFormat("Font.ThemeFont")
            End Get
            Set(v As Object)
                Owner.SetFormat("Font.ThemeFont", v)
            End Set
        End Property
    End Class

    Public Class Borders
        Private ReadOnly Owner As Range

        Friend Sub New(owner As Range)
            Me.Owner = owner
        End Sub

        Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
            Get
                ' Excel links a cell's edge to its neighbour's opposite edge, so a right border on
                ' A1 is also B1's left border. This stub keys each border index only to the range
                ' it was written to.
                Return New Border(Owner, "Borders(" & CInt(Index) & ").")
            End Get
        End Property
    End Class

    Public Class Border
        Private ReadOnly Owner As Range
        Private ReadOnly Prefix As String

        Friend Sub New(owner As Range, prefix As String)
            Me.Owner = owner
            Me.Prefix = prefix
        End Sub

        Public Property LineStyle As Object
            Get
                Return Owner.GetFormat(Prefix & "LineStyle")
            End Get
            Set(v As Object)
                Owner.SetFormat(Prefix & "LineStyle", v)
            End Set
        End Property

        Public Property ColorIndex As Object
            Get
                Return Owner.GetFormat(Prefix & "ColorIndex")
            End Get
            Set(v As Object)
                Owner.SetFormat(Prefix & "ColorIndex", v)
            End Set
        End Property

        Public Property TintAndShade As Object
            Get
                Return Owner.GetFormat(Prefix & "TintAndShade")
            End Get
            Set(v As Object)
                Owner.SetFormat(Prefix & "TintAndShade", v)
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return Owner.GetFormat(Prefix & "Weight")
            End Get
            Set(v As Object)
                Owner.SetFormat(Prefix & "Weight", v)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly Owner As Range

        Friend Sub New(owner As Range)
            Me.Owner = owner
        End Sub

        Public Property Pattern As Object
            Get
                Return Owner.GetFormat("Interior.Pattern")
            End Get
            Set(v As Object)
                Owner.SetFormat("Interior.Pattern", v)
            End Set
        End Property

        Public Property PatternColorIndex As Object
            Get
                Return Owner.GetFormat("Interior.PatternColorIndex")
            End Get
            Set(v As Object)
                Owner.SetFormat("Interior.PatternColorIndex", v)
            End Set
        End Property

        Public Property ThemeColor As Object
            Get
                Return Owner.GetFormat("Interior.ThemeColor")
            End Get
            Set(v As Object)
                Owner.SetFormat("Interior.ThemeColor", v)
            End Set
        End Property

        Public Property TintAndShade As Object
            Get
                Return Owner.GetFormat("Interior.TintAndShade")
            End Get
            Set(v As Object)
                Owner.SetFormat("Interior.TintAndShade", v)
            End Set
        End Property

        Public Property PatternTintAndShade As Object
            Get
                Return Owner.GetFormat("Interior.PatternTintAndShade")
            End Get
            Set(v As Object)
                Owner.SetFormat("Interior.PatternTintAndShade", v)
            End Set
        End Property
    End Class

End Namespace
