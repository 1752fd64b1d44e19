' Lays out an Excel worksheet for printing through Office interop. It sets fonts by row band,
' column widths, merged and aligned cell blocks, row heights, and page setup. Each formatting step
' selects a range and then edits myExcel.Selection, so xlSheet must be the active sheet in the
' active window, and the steps depend on running in order. Whether 說明_rtb holds text decides the
' row layout: with text, rows 12 to N2 become body lines followed by rows N2 + 1 and N2 + 2;
' without text, that part is fixed at rows 12 and 13. Column K is resized between row AutoFit
' calls and then hidden before the print settings are written.
Imports Microsoft.Office.Interop
Namespace RALSATEC
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formatting goes through myExcel.Selection and page setup through ActiveSheet, so myExcel's
    ''' active sheet must be xlSheet. N2 is read as a row number: with text present, rows 12 through
    ''' N2 are laid out as body lines, and the row height loop at the end always runs to N2 + 2.
    ''' </summary>
    Private Sub BB(myExcel As Excel.Application, xlSheet As Excel.Worksheet)
        '*************************************************************************
        '第1列
        xlSheet.Rows("1:1").Select()
        ' Row 1 gets the largest font size, 18. The other Font settings turn off strikethrough,
        ' super/subscript, outline, shadow and underline, and reset the color to the theme's
        ' Light1, so earlier character formatting does not carry over.
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 18
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        '第2~4列
        xlSheet.Range("2:4").Select()
        ' Rows 2 to 4 use size 10, the smallest size on the sheet.
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 10
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        ' The font bands follow the body length. With N2 = 15, rows 6-10 and 16-17 become size 12,
        ' and rows 5 and 11-15 become size 16. Without text, the same bands are fixed at rows 6-10
        ' and 12-13 for size 12, and rows 5 and 11 for size 16.
        If 說明_rtb.Text <> "" Then
            '說明欄DOWNSIZE
            xlSheet.Range("6:10," & N2 + 1 & ":" & N2 + 2).Select()
            With myExcel.Selection.Font
                .Name = "標楷體"
                .Size = 12
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
                .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
                .TintAndShade = 0
                .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
            End With
            '說明欄Style
            xlSheet.Range("5:5," & "11:" & N2).Select()
            With myExcel.Selection.Font
                .Name = "標楷體"
                .Size = 16
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
                .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
                .TintAndShade = 0
                .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
            End With
        Else
            '說明欄DOWNSIZE
            xlSheet.Range("6:10,12:13").Select()
            With myExcel.Selection.Font
                .Name = "標楷體"
                .Size = 12
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
                .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
                .TintAndShade = 0
                .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
            End With
            '說明欄Style
            xlSheet.Range("5:5,11:11").Select()
            With myExcel.Selection.Font
                .Name = "標楷體"
                .Size = 16
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
                .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
                .TintAndShade = 0
                .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
            End With
        End If
        ' Widths are in Excel's character-width units. D at 0.38 is a near-zero gap and F at 41.5
        ' is the widest column. These widths decide how much wrapped text each merged block below
        ' can hold per line.
        xlSheet.Columns("A:A").ColumnWidth = 5.5
        xlSheet.Columns("B:B").ColumnWidth = 1.5
        xlSheet.Columns("C:C").ColumnWidth = 2
        xlSheet.Columns("D:D").ColumnWidth = 0.38
        xlSheet.Columns("E:E").ColumnWidth = 5
        xlSheet.Columns("F:F").ColumnWidth = 41.5
        xlSheet.Columns("G:G").ColumnWidth = 8
        xlSheet.Columns("H:H").ColumnWidth = 10
        xlSheet.Columns("I:I").ColumnWidth = 8
        xlSheet.Columns("J:J").ColumnWidth = 10
        ' Each block below follows the same pattern. It selects the range and sets alignment with
        ' MergeCells = False, which undoes any earlier merge there. Then Merge() joins the range
        ' into one cell, keeping only the upper-left value. Row 1 spans A:J and is centered both
        ' ways.
        xlSheet.Range("A1:J1").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' H2:J2 becomes one left-aligned merged cell on row 2.
        xlSheet.Range("H2:J2").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' G2 and G3:J4 form a two-area selection that only gets left alignment; neither area is
        ' merged here.
        xlSheet.Range("G2,G3:J4").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Rows 5 to 11 are each split into a left label block without wrap and a content block
        ' running to J with WrapText on. The split column varies: D/E on row 5, C/D on rows 6 and
        ' 7, A/B on rows 8 and 10, E/F on row 9, and B/C on row 11.
        xlSheet.Range("A5:D5").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' WrapText on the merged content block lets long text flow over several lines within the
        ' E:J width. Row AutoFit in Excel does not size merged cells, so the heights are set by
        ' the later steps.
        xlSheet.Range("E5:J5").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A6:C6").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("D6:J6").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A7:C7").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("D7:J7").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' A8 is a single cell, so no Merge call follows; A10 below is handled the same way.
        xlSheet.Range("A8").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        xlSheet.Range("B8:J8").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A9:E9").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("F9:J9").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A10").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        xlSheet.Range("B10:J10").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' Row 11 splits at B/C, the same split used for the body rows below when 說明_rtb has text.
        xlSheet.Range("A11:B11").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("C11:J11").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        ' With text, A12:B12 becomes one label cell and each row from 12 to N2 gets its own merged
        ' C:J line. For N2 = 15, that is C12:J12 through C15:J15. When N2 is below 12, the For
        ' loop runs zero times.
        If 說明_rtb.Text <> "" Then
            xlSheet.Range("A12:B12").Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            For i As Integer = 12 To N2
                xlSheet.Range("C" & i & ":" & "J" & i).Select()
                With myExcel.Selection
                    .HorizontalAlignment = Excel.Constants.xlLeft
                    .VerticalAlignment = Excel.Constants.xlTop
                    .WrapText = True
                    .Orientation = 0
                    .AddIndent = False
                    .IndentLevel = 0
                    .ShrinkToFit = False
                    .ReadingOrder = Excel.Constants.xlContext
                    .MergeCells = False
                End With
                myExcel.Selection.Merge()
            Next
            ' Rows N2 + 1 and N2 + 2 repeat the A / B:J split of rows 8 and 10; with N2 = 15 they
            ' are rows 16 and 17.
            xlSheet.Range("A" & N2 + 1).Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("B" & N2 + 1 & ":" & "J" & N2 + 1).Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("A" & N2 + 2).Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("B" & N2 + 2 & ":" & "J" & N2 + 2).Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
        Else
            xlSheet.Range("A12").Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("B12:J12").Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("A13").Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = False
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
            xlSheet.Range("B13:J13").Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = False
            End With
            myExcel.Selection.Merge()
        End If
        ' Column K is left unmerged, top-left aligned and wrapped. Since AutoFit skips merged
        ' cells, row heights below come from unmerged cells such as K's, and K's wrapping depends
        ' on the width set just before each AutoFit.
        xlSheet.Columns("K:K").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Each width change must come before the AutoFit of the rows it serves. Row 5 is fitted at
        ' 75.63, row 9 at 70, and rows 8 and 10 at 81. Reordering these lines changes the
        ' resulting heights.
        xlSheet.Columns("K:K").ColumnWidth = 75.63
        xlSheet.Rows("5:5").Select()
        xlSheet.Rows("5:5").EntireRow.AutoFit()
        xlSheet.Columns("K:K").ColumnWidth = 70
        xlSheet.Rows("9:9").Select()
        xlSheet.Rows("9:9").EntireRow.AutoFit()
        xlSheet.Columns("K:K").ColumnWidth = 81
        xlSheet.Rows("8:8").Select()
        xlSheet.Rows("8:8").EntireRow.AutoFit()

        xlSheet.Rows("10:10").Select()
        xlSheet.Rows("10:10").EntireRow.AutoFit()

        ' In the text branch, rows N2 + 1 and N2 + 2 are fitted while K is still 81 wide. K then
        ' widens to 88.8 for rows 11 through N2. The else branch does the same with rows 12-13 at
        ' 81 and row 11 at 88.8.
        If 說明_rtb.Text <> "" Then
            xlSheet.Rows(N2 + 1 & ":" & N2 + 1).Select()
            xlSheet.Rows(N2 + 1 & ":" & N2 + 1).EntireRow.AutoFit()
            xlSheet.Rows(N2 + 2 & ":" & N2 + 2).Select()
            xlSheet.Rows(N2 + 2 & ":" & N2 + 2).EntireRow.AutoFit()
            xlSheet.Columns("K:K").ColumnWidth = 88.8
            For i As Integer = 11 To N2
                xlSheet.Rows(i & ":" & i).Select()
                xlSheet.Rows(i & ":" & i).EntireRow.AutoFit()
            Next
        Else
            xlSheet.Rows("12:12").Select()
            xlSheet.Rows("12:12").EntireRow.AutoFit()
            xlSheet.Rows("13:13").Select()
            xlSheet.Rows("13:13").EntireRow.AutoFit()
            xlSheet.Columns("K:K").ColumnWidth = 88.8
            xlSheet.Rows("11:11").Select()
            xlSheet.Rows("11:11").EntireRow.AutoFit()
        End If
        ' Rows 6 and 7 are fitted last, at K's final width of 88.8.
        xlSheet.Rows("6:6").Select()
        xlSheet.Rows("6:6").EntireRow.AutoFit()

        xlSheet.Rows("7:7").Select()
        xlSheet.Rows("7:7").EntireRow.AutoFit()
        ' K is hidden only after all fitting, so the heights it produced remain while the column
        ' itself is neither shown nor printed.
        xlSheet.Columns("K:K").Select()
        myExcel.Selection.EntireColumn.Hidden = True
        ' Adds padding to rows 1 through N2 + 2: 8 points for rows 10, 11 and N2, and 5 points for
        ' all others. Rows already at 400 points or more are skipped, which keeps the result below
        ' Excel's 409-point row height cap; for example, 395 + 8 = 403. This loop uses N2 even
        ' when the body is fixed at rows 12-13.
        For i As Integer = 1 To N2 + 2
            If xlSheet.Rows(i).RowHeight < 400 Then
                If i = 10 Or i = 11 Or i = N2 Then
                    xlSheet.Rows(i).RowHeight = xlSheet.Rows(i).RowHeight + 8
                Else
                    xlSheet.Rows(i).RowHeight = xlSheet.Rows(i).RowHeight + 5
                End If
            End If
        Next

        '將列印區標題列取消
        myExcel.Application.PrintCommunication = False
        ' PrintCommunication is off while PageSetup changes so Excel applies them as one batch
        ' when it is set back to True, and it is restored right after. Empty PrintTitleRows and
        ' PrintTitleColumns stop rows or columns repeating on each printed page. These settings go
        ' to ActiveSheet, not xlSheet, so they reach the intended sheet only while xlSheet is
        ' active.
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        myExcel.Application.PrintCommunication = True

        '立后再打個設定比較快

        myExcel.ActiveSheet.PageSetup.PrintArea = ""
        ' The line above clears any print area, so the sheet's used range prints. This second
        ' batch then empties all headers and footers and sets margins via InchesToPoints: 0.25 in
        ' = 18 pt, 0.75 in = 54 pt, and 0.3 in = 21.6 pt.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = ""
            .RightFooter = ""
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3)
            .FooterMargin = myExcel.Application.InchesToPoints(0.3)
            .PrintHeadings = False
            .PrintGridlines = False
            .CenterHorizontally = False
            .CenterVertically = False
            .Draft = False
            .FirstPageNumber = Excel.Constants.xlAutomatic
            .BlackAndWhite = False
            ' Zoom = False is what lets FitToPagesWide = 1 with FitToPagesTall = 0 take effect.
            ' All columns A to J fit one page width, and the number of pages downward is left to
            ' Excel, so a long body flows onto more pages.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 0
            .OddAndEvenPagesHeaderFooter = False
            .DifferentFirstPageHeaderFooter = False
            .ScaleWithDocHeaderFooter = True
            .AlignMarginsHeaderFooter = True
            ' Even-page and first-page header and footer texts are also emptied, even though
            ' OddAndEvenPagesHeaderFooter and DifferentFirstPageHeaderFooter are turned off just
            ' above.
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With
        ' Turning PrintCommunication back on sends the batched page settings out together; it has
        ' to be restored here, since the sub ends after this line.
        myExcel.Application.PrintCommunication = True
    End Sub
End Class
End Namespace
