' Builds a printable voucher-pasting sheet from the payment-slip detail grid. The click handler
' starts Excel through COM interop and writes the title, the headers, one line per grid row, a
' signed total and a row of sign-off titles. It then calls AA, which sets fonts, merges, borders
' and page setup. The field N2 carries the last line row from the handler's fill loop into AA, so
' AA must run after that loop. The sheet is exported to PDF under a "pdf" folder beside the
' executable, Excel is closed and released, and the PDF is opened in Chrome, Edge or the default
' program.
Imports System.IO
Imports Microsoft.Office.Interop
Namespace RALSATEC
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worksheet row of the last detail line. The fill loop sets it to row count + 3, so 5 grid
    ''' rows give N2 = 8. AA and the total and sign-off rows all read it.
    ''' </summary>
    Private N2 As Integer
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet
    ''' <summary>
    ''' Picks where the date comes from. When True, the date is taken from the first slip number;
    ''' otherwise the current month is used.
    ''' </summary>
    Dim boo1 As Boolean

    Friend WithEvents 憑證張數_tb As TextBox
    Friend WithEvents 公司名稱 As TextBox
    Friend WithEvents 顯示單據_cb As CheckBox

    Private Sub 支付單列印成EXCEL_Click(sender As Object, e As EventArgs) Handles 支付單列印成EXCEL.Click
        ' Only "detail checked, summary unchecked" exports. "Summary only" shows a message, and
        ' any other combination of the two buttons does nothing.
        If 明細_rb.Checked = False And 彙總_rb.Checked = True Then
            MsgBox("請點選明細才能列印")
        ElseIf 明細_rb.Checked = True And 彙總_rb.Checked = False Then

            ' Starts a new Excel instance with late binding and makes it visible and maximized, so
            ' the sheet can be seen while it is being filled.
            xlApp = CType(CreateObject("Excel.Application"), Excel.Application)
            xlBook = xlApp.Workbooks.Add
            xlApp.DisplayAlerts = True
            xlBook.Activate()
            xlSheet = NewMethod(xlBook)
            xlSheet.Activate()
            xlApp.Visible = True
            xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

            Dim tem1 As String
            ' Reads row 0 directly, so the grid needs at least one row or this line throws.
            tem1 = 明細_dgv.Rows(0).Cells("支付單號").Value.ToString
            ' Start of the eight date characters after the first "-". For "X-yyyyMMdd…", IndexOf
            ' gives 1 and N1 is 2. With no "-", IndexOf gives -1, N1 is 0, and the first eight
            ' characters are used.
            Dim N1 As Integer = tem1.IndexOf("-") + 1
            Dim dateString As String
            Dim yyyyMM As String
            ' dateString later names the PDF file and yyyyMM goes into the title. If parsing
            ' fails, the title shows 無效日期 but the file name still uses the raw eight characters.
            ' Fewer than eight characters after N1 makes Substring throw.
            If boo1 = True Then
                ' --- 從支付單號取得日期字串 ---
                ' 例如 "20250328"
                dateString = tem1.Substring(N1, 8)
                Dim dateTimeValue As DateTime
                ' --- 開始轉換 ---
                If DateTime.TryParseExact(
                            dateString,
                            "yyyyMMdd", ' 指定來源格式
                            Nothing,
                            System.Globalization.DateTimeStyles.None,
                            dateTimeValue) Then
                    ' --- 轉換成功 ---
                    ' 使用所需格式輸出日期
                    ' 範例輸出: 2025/03/28
                    yyyyMM = dateTimeValue.ToString("yyyy/MM/dd")
                Else
                    ' --- 轉換失敗 ---
                    yyyyMM = "無效日期"
                End If
            Else
                dateString = DateTime.Now.ToString("yyyyMM")
                yyyyMM = DateTime.Now.ToString("yyyy/MM")
            End If

            ' temMark stays True only when every row has the same account. Object.Equals also
            ' treats two Nothing values as equal. In that case the account moves into the header
            ' and column C carries only the purpose.
            Dim firstAccountingTitle = 明細_dgv.Rows(0).Cells("會計科目").Value
            Dim temMark As Boolean = True
            For r As Integer = 1 To 明細_dgv.Rows.Count - 1
                If Not Object.Equals(明細_dgv.Rows(r).Cells("會計科目").Value, firstAccountingTitle) Then
                    temMark = False
                    Exit For ' 提前結束檢查
                End If
            Next
            If temMark = True Then
                xlSheet.Cells(2, 3) = 明細_dgv.Rows(0).Cells("會計科目").Value & "-用途說明"
            Else
                xlSheet.Cells(2, 3) = "用途說明"
            End If
            xlSheet.Cells(1, 1) = 公司名稱.Text & "收支粘貼憑證用紙-" & yyyyMM

            xlSheet.Cells(2, 1) = "憑證編號"
            xlSheet.Cells(2, 2) = "編號"

            xlSheet.Cells(2, 9) = "金額"
            xlSheet.Cells(2, 10) = "附件"
            xlSheet.Cells(3, 10) = "憑證"

            xlSheet.Cells(2, 8) = "收" & vbLf & "支"
            xlSheet.Cells(4, 10) = 憑證張數_tb.Text & vbCrLf & "張"
            ' The document-number column G appears only when this box is ticked, both in the
            ' header and in each line.
            If 顯示單據_cb.Checked = True Then xlSheet.Cells(2, 7) = "單據" & vbLf & "編號"

            ' Lines start at worksheet row 4 because rows 2–3 hold the headers. Grid row R goes to
            ' row R + 4.
            For R As Integer = 0 To 明細_dgv.Rows.Count - 1

                If temMark = True Then
                    xlSheet.Cells(R + 4, 2) = R + 1

                    xlSheet.Cells(R + 4, 3) = 明細_dgv.Rows(R).Cells("用途").Value
                    ' The leading apostrophe makes Excel store the value as text, so it is not
                    ' turned into a number or date.
                    If 顯示單據_cb.Checked = True Then xlSheet.Cells(R + 4, 7) = "'" + 明細_dgv.Rows(R).Cells("票期").Value
                Else
                    xlSheet.Cells(R + 4, 2) = R + 1
                    xlSheet.Cells(R + 4, 3) = 明細_dgv.Rows(R).Cells("會計科目").Value
                    xlSheet.Cells(R + 4, 4) = 明細_dgv.Rows(R).Cells("用途").Value
                    If 顯示單據_cb.Checked = True Then xlSheet.Cells(R + 4, 7) = "'" + 明細_dgv.Rows(R).Cells("票期").Value

                End If
                ' Column K repeats the purpose text so AA can size the line heights from it.
                xlSheet.Cells(R + 4, 11) = 明細_dgv.Rows(R).Cells("用途").Value

                If 明細_dgv.Rows(R).Cells("收入").Value = 0 And 明細_dgv.Rows(R).Cells("支出").Value <> 0 Then
                    xlSheet.Cells(R + 4, 8) = "支"

                    Dim temdec1 As Double
                    Dim temdec2 As String
                    temdec1 = Convert.ToDouble(明細_dgv.Rows(R).Cells("支出").Value)
                    ' "#,##0" adds thousands separators and rounds away the decimals, so 1234567.4
                    ' is written as "1,234,567".
                    temdec2 = temdec1.ToString("#,##0")
                    xlSheet.Cells(R + 4, 9) = temdec2
                ElseIf 明細_dgv.Rows(R).Cells("收入").Value <> 0 And 明細_dgv.Rows(R).Cells("支出").Value = 0 Then
                    xlSheet.Cells(R + 4, 8) = "收"

                    Dim temdec1 As Double
                    Dim temdec2 As String
                    temdec1 = Convert.ToDouble(明細_dgv.Rows(R).Cells("收入").Value)
                    temdec2 = temdec1.ToString("#,##0")
                    xlSheet.Cells(R + 4, 9) = temdec2
                End If
                ' Rewritten on every pass, so after the loop it holds the last line's row.
                N2 = R + 4

            Next
            Dim tem11 As Decimal
            ' A non-numeric balance leaves the total row empty, although AA still merges and
            ' borders it.
            If Decimal.TryParse(台幣現金餘額_tb.Text, tem11) Then

                ' A positive balance is labelled total income; zero or negative is labelled total
                ' expense. The amount is shown unsigned, so -1500 becomes "合計支出 : " with "1,500".
                If tem11 > 0 Then
                    xlSheet.Cells(N2 + 1, 2) = "合計收入 : "
                Else
                    xlSheet.Cells(N2 + 1, 2) = "合計支出 : "
                End If
                If tem11 < 0 Then
                    tem11 = Math.Abs(tem11)
                End If
                Dim temdec1 As Double
                Dim temdec2 As String
                temdec1 = tem11
                temdec2 = temdec1.ToString("#,##0")
                xlSheet.Cells(N2 + 1, 9) = temdec2
            End If

            SQL_公司稱謂()
            ' Uses only the first row of dr after SQL_公司稱謂 runs. The seven fields fill row N2 + 2
            ' in columns G, F, E, D, C, A and I, and a DBNull writes an empty string.
            If dr.Read() Then
                Dim value1 = dr("編號一")
                If Not IsDBNull(value1) Then
                    xlSheet.Cells(N2 + 2, 7) = dr("編號一").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 7) = ""
                End If

                Dim value2 = dr("編號二")
                If Not IsDBNull(value2) Then
                    xlSheet.Cells(N2 + 2, 6) = dr("編號二").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 6) = ""
                End If

                Dim value3 = dr("編號三")
                If Not IsDBNull(value3) Then
                    xlSheet.Cells(N2 + 2, 5) = dr("編號三").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 5) = ""
                End If

                Dim value4 = dr("編號四")
                If Not IsDBNull(value4) Then
                    xlSheet.Cells(N2 + 2, 4) = dr("編號四").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 4) = ""
                End If

                Dim value5 = dr("編號五")
                If Not IsDBNull(value5) Then
                    xlSheet.Cells(N2 + 2, 3) = dr("編號五").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 3) = ""
                End If

                Dim value6 = dr("編號六")
                If Not IsDBNull(value6) Then
                    xlSheet.Cells(N2 + 2, 1) = dr("編號六").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 1) = ""
                End If

                Dim value7 = dr("編號七")
                If Not IsDBNull(value7) Then
                    xlSheet.Cells(N2 + 2, 9) = dr("編號七").ToString()
                Else
                    xlSheet.Cells(N2 + 2, 9) = ""
                End If
            End If

            ' Formatting has to follow the fill, because AA reads N2 and the column K text written
            ' above.
            AA(xlApp, xlSheet, temMark)

            ' Worksheets.Add puts the new sheet before the active one, so the workbook's starting
            ' sheet sits at index 2. Deleting it leaves the voucher sheet as Sheets(1) for the
            ' export.
            xlApp.Sheets(2).Delete()
            xlSheet.PageSetup.PrintArea = ""

            ' ===== 方案 3: 另存 PDF 到 .exe 目錄下的 "pdf" 子資料夾並開啟 =====
            ' 步驟 1: 取得應用程式啟動目錄並建立 PDF 資料夾路徑
            Dim exeDir As String = Application.StartupPath
            ' The folder is created on first use. A later export with the same dateString writes
            ' to the same file name.
            Dim pdfSubFolderPath As String = Path.Combine(exeDir, "pdf")

            ' 檢查並建立 "pdf" 子資料夾 (如果不存在)
            If Not Directory.Exists(pdfSubFolderPath) Then
                Directory.CreateDirectory(pdfSubFolderPath)
            End If

            ' 步驟 2: 設定 PDF 檔名和最終儲存路徑
            Dim pdfPath As String = Path.Combine(pdfSubFolderPath, dateString & "-傳票.pdf") ' 組合最終 PDF 檔案路徑

            ' 步驟 3: 執行 PDF 存檔 (存到 "pdf" 子資料夾)
            xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, pdfPath, Excel.XlFixedFormatQuality.xlQualityStandard, True)

            ' --- 清理 Excel 物件 (在開啟 PDF 之前先清理 Excel) ---
            xlApp.Cells.Select() ' 選取儲存格
            ' Excel has to be shut down before a viewer opens the PDF.
            xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized

            ' Closes without saving, quits, and releases each COM reference. It then drops the
            ' fields and forces a collection so the Excel process can exit.
            xlBook.Close(False) ' 不儲存關閉 Excel 工作簿
            xlApp.Quit()
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
            xlSheet = Nothing
            xlBook = Nothing
            xlApp = Nothing
            GC.Collect()

            ' 步驟 4: 開啟指定的 PDF 檔案 (優先使用 Chrome 或 Edge)

            Try
                ' ===== 方案 4: 優先使用 Chrome，找不到則嘗試 Edge，最後才用預設程式 =====

                ' 定義 Chrome 和 Edge 的常見路徑
                Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"

                ' 步驟 4a: 檢查 Chrome 是否存在
                If File.Exists(chromePath) Then
                    ' --- 如果找到 Chrome ---
                    Dim psiChrome As New ProcessStartInfo

                    ' --- !! 注意 FileName 的设置 !! ---
                    psiChrome.FileName = "chrome" ' <--- 使用 "chrome" 而非完整路径

                    ' The path is wrapped in quotes so a folder name with spaces reaches the
                    ' browser as one argument.
                    psiChrome.Arguments = """" & pdfPath & """"

                    Dim chromeProcess As New Process()
                    chromeProcess.StartInfo = psiChrome
                    chromeProcess.Start() ' 執行

                Else
                    ' --- Chrome 不存在，步驟 4b: 檢查 Edge 是否存在 ---
                    If File.Exists(edgePath) Then
                        ' --- 如果找到 Edge ---
                        Dim psiEdge As New ProcessStartInfo

                        ' --- !! 注意 FileName 的設置 !! ---
                        psiEdge.FileName = "msedge" ' <--- 使用 "msedge" 而非完整路径

                        psiEdge.Arguments = """" & pdfPath & """"

                        Dim edgeProcess As New Process()
                        edgeProcess.StartInfo = psiEdge
                        edgeProcess.Start() ' 執行

                    Else
                        ' --- Chrome 和 Edge 都不存在，步驟 4c: 退回使用系統預設程式 ---
                        Process.Start(pdfPath)
                    End If
                End If

            Catch ex As Exception
                ' Any exception while starting a viewer ends in this message instead of
                ' propagating. The PDF has already been written by this point.
                MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & dateString & "-結帳單.pdf")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Adds a blank worksheet to the given workbook and returns it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Formats the voucher-pasting sheet: title in row 1, headers in rows 2-3, lines in rows 4 to
    ''' N2, the total in row N2+1 and the sign-off titles in row N2+2. temMark True means column C
    ''' holds the purpose (merged over C:F); False means C holds the account and D the purpose
    ''' (merged over D:F). Column K repeats the purpose so the merged lines can be fitted by it.
    ''' </summary>
    Private Sub AA(myExcel As Excel.Application, xlSheet As Excel.Worksheet, temMark As Boolean)
        ' Selects every cell so the font settings apply to the whole sheet through Selection. This
        ' relies on the sheet being the active one.
        xlSheet.Cells.Select()
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 14
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        xlSheet.Range("A1").Font.Size = 18
        xlSheet.Range("A1").Font.Bold = True
        ' Column widths in Excel character units, covering the printed columns A to J.
        Dim 欄寬 As New Dictionary(Of String, Double) From {{"A", 10}, {"B", 6}, {"C", 12}, {"D", 12}, {"E", 12}, {"F", 12}, {"G", 12}, {"H", 6}, {"I", 14}, {"J", 8}}
        For Each 欄 In 欄寬
            xlSheet.Columns(欄.Key & ":" & 欄.Key).ColumnWidth = 欄.Value
        Next
        ' Merging keeps only the upper-left value, so every merge starts at the cell written.
        Dim 合併 As New List(Of String) From {"A1:J1", "A2:A3", "B2:B3", "C2:F3", "G2:G3", "H2:H3", "I2:I3", "J4:J" & N2, "B" & N2 + 1 & ":H" & N2 + 1}
        ' One merge per line row: C:F when the account sits in the header, otherwise D:F, leaving
        ' C for the account.
        For r As Integer = 4 To N2
            合併.Add(If(temMark, "C", "D") & r & ":F" & r)
        Next
        For Each 區 In 合併
            With xlSheet.Range(區)
                ' Any existing merge in the range is cleared before merging again.
                .MergeCells = False
                .Merge()
            End With
        Next
        ' Centers and wraps everything from the title down to the sign-off row. The lines below
        ' then override alignment for the text and amount cells.
        With xlSheet.Range("A1:J" & N2 + 2)
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = True
        End With
        xlSheet.Range("C4:F" & N2).HorizontalAlignment = Excel.Constants.xlLeft
        xlSheet.Range("B" & N2 + 1 & ",I4:I" & N2 + 1).HorizontalAlignment = Excel.Constants.xlRight
        ' Borders cover the headers, the lines and the total row, but not the title or the
        ' sign-off row.
        With xlSheet.Range("A2:J" & N2 + 1)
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
        End With
        ' Merged cells are not fitted, so the rows are fitted by column K, as wide as the merged
        ' purpose cells and wrapped, which is hidden afterwards and does not print.
        xlSheet.Columns("K:K").ColumnWidth = If(temMark, 48, 36)
        xlSheet.Columns("K:K").WrapText = True
        xlSheet.Rows("4:" & N2).AutoFit()
        xlSheet.Columns("K:K").EntireColumn.Hidden = True
        ' The sign-off row gets a fixed 40-point height instead of an autofit.
        xlSheet.Rows(N2 + 2).RowHeight = 40
        With xlSheet.PageSetup
            ' Repeats header rows 2–3 on every printed page.
            .PrintTitleRows = "$2:$3"
            .Orientation = Excel.XlPageOrientation.xlPortrait
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .CenterHorizontally = True
            ' Zoom must be False for the fit settings to take effect. One page wide with
            ' FitToPagesTall = 0 fits the width only and lets the length run over as many pages as
            ' it needs.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 0
        End With
    End Sub
End Class
End Namespace
