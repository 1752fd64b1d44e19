' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), used because Excel
' cannot be had here. Text boxes on a sheet keep their place, text and text settings; their text
' goes into the export after the cells.
Imports System
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Namespace Microsoft.Office.Interop.Excel

    Public Class Shapes
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly List As New List(Of Shape)
        Private Made As Integer

        Friend Sub New(sheet As Worksheet)
            Me.Sheet = sheet
        End Sub

        ' Excel names the first text box of a sheet "TextBox 1", the next shape 2, and so on.
        Public Function AddTextbox(Orientation As Integer, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            Made += 1
            Dim shape As New Shape(Sheet, "TextBox " & Made) With {
                .Orientation = Orientation, .Left = Left, .Top = Top, .Width = Width, .Height = Height}
            List.Add(shape)
            Return shape
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' The shape with this name or number.
        Public Function Range(Index As Object) As ShapeRange
            Dim shape = If(TypeOf Index Is String, List.Find(Function(s) s.Name = CStr(Index)), List(CInt(Index) - 1))
            If shape Is Nothing Then Throw New COMException("The item with the specified name wasn't found.")
            Return New ShapeRange(shape)
        End Function
    End Class

    Public Class Shape
        Friend ReadOnly Sheet As Worksheet
        Public Property Name As String
        Public Property Orientation As Integer
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public ReadOnly Property TextFrame2 As New TextFrame2
        Public ReadOnly Property Line As New LineFormat

        Friend Sub New(sheet As Worksheet, name As String)
            Me.Sheet = sheet
            Me.Name = name
        End Sub

        ' A selected text box becomes the Selection; as in Excel, its ShapeRange gives the box.
        Public Sub [Select]()
            Sheet.Book.App.CurrentSelection = Me
        End Sub

        Public ReadOnly Property ShapeRange As ShapeRange
            Get
                Return New ShapeRange(Me)
            End Get
        End Property
    End Class

    ' The program's shape ranges always hold one shape.
    Public Class ShapeRange
        Private ReadOnly Shape As Shape

        Friend Sub New(shape As Shape)
            Me.Shape = shape
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                If CInt(Index) <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(Index))
                Return Shape
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2
            Get
                Return Shape.TextFrame2
            End Get
        End Property

        Public ReadOnly Property Line As LineFormat
            Get
                Return Shape.Line
            End Get
        End Property

        Public Sub [Select]()
            Shape.Select()
        End Sub
    End Class

    Public Class TextFrame2
        Public Property Orientation As Object
        Public ReadOnly Property TextRange As New TextRange2
    End Class

    Public Class TextRange2
        Public Property Text As String = ""
        Public ReadOnly Property Font As New Font2
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat2

        ' With no arguments, all the text.
        Public Function Characters(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange2
            If Start <> -1 OrElse Length <> -1 Then Throw New NotSupportedException("Characters(Start, Length)")
            Return Me
        End Function
    End Class

    Public Class Font2
        Public Property Name As String
        Public Property NameFarEast As String
        Public Property NameComplexScript As String
        Public Property Size As Single
    End Class

    Public Class ParagraphFormat2
        Public Property Alignment As Object
    End Class

    Public Class LineFormat
        Public Property Visible As Object
    End Class

End Namespace
