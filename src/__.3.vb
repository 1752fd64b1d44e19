' Manages 疏文 control-sheet records in a maximized MDI child form: a grid lists the records,
' clicking a row loads it into the edit fields, and buttons add, save, delete, void and export the
' selected record. Every list refresh goes through Set_清單1, which picks a query from the two radio
' buttons and fills ds1 over the shared connection; each database action closes that connection
' afterwards. Button states are recomputed after each action from the user level and the two flag
' columns of the clicked row. Printing locks the record, lays the text out on an Excel sheet one
' 30-row block per page through BB, applies page setup through AA, exports a PDF into a pdf folder
' and opens it.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.IO ' 載入檔案與文字流
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace RALSATEC
Public Class 疏文
    ''' <summary>
    ''' Kept at class level rather than as locals so the Finally block in 列印_bt_Click can close and
    ''' release whichever Excel objects were created, even when the export fails partway.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private 位置1 As String
    Private N2 As Integer
    Private N3 As Integer
    ReadOnly ds As New DataSet()
    ''' <summary>
    ''' One DataSet reused by every refresh; because it is ReadOnly it is cleared in Set_清單1 rather
    ''' than replaced.
    ''' </summary>
    ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' The company name is read from the first returned row only, and the connection is closed
    ''' right after that read. All action buttons start disabled because they act on 單號_tb, which
    ''' stays empty until a grid row is clicked.
    ''' </summary>
    Private Sub 疏文_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = My.Forms.RALSATEC
        WindowState = FormWindowState.Maximized '設定視窗為全螢幕
        AutoScroll = True
        SQL_資料庫管理系統.SQL_讀取公司資料()
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()
        已核准的營運成本收支單_rb.Checked = True
        作廢的營運成本收支單_rb.Checked = False
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database. The binding is removed and ds1 cleared first; otherwise
    ''' Fill would append to the old rows and the grid would show duplicates.
    ''' </summary>
    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing  ' 11.先清空 DataGridView 的資料來源繫結
        ds1.Clear() '清除可能已經載入的東西
        控制表_dgv.ColumnHeadersHeightSizeMode =
            DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25  ' 設定欄位標題高度為 25 pixels
        控制表_dgv.AllowUserToAddRows = False

        控制表_dgv.RowTemplate.Height = 30 ' 設定行高

        ' Opens the shared connection only when it is closed, so a refresh started while it is
        ' already open reuses it.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        ' The two radio buttons pick the query: voided records when only 作廢 is checked, the other
        ' list when only 已核准 is checked. The radio Click handlers always set both, so exactly one
        ' branch runs.
        If 作廢的營運成本收支單_rb.Checked = True And 已核准的營運成本收支單_rb.Checked = False Then
            SQL_章程管理系統.SQL_通用_控制表清單1("疏文")
        ElseIf 作廢的營運成本收支單_rb.Checked = False And 已核准的營運成本收支單_rb.Checked = True Then
            SQL_章程管理系統.SQL_通用_控制表清單("疏文")
        End If

        da.Fill(ds1)  ' 利用 SqlDataAdapter(da) 將資料填入 DataSet(ds1) 中，這個動作會自動建立表格欄位與資料列
        控制表_dgv.DataSource = ds1.Tables(0) ' 設定 DataGridView 的資料來源為 DataSet 中的第一個資料表

        ' Only the date (column 0) and file name (column 1) stay visible. Columns 2 to 14 and 開單人
        ' are hidden but still read by CellClick, so their order must match the query's column
        ' order.
        conn.Close() '當資料已經填入 DataSet 中後，就可以關閉資料庫連接
        控制表_dgv.Columns(0).FillWeight = 30
        控制表_dgv.Columns(1).FillWeight = 70
        控制表_dgv.Columns(2).Visible = False
        控制表_dgv.Columns(3).Visible = False
        控制表_dgv.Columns(4).Visible = False
        控制表_dgv.Columns(5).Visible = False
        控制表_dgv.Columns(6).Visible = False
        控制表_dgv.Columns(7).Visible = False
        控制表_dgv.Columns(8).Visible = False
        控制表_dgv.Columns(9).Visible = False
        控制表_dgv.Columns(10).Visible = False
        控制表_dgv.Columns(11).Visible = False
        控制表_dgv.Columns(12).Visible = False
        控制表_dgv.Columns(13).Visible = False
        控制表_dgv.Columns(14).Visible = False
        控制表_dgv.Columns("開單人").Visible = False
        控制表_dgv.PerformLayout()
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the edit fields and sets which buttons the user may press for
    ''' that record.
    ''' </summary>
    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub '點擊標題列時，不執行任何動作
        End If
        單號_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString

        ' Column 0 holds an ROC date such as "113/05/02"; adding 1911 to the first part gives
        ' 2024, so the picker shows 2024/05/02. A value without two slashes or with non-numeric
        ' parts throws here.
        Dim rocDateString As String = 控制表_dgv.Item(0, e.RowIndex).Value.ToString
        Dim dateParts() As String = rocDateString.Split("/"c) ' 使用 '/' 作為分隔符號進行分割
        Dim year As Integer = Integer.Parse(dateParts(0)) + 1911 ' 取得民國年轉換成西元年
        Dim month As Integer = Integer.Parse(dateParts(1)) ' 取得月份
        Dim day As Integer = Integer.Parse(dateParts(2)) ' 取得日期
        Dim gregorianDate As Date = New Date(year, month, day) ' 建立對應的西元日期物件
        選擇日期_dtp.Value = gregorianDate

        選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        選擇日期_dtp.Format = DateTimePickerFormat.Custom

        檔案名稱_tb.Text = 控制表_dgv.Item(1, e.RowIndex).Value.ToString
        主旨_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
        說明_tb.Text = 控制表_dgv.Item(4, e.RowIndex).Value.ToString
        擬辦_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
        ComboBox1.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString
        ComboBox2.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
        ComboBox3.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
        ComboBox4.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
        ComboBox5.Text = 控制表_dgv.Item(10, e.RowIndex).Value.ToString
        ComboBox6.Text = 控制表_dgv.Item(11, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv.Item(12, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv.Item(12, e.RowIndex).Value.ToString
        開單人_tb.Text = 控制表_dgv.Item("開單人", e.RowIndex).Value.ToString
        ' Level "00" may do everything regardless of the row's flags. For other users, column 14
        ' True leaves only print and new; column 13 True with 14 False also allows voiding; both
        ' False allows every action.
        If 登入人級別 = "00" Then
            刪除_bt.Enabled = True
            儲存_bt.Enabled = True
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        Else
            If 控制表_dgv.Item(14, e.RowIndex).Value = True Then '如果檢查欄位為True則所有按鈕反白，僅可查詢
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = False
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = True And 控制表_dgv.Item(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = False And 控制表_dgv.Item(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = True
                儲存_bt.Enabled = True
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The entered text is held in PA56 only for this one refresh and then cleared, so later
    ''' refreshes do not see it.
    ''' </summary>
    Private Sub 查詢_tb_Click(sender As Object, e As EventArgs) Handles 查詢_tb.Click
        PA56 = InputBox("請輸入要查詢的單號資料。")
        Set_清單1()
        PA56 = ""
    End Sub

    ''' <summary>
    ''' Only letters, digits, whitespace and control keys such as Backspace pass, because this text
    ''' becomes the PDF file name in 列印_bt_Click.
    ''' </summary>
    Private Sub 檔案名稱_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 檔案名稱_tb.KeyPress
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsWhiteSpace(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True  ' 阻止非法字元的輸入
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record: clears the fields, builds the next document number for the picker's
    ''' date, inserts the row, and leaves only save and delete enabled until it is saved.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        單號_tb.Text = ""
        檔案名稱_tb.Text = ""
        主旨_tb.Text = ""
        說明_tb.Text = ""
        擬辦_tb.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        ComboBox5.Text = ""
        ComboBox6.Text = ""
        ComboBox7.Text = ""
        Dim year As Integer  '安排公文單號
        Dim month As Integer
        Dim day As Integer
        Dim formattedDate As String
        Dim now As Date = 選擇日期_dtp.Value
        Dim 流水號1 As String
        ' Numbers are the ROC date as yyyMMdd plus a two-digit serial. For 2024-05-02,
        ' formattedDate is "1130502". The slashed form below uses the same year/month/day layout
        ' that CellClick splits on "/".
        year = now.Year - 1911
        month = now.Month
        day = now.Day
        formattedDate = $"{year}{month:00}{day:00}"
        PA1 = $"{year}/{month:00}/{day:00}"
        SQL_章程管理系統.SQL_通用_查詢第一筆單號()
        ' When no number is returned, "00" is appended so the step below yields serial 01 for the
        ' date.
        If dr.Read Then
            單號_tb.Text = dr("流水號").ToString()
        Else
            單號_tb.Text = formattedDate & "00"
        End If
        流水號1 = 單號_tb.Text.Substring(0, 7)
        Dim 流水號2 As Integer
        ' The first seven characters are compared with today's date, which assumes a three-digit
        ' ROC year. A number from another date restarts at 1; "113050207" on the same date gives
        ' 8, so the new number is "113050208".
        If 流水號1 <> formattedDate Then
            流水號2 = 1
        Else
            流水號2 = Double.Parse(單號_tb.Text.Substring(7, 2)) + 1
        End If

        ' Serials below 10 get a leading zero to keep two digits; 100 or more would make the
        ' number ten characters long.
        If 流水號2 < 10 Then
            單號_tb.Text = formattedDate & "0" & 流水號2
        ElseIf 流水號2 > 9 Then
            單號_tb.Text = formattedDate & 流水號2
        End If
        PA = 單號_tb.Text
        開單人_tb.Text = gUserName
        ' The new row is written right away with empty fields, so it appears in the list and can
        ' then be saved or deleted.
        SQL_章程管理系統.SQL_通用_新增一筆公函控制表("疏文")
        conn.Close()
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes the record by its number, clears every field and refreshes the list; only 新增 stays
    ''' enabled because no record is selected any more.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        SQL_章程管理系統.SQL_通用_控制表刪除(單號_tb.Text)
        conn.Close()
        MsgBox("刪除成功!!")
        單號_tb.Text = ""
        檔案名稱_tb.Text = ""
        主旨_tb.Text = ""
        說明_tb.Text = ""
        擬辦_tb.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        ComboBox5.Text = ""
        ComboBox6.Text = ""
        ComboBox7.Text = ""
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = True
    End Sub

    Private Sub 儲存_bt_Click(sender As Object, e As EventArgs) Handles 儲存_bt.Click
        ' Only the user who created the record, or a level "00" user, may save it. Everyone else
        ' gets the check-creator message and nothing is written.
        If 開單人_tb.Text = gUserName Or 登入人級別 = "00" Then
            SQL_章程管理系統.SQL_通用_控制表修改(檔案名稱_tb.Text, 主旨_tb.Text, 說明_tb.Text, 擬辦_tb.Text, ComboBox1.Text, ComboBox2.Text, ComboBox3.Text, ComboBox4.Text, ComboBox5.Text, ComboBox6.Text, ComboBox7.Text, 單號_tb.Text, "疏文")
            conn.Close()
            MsgBox("儲存成功!!")
            Set_清單1()
            ' Level "00" keeps the button states CellClick already set. Other users get every
            ' button back, since a saved record they own is still editable.
            If 登入人級別 <> "00" Then
                刪除_bt.Enabled = True
                儲存_bt.Enabled = True
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If
        Else
            MsgBox("請確認開單人是否為本人")
        End If
    End Sub

    ''' <summary>
    ''' Voids the record and refreshes the list. Only printing stays enabled; 新增 keeps its current
    ''' state.
    ''' </summary>
    Private Sub 作廢_bt_Click(sender As Object, e As EventArgs) Handles 作廢_bt.Click
        SQL_章程管理系統.SQL_通用_控制表作廢(單號_tb.Text, "疏文")
        conn.Close()
        MsgBox("作廢成功!!")
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = True
    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged, and sets both buttons itself so that Set_清單1 always sees
    ''' exactly one of them checked.
    ''' </summary>
    Private Sub 作廢的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 作廢的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = True
        已核准的營運成本收支單_rb.Checked = False
        Set_清單1()
    End Sub

    Private Sub 已核准的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 已核准的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = False
        已核准的營運成本收支單_rb.Checked = True
        Set_清單1()
    End Sub
    Private Sub 查詢_tb_MouseEnter(sender As Object, e As EventArgs) Handles 查詢_tb.MouseEnter
        ToolTip1.SetToolTip(查詢_tb, "關鍵字搜尋")
    End Sub

    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(新增_bt, "新增")
    End Sub

    Private Sub 確認新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 儲存_bt.MouseEnter
        ToolTip1.SetToolTip(儲存_bt, "儲存")
    End Sub

    Private Sub 修改_bt_MouseEnter(sender As Object, e As EventArgs) Handles 作廢_bt.MouseEnter
        ToolTip1.SetToolTip(作廢_bt, "作廢")
    End Sub

    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(刪除_bt, "刪除")
    End Sub

    ''' <summary>
    ''' The tooltip says PDF because this button exports the record as a PDF rather than sending it
    ''' to a printer.
    ''' </summary>
    Private Sub 匯出EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印_bt.MouseEnter
        ToolTip1.SetToolTip(列印_bt, "匯出PDF")
    End Sub

    ''' <summary>
    ''' The same size is applied to the three long text fields; only the size comes from the numeric
    ''' control.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        主旨_tb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_tb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        擬辦_tb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub

    ''' <summary>
    ''' The record is locked and the list refreshed before Excel starts, so the lock is recorded
    ''' even if the export later fails. Non-"00" users are then left with void, print and new.
    ''' </summary>
    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        SQL_章程管理系統.SQL_通用_控制表鎖定(單號_tb.Text, "疏文")
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
        Set_清單1()
        Dim 檔案名稱 As String
        ' Starts a separate Excel process through COM; the Finally block below quits it and
        ' releases its objects.
        xlApp = CreateObject("Excel.Application")
        Try
        xlApp.Visible = True    '開啟時可以看到Excel表單結果
        xlApp.DisplayAlerts = True
        xlApp.Application.WindowState = XlWindowState.xlMaximized
        xlBook = xlApp.Workbooks.Add()   '新增Excel活頁簿
        xlSheet = NewMethod(xlBook)    '新增Excel工作表
        xlBook.Activate()   '指定工作表為作用中的工作表
        xlSheet.Activate()
        Dim 說明內容 As String
        Dim 單行索引 As Integer = 0
        說明內容 = 說明_tb.Text
        ' Each page holds 44 lines, so the page count is the ceiling of lines / 44. For example,
        ' 50 lines give 2 pages. Empty 說明 still gives 1 page, so the 擬辦 row below is 1.
        Dim 試算數 As Integer
        Dim 目標目錄 As String
        Dim 換行符索引 As Integer

        ' The shared line array is cleared first so lines from an earlier, longer export do not
        ' show up on this record's pages.
        Array.Clear(疏文單行內容, 0, 疏文單行內容.Length)
        ' 使用迴圈處理說明內容
        While 說明內容.Contains(vbCrLf)
            換行符索引 = 說明內容.IndexOf(vbCrLf)
            ' 擷取單行內容
            疏文單行內容(單行索引) = 說明內容.Substring(0, 換行符索引)
            ' 截取剩餘的文字
            說明內容 = 說明內容.Substring(換行符索引 + 2)
            ' 索引加 1
            單行索引 += 1
        End While

        ' 若最後一行無換行符號，也確保儲存在陣列中
        If 說明內容 <> "" Then
            疏文單行內容(單行索引) = 說明內容
            單行索引 += 1
        End If

        試算數 = Math.Max(1, Math.Ceiling(單行索引 / 44))

        ' Column 37 is AK, the column BB merges on each page block, so the subject lands in the
        ' first page's AK block. 擬辦 goes to column B of the last block, for example row 31 when
        ' there are two pages.
        xlSheet.Cells(1, 37) = 主旨_tb.Text
        xlSheet.Cells(1 + (試算數 - 1) * 30, 2) = 擬辦_tb.Text
        For 疏文頁數 = 1 To 試算數
            BB(xlApp, xlSheet, 疏文頁數) '設定所有工作表、框格大小與樣式
        Next
        ' AA runs after all BB calls because it sets up the page layout for the sheet as
        ' formatted.
        AA(xlApp, xlSheet)
        ' The worksheet added through NewMethod is sheet 1, so this removes the workbook's other
        ' sheet at position 2 and leaves the formatted sheet to export.
        xlApp.Sheets(2).Delete()
        ' AA ends by limiting the print area to rows 1–30. Clearing it again here lets the export
        ' cover every page block.
        xlSheet.PageSetup.PrintArea = ""

        ' 確定儲存檔案的目標資料夾 - 在執行路徑下尋找或建立一個名為 "pdf" 的資料夾儲存檔案
        目標目錄 = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "pdf")
        ' 確保目標目錄存在，如果不存在，則建立它
        If Not System.IO.Directory.Exists(目標目錄) Then
            System.IO.Directory.CreateDirectory(目標目錄)
        End If
        ' 設定檔案的儲存路徑和檔案名稱
        檔案名稱 = System.IO.Path.Combine(目標目錄, 檔案名稱_tb.Text & ".pdf")

        ' Only sheet 1 is exported, at standard quality, with document properties included.
        xlBook.Sheets(1).ExportAsFixedFormat(XlFixedFormatType.xlTypePDF, 檔案名稱, XlFixedFormatQuality.xlQualityStandard, True)

        xlApp.Cells.Select()
        xlApp.Application.WindowState = XlWindowState.xlMinimized
        Finally
        ' The workbook only exists to produce the PDF, so it is closed without saving. Quitting
        ' Excel and releasing each COM object, followed by GC.Collect, keeps the Excel process
        ' from staying alive after this form finishes.
        If xlBook IsNot Nothing Then xlBook.Close(SaveChanges:=False)  '關檔,關檔時不會有警告訊息
        xlApp.Quit() ' 關閉 Excel 應用程式
        If xlSheet IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
        GC.Collect()
        End Try

        ' The PDF opens in Chrome if it is installed at that path, otherwise in Edge, otherwise
        ' with the shell's default handler for the file.
        Try
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
            If System.IO.File.Exists(chromePath) Then
                Dim Driver2 As New Process
                Driver2.StartInfo.FileName = "chrome"
                Driver2.StartInfo.Arguments = """" & 檔案名稱 & """" ' 檔名在參數中
                Driver2.Start()
            Else
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
                If System.IO.File.Exists(edgePath) Then
                    Dim Driver2 As New Process
                    Driver2.StartInfo.FileName = "msedge"
                    Driver2.StartInfo.Arguments = """" & 檔案名稱 & """" ' 檔名在參數中
                    Driver2.Start()
                Else
                    System.Diagnostics.Process.Start(檔案名稱)

                End If

            End If
        Catch ex As Exception
            ' Any failure while starting a viewer is caught here and reported with a message
            ' naming the file.
            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 檔案名稱_tb.Text & ".pdf")
        End Try
    End Sub

    ''' <summary>
    ''' Worksheets.Add inserts the new sheet before the active one, so the returned sheet becomes
    ''' sheet 1, which is the one later formatted and exported.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Applies page setup to the active sheet. PrintCommunication is turned off around each batch
    ''' of PageSetup changes so they are sent to the printer driver together. The center header
    ''' shows the picture file under pic through the "&amp;G" code, pushed down by three line feeds.
    ''' The second batch switches to landscape, centers the page and fits it to one page wide. The
    ''' print area is finally set to the first 30-row block, the height BB gives each page.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Microsoft.Office.Interop.Excel.Application,
               ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        ' 禁用列印通信
        myExcel.Application.PrintCommunication = False

        ' 一次性設定所有PageSetup屬性
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With

        ' 重新啟用列印通信
        myExcel.Application.PrintCommunication = True

        ' 設定列印範圍為空值，即清空列印範圍

        myExcel.ActiveSheet.PageSetup.PrintArea = ""

        myExcel.ActiveSheet.PageSetup.CenterHeaderPicture.Filename = System.Windows.Forms.Application.StartupPath & "\pic\ASSS.png"
        ' 設定中央頁首圖片的尺寸 支援jpg,png
        With myExcel.ActiveSheet.PageSetup.CenterHeaderPicture
            .Height = 1398
            .Width = 2189.25
        End With


        ' 修改列印通信設定
        myExcel.Application.PrintCommunication = False

        ' 一次性設定所有PageSetup屬性
        With myExcel.ActiveSheet.PageSetup
            ' 設定頁首和頁尾
            .LeftHeader = ""
            .CenterHeader = vbLf + vbLf + vbLf + "&G"
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = ""
            .RightFooter = ""

            ' 設定邊界
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)    ' 0.25英吋
            .RightMargin = myExcel.Application.InchesToPoints(0.25)   ' 0.25英吋
            .TopMargin = myExcel.Application.InchesToPoints(0.75)   ' 0.75英吋
            .BottomMargin = myExcel.Application.InchesToPoints(0.75) ' 0.75英吋
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3) ' 0.3英吋
            .FooterMargin = myExcel.Application.InchesToPoints(0.3) ' 0.3英吋

            ' 設定列印選項
            .PrintHeadings = False           ' 列印列和欄的索引
            .PrintGridlines = False          ' 列印格線
            .CenterHorizontally = False      ' 水平置中
            .CenterVertically = False        ' 垂直置中

            ' 其他設定
            .Draft = False                   ' 草稿品質
            .FirstPageNumber = Constants.xlAutomatic    ' 起始頁碼
            .BlackAndWhite = False           ' 黑白列印
            .Zoom = 100                      ' 調整為百分比正常大小

            ' 其他進階設定
            .OddAndEvenPagesHeaderFooter = False      ' 奇偶頁相同頁首頁尾
            .DifferentFirstPageHeaderFooter = False   ' 首頁不同頁首頁尾
            .ScaleWithDocHeaderFooter = True         ' 與文件一起縮放頁首與頁尾
            .AlignMarginsHeaderFooter = True         ' 讓頁首頁尾與邊界對齊

            ' 清除偶數頁的頁首和頁尾
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""

            ' 清除首頁的頁首和頁尾
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With

        ' 重新啟用列印通信
        myExcel.Application.PrintCommunication = True

        ' 禁用列印通信
        myExcel.Application.PrintCommunication = False

        ' 一次性設定所有PageSetup屬性
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""    ' 設定要在每一頁頂端重複列印的列
            .PrintTitleColumns = ""   ' 設定要在每一頁左側重複列印的欄
        End With

        ' 重新啟用列印通信
        myExcel.Application.PrintCommunication = True

        ' 設定列印範圍為空值，即清空列印範圍
        myExcel.ActiveSheet.PageSetup.PrintArea = ""

        ' 禁用列印通信
        myExcel.Application.PrintCommunication = False

        ' 一次性設定所有PageSetup屬性
        With myExcel.ActiveSheet.PageSetup
            ' 設定頁首和頁尾
            .LeftHeader = ""          ' 頁首左側
            .CenterHeader = vbLf + vbLf + vbLf + "&G"        ' 頁首中央
            .RightHeader = ""         ' 頁首右側
            .LeftFooter = ""          ' 頁尾左側
            .CenterFooter = ""        ' 頁尾中央
            .RightFooter = ""         ' 頁尾右側

            ' 設定邊界
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)    ' 0.25英吋
            .RightMargin = myExcel.Application.InchesToPoints(0.25)   ' 0.25英吋
            .TopMargin = myExcel.Application.InchesToPoints(0.75)   ' 0.75英吋
            .BottomMargin = myExcel.Application.InchesToPoints(0.75) ' 0.75英吋
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3) ' 0.3英吋
            .FooterMargin = myExcel.Application.InchesToPoints(0.3) ' 0.3英吋

            ' 設定列印選項
            .PrintHeadings = False           ' 列印列和欄的索引
            .PrintGridlines = False          ' 列印格線
            .CenterHorizontally = True       ' 水平置中
            .CenterVertically = True         ' 垂直置中

            ' 設定頁面方向為橫向
            .Orientation = XlPageOrientation.xlLandscape

            ' 其他設定
            .Draft = False                   ' 草稿品質
            .FirstPageNumber = Constants.xlAutomatic    ' 起始頁碼
            .BlackAndWhite = False           ' 黑白列印
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to apply; a tall value of 0
            ' lets the page count follow the content height.
            .Zoom = False                    ' 調整為百分比正常大小
            .FitToPagesWide = 1              ' 調整為寬度1頁
            .FitToPagesTall = 0              ' 調整為高度0頁（不適用）

            ' 其他進階設定
            .OddAndEvenPagesHeaderFooter = False      ' 奇偶頁相同頁首頁尾
            .DifferentFirstPageHeaderFooter = False   ' 首頁不同頁首頁尾
            .ScaleWithDocHeaderFooter = True         ' 與文件一起縮放頁首與頁尾
            .AlignMarginsHeaderFooter = True         ' 讓頁首頁尾與邊界對齊

            ' 清除偶數頁的頁首和頁尾
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""
            ' 清除首頁的頁首和頁尾
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With

        ' 重新啟用列印通信
        myExcel.Application.PrintCommunication = True
        myExcel.ActiveSheet.PageSetup.PrintArea = "$A$1:$AL$" & 30
    End Sub

    Private Sub BB(ByVal myExcel As Microsoft.Office.Interop.Excel.Application,
                   ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet, 疏文頁數 As Integer)
        Dim 起始列 As Integer
        Dim 終止列 As Integer

        Dim letras As New List(Of String)() From {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK", "AL"}
        If 疏文頁數 = 1 Then
            ' letras(0) is "A", so this loop sets B through AI to 8.5; A and AJ to AL then get
            ' their own widths.
            For I = 1 To 34
                myExcel.Columns(letras(I) & ":" & letras(I), System.Reflection.Missing.Value).ColumnWidth = 8.5
            Next


            myExcel.Columns("A:A", System.Reflection.Missing.Value).ColumnWidth = 13
            myExcel.Columns("AK:AK", System.Reflection.Missing.Value).ColumnWidth = 14.63
            myExcel.Columns("AJ:AJ", System.Reflection.Missing.Value).ColumnWidth = 14.63
            myExcel.Columns("AL:AL", System.Reflection.Missing.Value).ColumnWidth = 13
        End If


        起始列 = (疏文頁數 - 1) * 30 + 1
        終止列 = 疏文頁數 * 30

        For 列標 = 起始列 To 終止列
            myExcel.Rows(列標 & ":" & 列標, System.Reflection.Missing.Value).RowHeight = 36.75 '設定所有框格高度
        Next

        ' Column B of the block is merged into one cell with vertical text at size 26; for the
        ' last page this is where 擬辦 was written.
        myExcel.Range("B" & 起始列 & ":B" & 終止列).Select() '以下到B36為疏 路 從
        With myExcel.Selection
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        With myExcel.Selection
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .WrapText = False
            .Orientation = XlOrientation.xlVertical
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Constants.xlContext
            .MergeCells = True
        End With
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 26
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
        ' Column AK of the block gets the same vertical layout, in bold at size 50; on page 1 it
        ' holds the subject.
        myExcel.Range("AK" & 起始列 & ":AK" & 終止列).Select() '畫右邊 院 來
        With myExcel.Selection
            .HorizontalAlignment = Constants.xlCenter
            .VerticalAlignment = Constants.xlCenter
            .WrapText = False
            .Orientation = XlOrientation.xlVertical
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Constants.xlContext
            .MergeCells = True
        End With
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 50
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = XlThemeFont.xlThemeFontNone
            .Bold = True


        End With
        ' The text box is placed relative to the block's first row, so each page's box sits on its
        ' own 30-row block.
        myExcel.ActiveSheet.Shapes.AddTextbox(1, 165, myExcel.Range("A" & 起始列).Top + 31.8749606299, 1741.8749606299, 1065).Select()
        ' The text box just added is the last shape on the sheet.
        myExcel.ActiveSheet.Shapes.Range(myExcel.ActiveSheet.Shapes.Count).Select()
        With myExcel.Selection.ShapeRange.TextFrame2.TextRange.Font
            .NameComplexScript = "標楷體"
            .NameFarEast = "標楷體"
            .Name = "標楷體"

        End With

        ' Joins this page's 44 array slots with CRLF. Slots past the last real line are empty
        ' after Array.Clear, so a short final page ends in blank lines.
        Dim 文字區 As String = ""
        Dim startIndex As Integer = (疏文頁數 - 1) * 44
        Dim endIndex As Integer = (疏文頁數 - 1) * 44 + 43
        For I = startIndex To endIndex
            If I = startIndex Then
                文字區 = 疏文單行內容(I)
            Else
                文字區 = 文字區 & vbCrLf & 疏文單行內容(I)
            End If
        Next
        myExcel.Selection.ShapeRange.TextFrame2.TextRange.Font.Size = 28
        myExcel.Selection.ShapeRange.TextFrame2.Orientation = 6
        myExcel.Selection.ShapeRange.TextFrame2.TextRange.ParagraphFormat.Alignment = 7
        myExcel.Selection.ShapeRange(1).TextFrame2.TextRange.Characters.Text = 文字區
        myExcel.Selection.ShapeRange.Line.Visible = False
    End Sub
End Class
End Namespace
