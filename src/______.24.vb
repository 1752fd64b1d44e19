' Exports the vehicle record currently shown on this form to a PDF by driving Excel through COM.
' The click handler starts Excel and fills one sheet in one of two layouts. The 車廠型態 flag chooses
' the layout: a purchase, expense and sale sheet read from 明細表_dgv, or a repair bill read from
' 明細表1_dgv with repair items and parts in side-by-side columns. The sheet is then exported into a
' "pdf" folder beside the executable, Excel is closed without saving, and the PDF is opened in a
' browser or the default viewer. xlApp, xlBook, xlSheet and N2 are shared variables declared
' outside this handler and are reset to Nothing on exit.
Imports RALSATEC.全域變數
Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of the steps matters: the sheet is filled, sheet 2 is deleted, sheet 1 is
    ''' exported, Excel is shut down in Finally, and only then is the PDF opened, so the viewer
    ''' never competes with a live Excel instance.
    ''' </summary>
    Private Sub 匯出EXCEL_bt_Click(sender As Object, e As EventArgs) Handles 匯出EXCEL_bt.Click

        ' 建立 EXCEL
        xlApp = CreateObject("Excel.Application")
        ' Declared before the Try so that the launch block after Finally can still read the path.
        Dim pdfFullPath As String = ""
        ' This Try has no Catch. Any Excel or conversion error jumps to Finally, which closes
        ' Excel, and the exception then leaves the handler, so the PDF launch below never runs.
        ' CreateObject sits above the Try, so if it fails there is nothing to clean up.
        Try


        ' The window is shown maximized so the user can watch the sheet being built before it is
        ' minimized and closed.
        xlApp.Visible = True                                        ' 顯示 EXCEL 視窗

        xlApp.DisplayAlerts = True                                  '顯示警告視窗

        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized


        xlBook = xlApp.Workbooks.Add                    ' 增加活頁簿 ( Workbook )

        ' The sheet comes from NewMethod. Activating the book and then the sheet makes it the
        ' active sheet, which is what the later xlApp.Cells.Select acts on.
        xlSheet = NewMethod(xlBook)

        xlBook.Activate()
        xlSheet.Activate()

        ' True gives the vehicle purchase and sale sheet. False gives the repair billing sheet,
        ' whose footer layout is different.
        If 車廠型態 Then
            ' 明細表設定
            xlSheet.Cells(1, 1) = 公司名稱.Text
            xlSheet.Cells(2, 1) = "單號 "
            xlSheet.Cells(2, 2) = 單號_tb.Text

            xlSheet.Cells(2, 4) = "廠牌 "
            xlSheet.Cells(2, 5) = 廠牌_tb.Text

            xlSheet.Cells(3, 1) = "年份型式"
            xlSheet.Cells(3, 2) = 年分_tb.Text
            xlSheet.Cells(3, 4) = "引擎號碼"
            xlSheet.Cells(3, 5) = 引擎_tb.Text

            Dim 結帳時間 = CType(買入日期_dtp.Text, String)
            If 結帳時間.Contains("年") And 結帳時間.Contains("月") And 結帳時間.Contains("日") Then
            End If

            xlSheet.Cells(4, 1) = "買入日期 "
            xlSheet.Cells(4, 2) = 結帳時間

            xlSheet.Cells(4, 3) = "牌照號碼"
            xlSheet.Cells(4, 4) = 買入牌照號碼_tb.Text
            xlSheet.Cells(4, 5) = "顏色"
            xlSheet.Cells(4, 6) = 買入顏色_tb.Text

            xlSheet.Cells(5, 1) = "車主名稱 "
            xlSheet.Cells(5, 2) = 買入車主名稱_tb.Text
            Dim 買主電話 As String = 買入車主電話_tb.Text
            xlSheet.Cells(5, 4) = "電話 "
            ' The leading apostrophe makes Excel store the phone number as text, so leading zeros
            ' are kept and the number is not turned into a numeric value.
            xlSheet.Cells(5, 5) = "'" & 買主電話

            xlSheet.Cells(6, 1) = "地址 "
            xlSheet.Cells(6, 2) = 買入車主地址_tb.Text

            xlSheet.Cells(7, 1) = "進價 "
            xlSheet.Cells(7, 2) = 進價_tb.Text

            xlSheet.Cells(7, 4) = "經手人 "
            xlSheet.Cells(7, 5) = 買入經手人_tb.Text

            '   電腦進價
            xlSheet.Cells(8, 1) = "各項支出名稱 "
            xlSheet.Cells(8, 3) = "數量 "
            xlSheet.Cells(8, 4) = "金額 "
            xlSheet.Cells(8, 5) = "備註 "

            '總行數-1=列數
            N2 = 9
            ' Grid row i goes to sheet row i + 9, directly under the heading row 8.
            For i = 0 To 明細表_dgv.Rows.Count - 1
                xlSheet.Cells(i + 9, 1) = 明細表_dgv.Rows(i).Cells("各項支出名稱").Value
                xlSheet.Cells(i + 9, 3) = 明細表_dgv.Rows(i).Cells("數量").Value
                Dim numericValue As Double = Convert.ToDouble(明細表_dgv.Rows(i).Cells("總售價").Value)
                Dim formattedValue As String = numericValue.ToString("#,##0") ' 使用千分位的格式
                xlSheet.Cells(i + 9, 4) = formattedValue
                xlSheet.Cells(i + 9, 5) = 明細表_dgv.Rows(i).Cells("備註").Value


                ' After the loop N2 equals row count + 9. For example, with 3 grid rows the data
                ' fills rows 9 to 11, N2 ends at 12, and the totals go on row 13.
                N2 = 10 + i   '最後一行的資料所在行數
            Next

            ' N2 is a form field set to 9 before the loop, so with no grid rows the totals go on
            ' row 10.
            xlSheet.Cells(N2 + 1, 1) = "物料總支出 "
            xlSheet.Cells(N2 + 1, 2) = 支出合計_tb.Text
            xlSheet.Cells(N2 + 1, 4) = "物料總成本 "
            xlSheet.Cells(N2 + 1, 5) = 總成本_tb.Text
            '成本

            xlSheet.Cells(N2 + 2, 1) = "賣出日期 "
            xlSheet.Cells(N2 + 2, 2) = 賣出日期_dtp.Text

            xlSheet.Cells(N2 + 2, 3) = "牌照號碼"
            xlSheet.Cells(N2 + 2, 4) = 賣出牌照號碼_tb.Text
            xlSheet.Cells(N2 + 2, 5) = "顏色"
            xlSheet.Cells(N2 + 2, 6) = 賣出顏色_tb.Text

            xlSheet.Cells(N2 + 3, 1) = "車主名稱 "
            xlSheet.Cells(N2 + 3, 2) = 賣出車主名稱_tb.Text
            Dim 賣主電話 As String = 賣出車主電話_tb.Text
            xlSheet.Cells(N2 + 3, 4) = "電話 "
            xlSheet.Cells(N2 + 3, 5) = "'" & 賣主電話

            xlSheet.Cells(N2 + 4, 1) = "地址 "
            xlSheet.Cells(N2 + 4, 2) = 賣出車主地址_tb.Text

            xlSheet.Cells(N2 + 5, 1) = "售價 "
            xlSheet.Cells(N2 + 5, 2) = 售價_tb.Text

            xlSheet.Cells(N2 + 5, 4) = "經手人 "
            xlSheet.Cells(N2 + 5, 5) = 賣出經手人_tb.Text

            xlSheet.Cells(N2 + 6, 1) = "備註 "
            xlSheet.Cells(N2 + 6, 2) = 備註_tb.Text

            xlSheet.Cells(N2 + 7, 1) = "檢測日期 "
            xlSheet.Cells(N2 + 7, 2) = 檢測日期_dtp.Text

            '格線

            BB(xlApp, xlSheet)
        Else


            '明細表設定
            xlSheet.Cells(1, 1) = 公司名稱.Text
            xlSheet.Cells(2, 1) = "結    帳    單"
            xlSheet.Cells(3, 1) = "出險公司: " & 出險公司_tb.Text
            xlSheet.Cells(3, 5) = "派修單號: " & 單號_tb.Text
            '第一行
            xlSheet.Cells(4, 1) = "車主: " & 車主名稱_tb.Text
            xlSheet.Cells(4, 3) = "車號: " & 車號_tb.Text
            xlSheet.Cells(4, 5) = "應驗車日: " & 應驗車日_dtp.Text
            xlSheet.Cells(4, 7) = "入廠日期: " & 入廠日期_dtp.Text
            '第二行
            xlSheet.Cells(5, 1) = "地址: " & 地址_tb.Text
            xlSheet.Cells(5, 5) = "車型: " & 車型_tb.Text
            xlSheet.Cells(5, 7) = "前期未付: 0"
            '第三行
            xlSheet.Cells(6, 1) = "電話: " & 電話_tb.Text
            xlSheet.Cells(6, 3) = "進廠里程: " & 里程_tb.Text & "KM"
            xlSheet.Cells(6, 5) = "保養預示: " & 保養預示_tb.Text & "KM"
            xlSheet.Cells(6, 7) = "油表 : E  \  |  |  /  F"
            '第四行品項抬頭
            xlSheet.Cells(7, 1) = "承修項目"
            xlSheet.Cells(7, 3) = "工資"
            xlSheet.Cells(7, 4) = "零件名稱"
            xlSheet.Cells(7, 6) = "數量"
            xlSheet.Cells(7, 7) = "單價"
            xlSheet.Cells(7, 8) = "總價"

            ' 初始化兩個不同型態標記的計數器
            Dim countType1 As Integer = 0
            Dim countType2 As Integer = 0

            ' 遍歷 DataGridView 的行
            N2 = 7
            ' Repair items (columns 1 and 3) and parts (columns 4 to 9) each keep their own
            ' counter, so both lists start at row 8 and grow downward independently of the grid
            ' order.
            For i = 0 To 明細表1_dgv.Rows.Count - 1
                ' 檢查狀態單元格的值，判斷型態
                If 明細表1_dgv.Rows(i).Cells("狀態").Value.ToString() = "承修項目" Then
                    ' 處理型態1
                    ' 使用計數器作為行數座標


                    xlSheet.Cells(countType1 + 8, 1) = 明細表1_dgv.Rows(i).Cells("各項支出名稱").Value
                    Dim numericValue As Double = Convert.ToDouble(明細表1_dgv.Rows(i).Cells("總售價").Value)
                    Dim formattedValue As String = numericValue.ToString("#,##0") ' 使用千分位的格式
                    xlSheet.Cells(countType1 + 8, 3) = formattedValue

                    ' 增加型態1的計數器
                    countType1 += 1
                Else
                    ' 處理其他型態
                    ' 使用另一個計數器作為行數座標
                    xlSheet.Cells(countType2 + 8, 4) = 明細表1_dgv.Rows(i).Cells("各項支出名稱").Value
                    ' The part name is written again in column 9 as well as in column 4.
                    xlSheet.Cells(countType2 + 8, 9) = 明細表1_dgv.Rows(i).Cells("各項支出名稱").Value
                    Dim numericValue As Double = Convert.ToDouble(明細表1_dgv.Rows(i).Cells("數量").Value)
                    Dim formattedValue As String = numericValue.ToString("F2") ' 使用兩位小數的格式
                    ' The quantity keeps two decimals and is stored as text, e.g. 1 becomes
                    ' "1.00", so Excel does not reformat it.
                    xlSheet.Cells(countType2 + 8, 6) = "'" & formattedValue
                    numericValue = Convert.ToDouble(明細表1_dgv.Rows(i).Cells("售價").Value)
                    formattedValue = numericValue.ToString("#,##0") ' 使用千分位的格式
                    xlSheet.Cells(countType2 + 8, 7) = formattedValue

                    numericValue = Convert.ToDouble(明細表1_dgv.Rows(i).Cells("總售價").Value)
                    formattedValue = numericValue.ToString("#,##0") ' 使用千分位的格式
                    xlSheet.Cells(countType2 + 8, 8) = formattedValue

                    ' 增加型態2的計數器
                    countType2 += 1
                End If

                ' N2 ends at row count + 7. That row is at or below the end of the longer column,
                ' because neither counter can exceed the row count. For example, 2 repair items
                ' and 3 parts fill rows 8 to 9 and 8 to 10, N2 = 12, and the footer starts at row
                ' 13. With an empty grid N2 stays 7.
                N2 = i + 8 '''''尾端最後一行
            Next

            xlSheet.Cells(N2 + 1, 1) = "工資 "
            xlSheet.Cells(N2 + 1, 2) = 工資_tb.Text

            xlSheet.Cells(N2 + 1, 3) = "零件 "
            xlSheet.Cells(N2 + 1, 4) = 零件_tb.Text
            xlSheet.Cells(N2 + 1, 5) = "總計 "
            xlSheet.Cells(N2 + 1, 6) = 總計_tb.Text

            xlSheet.Cells(N2 + 2, 1) = "稅金5% "
            xlSheet.Cells(N2 + 2, 2) = 稅金_tb.Text
            xlSheet.Cells(N2 + 2, 3) = "信用卡"
            xlSheet.Cells(N2 + 2, 4) = 信用卡_tb.Text
            xlSheet.Cells(N2 + 2, 5) = "客戶簽名"
            xlSheet.Cells(N2 + 3, 1) = "應收合計 "
            xlSheet.Cells(N2 + 3, 2) = 應收合計_tb.Text
            xlSheet.Cells(N2 + 3, 3) = "賒帳 "
            xlSheet.Cells(N2 + 3, 4) = 賒帳_tb.Text

            xlSheet.Cells(N2 + 4, 1) = "支票 "
            xlSheet.Cells(N2 + 4, 2) = 支票_tb.Text
            xlSheet.Cells(N2 + 4, 3) = "現金 "
            xlSheet.Cells(N2 + 4, 4) = 現金_tb.Text
            xlSheet.Cells(N2 + 5, 1) = 註解1_tb.Text
            xlSheet.Cells(N2 + 5, 6) = 註解2_tb.Text
            xlSheet.Cells(N2 + 6, 1) = 註解3_tb.Text

            '格線

            BB1(xlApp, xlSheet)

        End If
        ' The workbook must have a second sheet. An error here ends the handler before the PDF
        ' is written.
        xlApp.Sheets(2).Delete()

        ' Clearing the print area makes the export cover the sheet's used range instead of any
        ' preset range.
        xlSheet.PageSetup.PrintArea = "" '取消頁面設定中的列印範圍
        '存檔到程式目錄下的pdf資料夾，檔案名稱為工單編號，檔案格式為PDF(檔名.pdf)

        Dim pdfFolder As String = System.IO.Path.Combine(Application.StartupPath, "pdf")

        ' Creates the output folder on first use.
        If Not System.IO.Directory.Exists(pdfFolder) Then
            System.IO.Directory.CreateDirectory(pdfFolder)
        End If

        ' The file is named after the order number, so exporting the same number again targets the
        ' same path.
        pdfFullPath = System.IO.Path.Combine(pdfFolder, 單號_tb.Text & "-結帳單.pdf")

        ' Only sheet 1 is exported, at standard quality, with document properties included.
        xlBook.Sheets(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, pdfFullPath, Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, True)

        ' Selects every cell on the active sheet before the window is minimized.
        xlApp.Cells.Select()

        '視窗狀態改為“最小化”
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        Finally
        '關閉活頁簿
        If xlBook IsNot Nothing Then xlBook.Close(False)
        ' 釋放COM資源
        If xlSheet IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        ' Close(False) above discards the workbook without saving, so the PDF is the only output.
        ' The sheet is released before the book that contains it.
        If xlBook IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        '關閉Excel應用程式
        xlApp.Quit()
        ' Quit runs before the COM reference is released. xlApp has no null check because it is
        ' assigned before the Try.
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        '釋放記憶體
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
        ' The variables are cleared before the collection so that the released wrappers can be
        ' finalized and the Excel process can end.
        GC.Collect()
        End Try


        ' Any failure while launching a viewer is caught and answered with a message box that
        ' names the file.
        Try

            '開啟PDF，若有CHROME則以CHROME開啟
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
            ' The fixed install path only decides the branch. The process itself is started by the
            ' bare name "chrome".
            If System.IO.File.Exists(chromePath) Then
                Dim process As New System.Diagnostics.Process()
                process.StartInfo.FileName = "chrome"
                ' The path is wrapped in quotes so that folders with spaces reach the browser as
                ' one argument.
                process.StartInfo.Arguments = """" & pdfFullPath & """"
                process.Start()
            Else
                ' 如果 Chrome 不存在，嘗試使用 Microsoft Edge 開啟
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                ' Edge is checked at its own fixed path. If neither browser is found, the PDF path
                ' itself is handed to the system to open.
                If System.IO.File.Exists(edgePath) Then
                    Dim process As New System.Diagnostics.Process()
                    process.StartInfo.FileName = "msedge"
                    process.StartInfo.Arguments = """" & pdfFullPath & """"
                    process.Start()
                Else
                    ' 如果 Microsoft Edge 也不存在，則使用預設的方式打開 PDF
                    System.Diagnostics.Process.Start(pdfFullPath)
                End If
            End If
        Catch ex As Exception
            ' 處理異常
            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 單號_tb.Text & "-結帳單.pdf")
        End Try

    End Sub
End Class
End Namespace
