Imports Microsoft.Office.Interop.Excel

Namespace RALSATEC
Partial Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats the report sheet in place through the Excel selection, so the sheet must be the
    ''' active one when this runs. Rows 1 and 2 are titles and rows 3 to N2 hold the table.
    ''' </summary>
    Private Sub AA(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' The font settings apply to the Selection, so every cell on the sheet has to be selected
        ' first.
        xlSheet.Cells.Select()
        ' 設置單位字體樣式
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 12
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = XlThemeFont.xlThemeFontNone
        End With

        '邊框式設定
        xlSheet.Range("A3:I" & N2).Select
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = XlBorderWeight.xlThin
        End With '合併單元格 設定標題
        xlSheet.Range("A1:I1").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Merging keeps only the value of the top-left cell, so the title must be written in A1.
        myExcel.Selection.Merge()

        xlSheet.Range("A2:I2").Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A3:I" & N2).Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        '配置格式
        xlSheet.Columns("A:I").AutoFit
        ' 調整具體欄位的寬度
        AdjustColumnWidth(xlSheet, "A", 10)
        AdjustColumnWidth(xlSheet, "C", 10)
        AdjustColumnWidth(xlSheet, "D", 10)
        AdjustColumnWidth(xlSheet, "E", 10)
        AdjustColumnWidth(xlSheet, "F", 10)
        AdjustColumnWidth(xlSheet, "G", 10)
        AdjustColumnWidth(xlSheet, "H", 10)
        'B欄中
        If xlSheet.Columns("B:B").ColumnWidth > 35 Then
            xlSheet.Columns("B:B").ColumnWidth = 35
        ElseIf xlSheet.Columns("B:B").ColumnWidth < 10 Then
            xlSheet.Columns("B:B").ColumnWidth = 10
        End If
        'I欄中
        If xlSheet.Columns("I:I").ColumnWidth > 20 Then
            xlSheet.Columns("I:I").ColumnWidth = 20
        ElseIf xlSheet.Columns("I:I").ColumnWidth < 10 Then
            xlSheet.Columns("I:I").ColumnWidth = 10
        End If

        xlSheet.Range("B:B,I:I").Select
        With myExcel.Selection
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            ' Wrapping only takes effect once the widths are capped, so it must come after the
            ' clamps.
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
        End With

        ' This must follow the wrap step so that row heights grow to fit the wrapped lines. Title
        ' rows 1 and 2 keep their height.
        xlSheet.Rows("3:" & N2).AutoFit
        '用背景顏色分色
        xlSheet.Range("A3:I5").Select
        With myExcel.Selection.Interior
            .Pattern = Microsoft.Office.Interop.Excel.Constants.xlBoth
            .PatternColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .ThemeColor = XlThemeColor.xlThemeColorAccent4
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With
        xlSheet.Range("A6:I6").Select
        With myExcel.Selection.Interior
            .Pattern = Microsoft.Office.Interop.Excel.Constants.xlBoth
            .PatternColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .ThemeColor = XlThemeColor.xlThemeColorAccent1
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0

        End With
    End Sub
    Private Sub AdjustColumnWidth(sheet As Microsoft.Office.Interop.Excel.Worksheet, column As String, minWidth As Double)
        Dim col As Microsoft.Office.Interop.Excel.Range = sheet.Columns(column & ":" & column)
        If col.ColumnWidth < minWidth Then
            col.ColumnWidth = minWidth
        End If
    End Sub
End Class
End Namespace
