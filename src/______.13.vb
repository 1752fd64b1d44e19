' Builds and exports the yearly income and expense report for the 財務_決算表 form, and also keeps its
' grids scrolled together and refreshes the data after a ledger is chosen. The Excel export fills
' a new worksheet with two tables: the monthly figures from the form's text boxes, and the income
' and expense items from 主表_dgv. AA then formats the sheet and sets up printing, and the sheet is
' saved as a PDF that is opened afterwards. The export handler and AA share the class fields
' xlApp, xlBook, xlSheet and N2. N2 must be set before AA runs, because AA sizes the item table
' from it.
Imports Microsoft.Office.Interop

Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 月12_dgv drives the scrolling: the eleven other month grids and 主表_dgv copy its first visible
    ''' row index, so rows line up only if every grid lists its rows in the same order.
    ''' </summary>
    Private Sub 月12_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月12_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月2_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月3_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月4_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月5_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月6_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月7_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月8_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月9_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月10_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        月11_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
        主表_dgv.FirstDisplayedScrollingRowIndex = 月12_dgv.FirstDisplayedScrollingRowIndex
    End Sub

    ''' <summary>
    ''' Stores the current text in the shared PA45, then shows the ledger dialog modally. It
    ''' rebuilds the text from the shared 全, 帳本數量 and 帳本內容 values, then clicks the refresh button so
    ''' the data reloads for the new selection.
    ''' </summary>
    Private Sub 公司編號_cb_Click(sender As Object, e As EventArgs) Handles 公司編號_cb.Click
        PA45 = 公司編號_cb.Text
        財務_選擇帳本.ShowDialog()
        公司編號_cb.Text = ""
        ' Both the "all" flag and a ledger count of zero give the text "全部".
        If 全 = True Then
            公司編號_cb.Text = "全部"
        Else
            If 帳本數量 = 0 Then
                公司編號_cb.Text = "全部"
            Else
                ' 帳本內容 is read from index 1. For example, two ledgers A and B give "A、B、", and
                ' TrimEnd then removes the last separator to leave "A、B".
                For i = 1 To 帳本數量
                    公司編號_cb.Text += 帳本內容(i) + "、"
                Next
                公司編號_cb.Text = 公司編號_cb.Text.TrimEnd("、")
            End If
        End If

        重新整理_bt.PerformClick()
    End Sub

    Private Sub 公司編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 公司編號_cb.SelectedIndexChanged

    End Sub
    Private Sub 支付單列印成EXCEL_Click(sender As Object, e As EventArgs) Handles 支付單列印成EXCEL.Click

        Dim str1 As String = ""
        Dim ff2 As String = ""
        ' The Excel object is created before the Try block, so if it cannot be created, the
        ' Finally cleanup does not run.
        xlApp = CreateObject("Excel.Application")          '開啟EXCEL OBJECT格式
        Try
        xlBook = xlApp.Workbooks.Add()                     '開啟新工作表
        xlApp.DisplayAlerts = True                         '啟動警告視窗顯示
        xlBook.Activate()                                  '工作表作用狀態為已開啟
        ' Worksheets.Add inserts the new sheet before the active one, so the report becomes
        ' Sheets(1) and the workbook's first sheet moves to position 2.
        xlSheet = NewMethod(xlBook)                        '開啟時為第一個頁面
        xlSheet.Activate()                                  '頁面1作用
        xlApp.Visible = True                               '畫面設定為看得到
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized '開啟時畫面最大化
        ' The year is converted implicitly from SelectedItem. For example, a selected 2024 gives
        ' str1 = "113" for the title and str10 = "112" for the row 4 label.
        str1 = 年份_cb.SelectedItem - 1911
        Dim str10 As String = 年份_cb.SelectedItem - 1912
        xlSheet.Cells(1, 1) = 公司名稱.Text + "" + str1 + "年度收支報告表"
        xlSheet.Cells(2, 1) = "1-12月經費收支月報告"
        xlSheet.Cells(3, 1) = "摘要"
        xlSheet.Cells(3, 2) = "收入"
        xlSheet.Cells(3, 3) = "支出"
        xlSheet.Cells(3, 4) = "餘額"
        xlSheet.Cells(1, 6) = 公司名稱.Text + "" + str1 + "年度收支報告表"
        xlSheet.Cells(2, 6) = "1-12月收支明細項目"
        xlSheet.Cells(3, 6) = "收入項目"
        xlSheet.Cells(3, 7) = "收入金額"
        xlSheet.Cells(3, 8) = "支出項目"
        xlSheet.Cells(3, 9) = "支出金額"
        ' Row 4 holds the balance brought forward in column D. The loop then labels rows 5 to 17
        ' as months 1 to 13, and the row 17 label is later replaced by the yearly total label.
        xlSheet.Cells(4, 1) = str10 + "年度"
        xlSheet.Cells(4, 4) = TextBox30.Text
        For i As Integer = 1 To 13
            xlSheet.Cells(i + 4, 1) = i & "月份"
        Next
        ' Rows 5 to 16 each take three text boxes, which fill columns B, C and D in the order
        ' income, expense, balance. From row 11 onward, the box numbers run downward across the
        ' columns.
        xlSheet.Cells(5, 2) = TextBox2.Text
        xlSheet.Cells(5, 3) = TextBox3.Text
        xlSheet.Cells(5, 4) = TextBox4.Text

        xlSheet.Cells(6, 2) = TextBox6.Text
        xlSheet.Cells(6, 3) = TextBox7.Text
        xlSheet.Cells(6, 4) = TextBox8.Text

        xlSheet.Cells(7, 2) = TextBox10.Text
        xlSheet.Cells(7, 3) = TextBox11.Text
        xlSheet.Cells(7, 4) = TextBox12.Text

        xlSheet.Cells(8, 2) = TextBox14.Text
        xlSheet.Cells(8, 3) = TextBox15.Text
        xlSheet.Cells(8, 4) = TextBox16.Text

        xlSheet.Cells(9, 2) = TextBox18.Text
        xlSheet.Cells(9, 3) = TextBox19.Text
        xlSheet.Cells(9, 4) = TextBox20.Text

        xlSheet.Cells(10, 2) = TextBox22.Text
        xlSheet.Cells(10, 3) = TextBox23.Text
        xlSheet.Cells(10, 4) = TextBox24.Text


        xlSheet.Cells(11, 2) = TextBox34.Text
        xlSheet.Cells(11, 3) = TextBox33.Text
        xlSheet.Cells(11, 4) = TextBox32.Text

        xlSheet.Cells(12, 2) = TextBox39.Text
        xlSheet.Cells(12, 3) = TextBox38.Text
        xlSheet.Cells(12, 4) = TextBox37.Text

        xlSheet.Cells(13, 2) = TextBox44.Text
        xlSheet.Cells(13, 3) = TextBox43.Text
        xlSheet.Cells(13, 4) = TextBox42.Text

        xlSheet.Cells(14, 2) = TextBox49.Text
        xlSheet.Cells(14, 3) = TextBox48.Text
        xlSheet.Cells(14, 4) = TextBox47.Text

        xlSheet.Cells(15, 2) = TextBox54.Text
        xlSheet.Cells(15, 3) = TextBox53.Text
        xlSheet.Cells(15, 4) = TextBox52.Text

        xlSheet.Cells(16, 2) = TextBox59.Text
        xlSheet.Cells(16, 3) = TextBox58.Text
        xlSheet.Cells(16, 4) = TextBox57.Text

        xlSheet.Cells(17, 1) = "年度總計"
        xlSheet.Cells(17, 2) = TextBox62.Text
        xlSheet.Cells(17, 3) = TextBox63.Text

        ' n and m are the next free rows of the income and expense item columns. Both start at row
        ' 4, just below the headers in row 3.
        Dim n As Integer = 4
        Dim m As Integer = 4

        ' check2 begins as False, so items before any total row count as income. A "歲入合計" row
        ' switches later items to income, and a "歲出合計" row switches them to expense.
        Dim check2 As Boolean
        For i As Integer = 0 To 主表_dgv.Rows.Count - 1
            If 主表_dgv.Rows(i).Cells("主項").Value = "歲入合計" Then
                check2 = False
            ElseIf 主表_dgv.Rows(i).Cells("主項").Value = "歲出合計" Then
                check2 = True
            End If
            ' Only rows with a sub-item name are listed. Rows with a blank name, such as the total
            ' rows, are skipped here.
            If 主表_dgv.Rows(i).Cells("子細項").Value <> "" Then
                If check2 = False Then
                    xlSheet.Cells(n, 6) = 主表_dgv.Rows(i).Cells("子細項").Value
                    ' Amounts are written as text with thousands separators and no decimals. For
                    ' example, 12345.6 becomes "12,346".
                    Dim Numer1 As Double = Convert.ToDouble(主表_dgv.Rows(i).Cells("細項金額").Value)
                    Dim Numer23 As String = Numer1.ToString("#,##0")
                    xlSheet.Cells(n, 7) = Numer23
                    n += 1
                Else
                    xlSheet.Cells(m, 8) = 主表_dgv.Rows(i).Cells("子細項").Value
                    Dim Numer1 As Double = Convert.ToDouble(主表_dgv.Rows(i).Cells("細項金額").Value)
                    Dim Numer23 As String = Numer1.ToString("#,##0")
                    xlSheet.Cells(m, 9) = Numer23
                    m += 1
                End If

            End If
        Next
        ' N2 becomes the first row below the longer list. For example, 3 income items give n = 7
        ' and 5 expense items give m = 9, so N2 = 9 and both totals share row 9.
        If n > m Then
            N2 = n
        Else
            N2 = m
        End If
        ' Each total comes from 主項金額 on its marker row. If a marker appears more than once, the
        ' last one overwrites the earlier ones.
        For i As Integer = 0 To 主表_dgv.Rows.Count - 1
            If 主表_dgv.Rows(i).Cells("主項").Value = "歲入合計" Then
                xlSheet.Cells(N2, 6) = "收入合計"
                Dim Numer1 As Double = Convert.ToDouble(主表_dgv.Rows(i).Cells("主項金額").Value)
                Dim Numer23 As String = Numer1.ToString("#,##0")
                xlSheet.Cells(N2, 7) = Numer23
            ElseIf 主表_dgv.Rows(i).Cells("主項").Value = "歲出合計" Then
                xlSheet.Cells(N2, 8) = "支出合計"
                Dim Numer1 As Double = Convert.ToDouble(主表_dgv.Rows(i).Cells("主項金額").Value)
                Dim Numer23 As String = Numer1.ToString("#,##0")
                xlSheet.Cells(N2, 9) = Numer23

            End If
        Next


        ' AA reads N2 for the item table range, so this call must come after N2 is set.
        AA(xlApp, xlSheet)
        ' Deletes the workbook's original first sheet, leaving the report as the only sheet when
        ' the workbook opens with a single sheet.
        xlApp.Sheets(2).Delete()
        ' Clears any print area so the PDF export covers the whole used range.
        xlSheet.PageSetup.PrintArea = "" '解除其他列印範圍
        Dim folderPath As String = System.IO.Path.Combine(Application.StartupPath, "pdf")    '建立資料夾PDF
        If Not System.IO.Directory.Exists(folderPath) Then                            '如果PDF資料夾不存在就新建一個PDF
            System.IO.Directory.CreateDirectory(folderPath)
        End If
        ' The PDF is written to a "pdf" folder under the startup path, with a file name built from
        ' the company name and str1. An existing file with the same name is replaced.
        ff2 = System.IO.Path.Combine(folderPath, 公司名稱.Text + "" + str1 + "年度收支報告表.pdf")
        '路徑改到建立的PDF資料夾
        xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, ff2, Excel.XlFixedFormatQuality.xlQualityStandard, True)
        xlApp.Cells.Select() '選擇頁面
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized '最小化
        Finally
        ' The workbook is closed without saving before Excel quits. Each COM reference is then
        ' released and set to Nothing, and a collection is forced so the Excel process can end.
        If xlBook IsNot Nothing Then xlBook.Close(False)
        xlApp.Quit() '關閉excel
        If xlSheet IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing   '釋放資源
        xlBook = Nothing
        xlApp = Nothing
        GC.Collect()
        End Try
        ' This block is reached only if the export succeeded, because an exception in the block
        ' above passes through its Finally and leaves the method.
        Try
                Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
                If System.IO.File.Exists(chromePath) Then
                    Dim psi As New ProcessStartInfo
                    Dim p As New Process
                    ' The fixed path is only checked for existence. The process is started by its
                    ' short name, and ff2 is wrapped in quotes so a path with spaces arrives as
                    ' one argument.
                    psi.FileName = "chrome"
                    psi.Arguments = """" & ff2 & """"
                    p.StartInfo = psi
                    p.Start()
                Else
                    Dim msedgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                    If System.IO.File.Exists(msedgePath) Then
                        Dim psi As New ProcessStartInfo
                        Dim p As New Process
                        psi.FileName = "msedge"
                        psi.Arguments = """" & ff2 & """"
                        p.StartInfo = psi
                        p.Start()
                    Else
                        ' When neither browser path exists, the PDF is opened by its file
                        ' association.
                        Process.Start(ff2)
                    End If
                End If

            Catch ex As Exception
            ' Any failure to launch falls back to a message that names the PDF file.
            MsgBox("以存檔至桌面 。" & vbNewLine & "檔案名稱：" & 公司名稱.Text + "" + str1 + "年度收支報告表.pdf")
            End Try
    End Sub

    ''' <summary>
    ''' Returns the sheet created by Worksheets.Add, converting it implicitly to Worksheet.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Formats the report sheet: two tables side by side, the monthly table A3:D17 and the item
    ''' table F3:I{N2}, each under its own two title rows; column E stays empty between them.
    ''' </summary>
    Private Sub AA(myExcel As Excel.Application, xlSheet As Excel.Worksheet)
        ' Selecting every cell lets Selection.Font set the font for the whole sheet. This relies
        ' on xlSheet being the active sheet, which the export handler arranges.
        xlSheet.Cells.Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 12
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        ' Each title is merged over its own table only, so the titles in A and F both stay.
        For Each 標題 As String In {"A1:D1", "A2:D2", "F1:I1", "F2:I2"}
            With xlSheet.Range(標題)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                ' Any existing merge is removed first, then each title range is merged again.
                .MergeCells = False
                .Merge()
            End With
        Next
        xlSheet.Range("A1:I1").Font.Size = 16
        xlSheet.Range("A1:I1").Font.Bold = True
        ' The item table ends at row N2. For example, N2 = 9 gives "F3:I9", which includes the
        ' totals row.
        For Each 表 As String In {"A3:D17", "F3:I" & N2}
            With xlSheet.Range(表)
                .Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
                .Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
                For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom,
                                Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideVertical, Excel.XlBordersIndex.xlInsideHorizontal}
                    With .Borders(邊)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = Excel.XlBorderWeight.xlThin
                    End With
                Next
                .VerticalAlignment = Excel.Constants.xlCenter
            End With
        Next
        ' Labels are centred, amounts (written as formatted text) are right aligned.
        xlSheet.Range("A3:D3,F3:I3,A4:A17,F4:F" & N2 & ",H4:H" & N2).HorizontalAlignment = Excel.Constants.xlCenter
        xlSheet.Range("B4:D17,G4:G" & N2 & ",I4:I" & N2).HorizontalAlignment = Excel.Constants.xlRight
        ' Columns are auto-fitted and then widened to at least 12. Column E is set to width 3
        ' afterwards, so it stays a narrow gap.
        xlSheet.Columns("A:I").AutoFit()
        For Each 欄 As String In {"A", "B", "C", "D", "F", "G", "H", "I"}
            If xlSheet.Columns(欄 & ":" & 欄).ColumnWidth < 12 Then xlSheet.Columns(欄 & ":" & 欄).ColumnWidth = 12
        Next
        xlSheet.Columns("E:E").ColumnWidth = 3
        ' Row heights are fitted down to whichever table is longer, either row 17 or row N2.
        xlSheet.Rows("3:" & Math.Max(17, N2)).AutoFit()
        ' Header rows and total rows are shaded like the other reports.
        For Each 底色 As String In {"A3:D3", "F3:I3"}
            With xlSheet.Range(底色).Interior
                .Pattern = Excel.Constants.xlBoth
                .PatternColorIndex = Excel.Constants.xlAutomatic
                .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent4
                .TintAndShade = 0.799981688894314
                .PatternTintAndShade = 0
            End With
        Next
        For Each 底色 As String In {"A17:D17", "F" & N2 & ":I" & N2}
            With xlSheet.Range(底色).Interior
                .Pattern = Excel.Constants.xlBoth
                .PatternColorIndex = Excel.Constants.xlAutomatic
                .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
                .TintAndShade = 0.799981688894314
                .PatternTintAndShade = 0
            End With
        Next
        ' One page wide, landscape, as many pages tall as the item list needs.
        With xlSheet.PageSetup
            .Orientation = Excel.XlPageOrientation.xlLandscape
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .CenterHorizontally = True
            ' Zoom must be False for the FitToPagesWide and FitToPagesTall settings to take
            ' effect.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 0
        End With
    End Sub

End Class
End Namespace
