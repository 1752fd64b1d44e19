' Formats Excel worksheets through the Office interop API. AA, BB and BB1 each lay out one kind of
' sheet, and the row ranges they touch are computed from the class value N2. The helpers below
' them set the font (字型), merge and align ranges (合併), draw thin grid borders (格線) and set up the
' printed page (版面). Nearly every step selects a range and then formats myExcel.Selection, so each
' property block relies on the Select just before it. AA writes all of this inline, while BB and
' BB1 follow a fixed order: font, widths, merges, borders, shading, row AutoFit, then page setup.
Imports Microsoft.Office.Interop.Excel

Namespace RALSATEC
Partial Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles a nine-column sheet A:I. It sets the font, centres and borders A3 down to row N2,
    ''' merges title rows 1 and 2, bounds the column widths, wraps B and I, then autofits rows and
    ''' shades rows 3 to 6. With N2 = 20, the borders and centring cover A3:I20.
    ''' </summary>
    Private Sub AA(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Selecting every cell makes the font block below apply to the whole sheet, not only to
        ' filled cells.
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
        ' The diagonals are cleared so that only the four edges and the inside grid lines set
        ' below are drawn across the block.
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
        ' The inside vertical and horizontal borders give every cell of the block its own lines,
        ' not just the outer frame.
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
        ' MergeCells is reset before Merge is called, so the title row is merged from separate
        ' cells and keeps the centring set in this block.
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
        ' The data block is centred but never merged; setting MergeCells to False here only keeps
        ' its cells separate.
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
            ' B is clamped to the range 10 to 35, so an autofitted width of 48 becomes 35 and a
            ' width of 6 becomes 10.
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
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
        End With

        ' Rows are autofitted after wrapping is set, so their heights grow to fit the wrapped
        ' lines in B and I.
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
    ''' <summary>
    ''' Widens a column to minWidth when it is narrower and never narrows it. A width of 7 with
    ''' minWidth 10 becomes 10, and a width of 14 stays 14. Unlike the other helpers, it works on
    ''' the range directly without selecting it.
    ''' </summary>
    Private Sub AdjustColumnWidth(sheet As Microsoft.Office.Interop.Excel.Worksheet, column As String, minWidth As Double)
        Dim col As Microsoft.Office.Interop.Excel.Range = sheet.Columns(column & ":" & column)
        If col.ColumnWidth < minWidth Then
            col.ColumnWidth = minWidth
        End If
    End Sub

    ''' <summary>
    ''' Formats the trading record sheet of 匯出EXCEL_bt before it is exported as PDF: A1 title,
    ''' rows 2-7 buyer data, row 8 heads, lines from row 9, N2 blank, rows N2+1 to N2+7 sale data.
    ''' </summary>
    Private Sub BB(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' 設置單位字體樣式
        字型(myExcel, xlSheet, "1:1")
        ''預設寬度
        xlSheet.Columns("A:F").ColumnWidth = 14
        ' B is set after A:F so it ends up 24 wide, because the A:F line would otherwise overwrite
        ' it. Merged name cells over A:B span 14 + 24 = 38, and remark cells over E:F span 28. The
        ' line loop covers rows 8 to N2 - 1, so with N2 = 15 it covers rows 8 to 14; with N2 of 8
        ' or less it does nothing.
        xlSheet.Columns("B:B").ColumnWidth = 24
        ''標題合併置中
        合併(myExcel, xlSheet, "A1:F1", Microsoft.Office.Interop.Excel.Constants.xlCenter)
        ''明細各列: 名稱 A:B、備註 E:F
        For 列 As Integer = 8 To N2 - 1
            合併(myExcel, xlSheet, "A" & 列 & ":B" & 列, Microsoft.Office.Interop.Excel.Constants.xlLeft)
            合併(myExcel, xlSheet, "E" & 列 & ":F" & 列, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        Next
        ''地址、備註整列
        For Each 列 As Integer In {6, N2 + 4, N2 + 6}
            合併(myExcel, xlSheet, "B" & 列 & ":F" & 列, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        Next
        '邊框式設定
        格線(myExcel, xlSheet, "A2:F" & N2 + 7)
        '用背景顏色分色
        xlSheet.Range("A8:F8").Select()
        ' Only heading row 8 is shaded. The borders drawn before it run from A2 to row N2 + 7, so
        ' with N2 = 15 they cover A2:F22.
        With myExcel.Selection.Interior
            .Pattern = Microsoft.Office.Interop.Excel.Constants.xlBoth
            .PatternColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .ThemeColor = XlThemeColor.xlThemeColorAccent1
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With
        ' The row range spans the same rows as the borders, so with N2 = 15 rows 1 to 22 are
        ' fitted.
        xlSheet.Rows("1:" & N2 + 7).AutoFit()
        版面(myExcel)
    End Sub

    ''' <summary>
    ''' Formats the repair checkout bill of 匯出EXCEL_bt: A1 company, A2 title, rows 3-6 "label: value"
    ''' cells, row 7 heads, lines from row 8 to N2 (column I repeats the part name), totals N2+1 to
    ''' N2+4, notes N2+5 and N2+6.
    ''' </summary>
    Private Sub BB1(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)
        字型(myExcel, xlSheet, "1:2")
        ''預設寬度
        xlSheet.Columns("A:H").ColumnWidth = 11
        ' Column I holds the part names at the width of D:E, so the rows can grow to the wrapped
        ' names (merged cells do not AutoFit); it is hidden afterwards.
        xlSheet.Columns("I:I").ColumnWidth = 22
        xlSheet.Range("I8:I" & N2).WrapText = True
        合併(myExcel, xlSheet, "A1:H1", Microsoft.Office.Interop.Excel.Constants.xlCenter)
        合併(myExcel, xlSheet, "A2:H2", Microsoft.Office.Interop.Excel.Constants.xlCenter)
        ''表頭四列: 各欄字串所佔的範圍
        For Each 範圍 As String In {"A3:D3", "E3:H3", "A4:B4", "C4:D4", "E4:F4", "G4:H4", "A5:D5", "E5:F5", "G5:H5", "A6:B6", "C6:D6", "E6:F6", "G6:H6"}
            合併(myExcel, xlSheet, 範圍, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        Next
        ''承修項目 A:B、零件名稱 D:E
        For 列 As Integer = 7 To N2
            合併(myExcel, xlSheet, "A" & 列 & ":B" & 列, Microsoft.Office.Interop.Excel.Constants.xlLeft)
            合併(myExcel, xlSheet, "D" & 列 & ":E" & 列, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        Next
        ''客戶簽名欄、註解
        合併(myExcel, xlSheet, "F" & N2 + 2 & ":H" & N2 + 4, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        合併(myExcel, xlSheet, "A" & N2 + 5 & ":E" & N2 + 5, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        合併(myExcel, xlSheet, "F" & N2 + 5 & ":H" & N2 + 5, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        合併(myExcel, xlSheet, "A" & N2 + 6 & ":H" & N2 + 6, Microsoft.Office.Interop.Excel.Constants.xlLeft)
        ' 合併 sets WrapText to False on every range it merges. Wrapping for the notes rows N2 + 5
        ' and N2 + 6 therefore has to come after those merges, or it would be lost.
        xlSheet.Range("A" & N2 + 5 & ":H" & N2 + 6).WrapText = True
        '邊框式設定
        格線(myExcel, xlSheet, "A7:H" & N2)
        格線(myExcel, xlSheet, "A" & N2 + 1 & ":H" & N2 + 4)
        ' Borders are drawn as two separate grids: with N2 = 14, they cover A7:H14 for the lines
        ' and A15:H18 for the totals. Only heading row 7 is shaded.
        xlSheet.Range("A7:H7").Select()
        With myExcel.Selection.Interior
            .Pattern = Microsoft.Office.Interop.Excel.Constants.xlBoth
            .PatternColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .ThemeColor = XlThemeColor.xlThemeColorAccent1
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With
        xlSheet.Rows("1:" & N2 + 6).AutoFit()
        ''設定隱藏I欄
        xlSheet.Columns("I").Select()
        ' Hiding the column, rather than clearing it, keeps the names and the row heights they
        ' produced, while leaving them off the printed page.
        myExcel.Selection.EntireColumn.Hidden = True
        版面(myExcel)
    End Sub

    ' Merges a range and aligns it, as AA does for its title rows.
    Private Sub 合併(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet, 範圍 As String, 水平 As Object)
        ' 水平 is passed straight through to HorizontalAlignment; callers in this class give
        ' xlCenter or xlLeft. Every range merged here has WrapText turned off.
        xlSheet.Range(範圍).Select()
        With myExcel.Selection
            .HorizontalAlignment = 水平
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Merge joins the selected cells into one, which takes the alignment set above.
        myExcel.Selection.Merge()
    End Sub

    ' Thin borders around and inside a range, as in AA.
    Private Sub 格線(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet, 範圍 As String)
        ' Any diagonal borders are removed first, then the loop applies the same thin continuous
        ' line to all six edge and inside borders. This matches the six With blocks written out in
        ' AA.
        xlSheet.Range(範圍).Select()
        myExcel.Selection.Borders(XlBordersIndex.xlDiagonalDown).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        myExcel.Selection.Borders(XlBordersIndex.xlDiagonalUp).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        For Each 邊 In {XlBordersIndex.xlEdgeLeft, XlBordersIndex.xlEdgeTop, XlBordersIndex.xlEdgeBottom, XlBordersIndex.xlEdgeRight, XlBordersIndex.xlInsideVertical, XlBordersIndex.xlInsideHorizontal}
            With myExcel.Selection.Borders(邊)
                .LineStyle = XlLineStyle.xlContinuous
                .ColorIndex = 0
                .TintAndShade = 0
                .Weight = XlBorderWeight.xlThin
            End With
        Next
    End Sub

    ' The sheet's font, with the title rows 標題列 at 18 points.
    Private Sub 字型(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet, 標題列 As String)
        ' Only five font properties are set, fewer than AA also resets (strikethrough, shadow and
        ' others).
        xlSheet.Cells.Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 12
            .Underline = XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = XlThemeColor.xlThemeColorLight1
            .ThemeFont = XlThemeFont.xlThemeFontNone
        End With
        ' 標題列 is a row range string such as "1:1" or "1:2". It is set after the whole-sheet size
        ' of 12, so these rows end up at 18 points.
        xlSheet.Rows(標題列).Font.Size = 18
    End Sub

    ' Page setup of the exported sheet (as in the BB of 公告): no print titles or area, narrow
    ' margins, one page wide.
    Private Sub 版面(myExcel As Microsoft.Office.Interop.Excel.Application)
        ' With PrintCommunication off, the PageSetup changes are held and then sent together when
        ' it is switched back on below. The settings apply to ActiveSheet, not to a sheet passed
        ' in.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
            .PrintArea = ""
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3)
            .FooterMargin = myExcel.Application.InchesToPoints(0.3)
            .PrintHeadings = False
            .PrintGridlines = False
            ' Zoom must be False for the FitToPages values to apply. FitToPagesTall = 0 sets no
            ' limit on height, so a long sheet runs onto more pages while its width is scaled to
            ' one page.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 0
        End With
        myExcel.Application.PrintCommunication = True
    End Sub
End Class
End Namespace
