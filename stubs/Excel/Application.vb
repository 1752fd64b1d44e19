' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), used because Excel
' cannot be had here. Application, Workbooks, Workbook and Sheets keep the workbooks and sheets
' in memory; nothing is shown on screen.
Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic

Namespace Microsoft.Office.Interop.Excel

    ' The ProgId lets CreateObject("Excel.Application") make this class where there is no COM.
    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal
        Public Property PrintCommunication As Boolean = True
        Public ReadOnly Property Workbooks As Workbooks
        Friend ActiveBook As Workbook
        Friend CurrentSelection As Object

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return If(ActiveBook Is Nothing, Nothing, ActiveBook.ActiveSheet)
            End Get
        End Property

        ' The range or shape selected last.
        Public ReadOnly Property Selection As Object
            Get
                Return CurrentSelection
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return ActiveBook.Sheets
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveBook.Sheets
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveBook.ActiveSheet.Cells
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return ActiveBook.ActiveSheet.Rows
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return ActiveBook.ActiveSheet.Columns
            End Get
        End Property

        Public Function Range(Cell1 As Object) As Range
            Return ActiveBook.ActiveSheet.Range(Cell1)
        End Function

        Public Function InchesToPoints(Inches As Double) As Double
            Return Inches * 72
        End Function

        Public Sub Quit()
            For Each book In Workbooks.List.ToArray()
                book.Close()
            Next
            Visible = False
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly App As Application
        Friend ReadOnly List As New List(Of Workbook)

        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        ' A new workbook has one sheet, "Sheet1", and becomes the active workbook.
        Public Function Add() As Workbook
            Dim book As New Workbook(App)
            book.Sheets.List.Add(New Worksheet(book, "Sheet1"))
            book.ActiveSheet = book.Sheets.List(0)
            List.Add(book)
            App.ActiveBook = book
            Return book
        End Function

        ' Opens a file in the text form that ExportAsFixedFormat writes (one line per row, cells
        ' separated by tabs). Any other file, such as a real .xlsx, gives one empty sheet.
        Public Function Open(Filename As String) As Workbook
            Dim binary = Array.IndexOf(File.ReadAllBytes(Filename), CByte(0)) >= 0
            Dim book = Add()
            If Not binary Then
                Dim sheet = book.ActiveSheet
                Dim lines = File.ReadAllLines(Filename, Encoding.UTF8)
                For r = 0 To lines.Length - 1
                    Dim fields = lines(r).Split(CChar(vbTab))
                    For c = 0 To fields.Length - 1
                        sheet.SetValue(r + 1, c + 1, fields(c))
                    Next
                Next
            End If
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly App As Application
        Public ReadOnly Property Sheets As Sheets
        Friend ActiveSheet As Worksheet
        Friend SheetsMade As Integer = 1

        Friend Sub New(app As Application)
            Me.App = app
            Sheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public Sub Activate()
            App.ActiveBook = Me
        End Sub

        ' Nothing is saved, whatever SaveChanges says.
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            App.Workbooks.List.Remove(Me)
            If App.ActiveBook Is Me Then
                App.ActiveBook = If(App.Workbooks.List.Count = 0, Nothing, App.Workbooks.List(App.Workbooks.List.Count - 1))
                App.CurrentSelection = Nothing
            End If
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Book As Workbook
        Friend ReadOnly List As New List(Of Worksheet)

        Friend Sub New(book As Workbook)
            Me.Book = book
        End Sub

        ' A sheet by its number (from 1) or its name.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then Return List.Find(Function(s) s.Name = CStr(Index))
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' The program only calls Add with no arguments or with Missing for all four: the new sheet
        ' goes before the active sheet and becomes the active sheet.
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            Book.SheetsMade += 1
            Dim sheet As New Worksheet(Book, "Sheet" & Book.SheetsMade)
            List.Insert(Math.Max(0, List.IndexOf(Book.ActiveSheet)), sheet)
            sheet.Activate()
            Return sheet
        End Function
    End Class

End Namespace
