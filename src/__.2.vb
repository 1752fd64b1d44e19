' Windows form that manages document control records: it lists approved or voided records from the
' database in a grid, loads a clicked row into the edit fields, and creates, saves, deletes, voids
' and prints them through the SQL_章程管理系統 helpers, passing the type name "文件". These helpers and
' the list share the module-level connection conn, reader dr and adapter da. Each handler closes
' conn after its call, and Set_清單1 reopens conn when it is closed. Which actions are open depends
' on a row's two flag columns and on the user level 登入人級別. Printing builds an Excel sheet through
' COM, exports it to PDF under the application folder, and then opens that PDF.
Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports System.Windows

Namespace RALSATEC
Public Class 文件

    ''' <summary>
    ''' The Excel COM objects are kept in fields so the Finally block in 列印_bt_Click can close and
    ''' release them whichever step failed; BB receives them as parameters.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim 位置1 As String
    ''' <summary>
    ''' Holds the last worksheet row that has 說明 text. 列印_bt_Click sets it, and BB reads it as the
    ''' upper bound of its formatting and row-height loops.
    ''' </summary>
    Dim N2 As Integer
    Dim N3 As Integer
    ReadOnly ds As New DataSet
    ''' <summary>
    ''' Backs the grid; Set_清單1 clears and refills it on every reload, so the grid holds only the
    ''' latest query result.
    ''' </summary>
    ReadOnly ds1 As New DataSet

    Private Sub 文件_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form is shown inside the RALSATEC parent window, maximized.
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        ' The company-name query leaves its result in the shared reader dr. Only the first row is
        ' read, and conn is then closed so the next query can reopen it.
        SQL_資料庫管理系統.SQL_讀取公司資料()
        If dr.Read Then 公司名稱.Text = dr("公司名稱")
        conn.Close()

        已核准的營運成本收支單_rb.Checked = True
        作廢的營運成本收支單_rb.Checked = False


        ' The list opens on approved records. The row actions stay disabled until a row is
        ' clicked, because they all work on the serial in 單號_tb.
        Set_清單1()

        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False

    End Sub

    ''' <summary>
    ''' Reloads the grid from the database. The radio pair picks the query: SQL_通用_控制表清單1 for voided
    ''' records, SQL_通用_控制表清單 for approved ones. The result is filled into ds1 through the shared
    ''' adapter da. Only the date and file-name columns stay visible, at a 30:70 width ratio. The
    ''' other columns are hidden rather than dropped, because 控制表_dgv_CellClick reads them by index.
    ''' </summary>
    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing
        ds1.Clear()

        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False
        控制表_dgv.RowTemplate.Height = 30


        ' conn may be open or closed depending on the previous caller, so it is opened only when
        ' closed.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

        ' Both radio click handlers always leave exactly one button of the pair checked, so one of
        ' these branches runs.
        If 作廢的營運成本收支單_rb.Checked = True And 已核准的營運成本收支單_rb.Checked = False Then
            SQL_章程管理系統.SQL_通用_控制表清單1("文件")
        ElseIf 作廢的營運成本收支單_rb.Checked = False And 已核准的營運成本收支單_rb.Checked = True Then
            SQL_章程管理系統.SQL_通用_控制表清單("文件")
        End If

        da.Fill(ds1)
        控制表_dgv.DataSource = ds1.Tables(0)
        conn.Close()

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
    ''' Copies the clicked row into the edit fields and sets the action buttons from the row's
    ''' status flags.
    ''' </summary>
    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        ' Row index -1 is the header row, which has no record to load.
        If e.RowIndex = -1 Then
            Return
        End If

        單號_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString

        ' The grid holds dates as ROC-calendar text in year/month/day form, so 1911 is added to
        ' the year part before the DateTime is built; for example, year part 100 becomes 2011. A
        ' value without three numeric parts throws here.
        Dim 原始日期 As String = 控制表_dgv.Item(0, e.RowIndex).Value.ToString

        Dim dateParts As String() = 原始日期.Split("/")
        Dim Year As Integer = Integer.Parse(dateParts(0)) + 1911
        Dim month As Integer = Integer.Parse(dateParts(1))
        Dim day As Integer = Integer.Parse(dateParts(2))
        Dim dateObject As New DateTime(Year, month, day)
        選擇日期_dtp.Value = dateObject
        選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        選擇日期_dtp.Format = DateTimePickerFormat.Custom

        檔案名稱_tb.Text = 控制表_dgv.Item(1, e.RowIndex).Value.ToString
        主旨_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
        說明_rtb.Text = 控制表_dgv.Item(4, e.RowIndex).Value.ToString
        擬辦_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
        ' Columns 6 to 12 fill ComboBox1 to ComboBox7 in order. 新增_bt_Click and 刪除_bt_Click clear
        ' the same set, and 儲存_bt_Click sends the values back in the same order.
        ComboBox1.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString
        ComboBox2.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
        ComboBox3.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
        ComboBox4.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
        ComboBox5.Text = 控制表_dgv.Item(10, e.RowIndex).Value.ToString
        ComboBox6.Text = 控制表_dgv.Item(11, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv.Item(12, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv.Item(12, e.RowIndex).Value.ToString
        開單人_tb.Text = 控制表_dgv.Item("開單人", e.RowIndex).Value.ToString

        ' Level "00" gets every action whatever the status. For other users, column 14 being true
        ' leaves only print and new open. Column 13 true with column 14 false also opens void.
        ' Both false reopens delete and save as well. Any other combination leaves the buttons
        ' unchanged.
        If 登入人級別 <> "00" Then
            If 控制表_dgv.Item(14, e.RowIndex).Value = True Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = False '作廢使能
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = True And 控制表_dgv.Item(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = True '作廢使能
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = False And 控制表_dgv.Item(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = True
                儲存_bt.Enabled = True
                作廢_bt.Enabled = True '作廢使能
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If

        Else
            刪除_bt.Enabled = True
            儲存_bt.Enabled = True
            作廢_bt.Enabled = True '作廢使能
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' PA56 carries the typed search text into the list reload and is emptied right after it, so
    ''' the next reload starts without it.
    ''' </summary>
    Private Sub 查詢_tb_Click(sender As Object, e As EventArgs) Handles 查詢_tb.Click
        PA56 = InputBox("請輸入要查詢的單號資料。")
        Set_清單1()
        PA56 = ""
    End Sub

    Private Sub 檔案名稱_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 檔案名稱_tb.KeyPress
        ' The text becomes the PDF file name, so typed input is limited to letters, digits,
        ' whitespace and control keys such as Backspace.
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsWhiteSpace(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Setting Handled drops the key; text that is pasted in does not pass through this
            ' check.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record. It clears the fields, stamps the current user as issuer, derives the
    ''' next serial for the picked date, and inserts a row at once, so the record exists before
    ''' anything is saved.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click

        單號_tb.Text = ""
        檔案名稱_tb.Text = ""
        主旨_tb.Text = ""
        說明_rtb.Text = ""
        擬辦_tb.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        ComboBox5.Text = ""
        ComboBox6.Text = ""
        ComboBox7.Text = ""
        開單人_tb.Text = gUserName

        ' The serial prefix N is the ROC year followed by a two-digit month and a two-digit day.
        ' PA1 holds the same date with slashes and is left in shared state, like PA below, for the
        ' insert call.
        Dim date1 = 選擇日期_dtp.Value '取得日期
        Dim year = date1.Year - 1911
        Dim month = date1.Month.ToString("00")
        Dim day = date1.Day.ToString("00")
        Dim N As String
        Dim 日期_T As String
        Dim 序號 As Integer

        N = year & month & day
        PA1 = year & "/" & month & "/" & day

        ' The value the helper returns in dr is taken as the latest serial. When nothing is
        ' returned, N & "00" stands in so the count below starts at 1.
        SQL_章程管理系統.SQL_通用_查詢第一筆單號()
        If dr.Read Then
            單號_tb.Text = dr("流水號").ToString
        Else
            單號_tb.Text = N & "00"
        End If

        '創建單號
        日期_T = 單號_tb.Text.Substring(0, 7)
        ' The first seven characters are the date prefix, which assumes a three-digit year. A
        ' different prefix restarts the count at 1. The same prefix takes the two digits after it
        ' plus one; for example, a last serial of N & "09" gives 10.
        If 日期_T <> N Then
            序號 = 1
        Else
            序號 = Double.Parse(單號_tb.Text.Substring(7, 2)) + 1
        End If

        ' Counts below 10 are zero-padded so the suffix stays two digits; for example, 1 becomes N
        ' & "01".
        If 序號 < 10 Then
            單號_tb.Text = N & "0" & 序號
        ElseIf 序號 > 9 Then
            單號_tb.Text = N & 序號
        End If

        ' PA hands the new serial to SQL_通用_新增一筆公函控制表 through shared state. conn is closed
        ' afterwards, as after every helper call in this form.
        PA = 單號_tb.Text

        SQL_章程管理系統.SQL_通用_新增一筆公函控制表("文件")
        conn.Close()

        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False '作廢使能
        列印_bt.Enabled = False
        新增_bt.Enabled = False
    End Sub


    ''' <summary>
    ''' Deletes the record matching the serial in 單號_tb. It then clears every field and reloads the
    ''' list, leaving only 新增 usable.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        SQL_章程管理系統.SQL_通用_控制表刪除(單號_tb.Text)
        conn.Close()
        MsgBox("刪除成功!!")
        單號_tb.Text = ""
        檔案名稱_tb.Text = ""
        主旨_tb.Text = ""
        說明_rtb.Text = ""
        擬辦_tb.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        開單人_tb.Text = ""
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
        ' Only the issuer shown in 開單人_tb or a level "00" user may save. The record is matched by
        ' 單號_tb together with the type name "文件".
        If 開單人_tb.Text = gUserName Or 登入人級別 = "00" Then
            SQL_章程管理系統.SQL_通用_控制表修改(檔案名稱_tb.Text, 主旨_tb.Text, 說明_rtb.Text, 擬辦_tb.Text, ComboBox1.Text, ComboBox2.Text,
                                         ComboBox3.Text, ComboBox4.Text, ComboBox5.Text, ComboBox6.Text, ComboBox7.Text, 單號_tb.Text, "文件")

            conn.Close()
            MsgBox("儲存成功!!")
            Set_清單1()

            ' CellClick already leaves all buttons enabled for level "00" users, so only other
            ' users have their buttons reset here.
            If 登入人級別 <> "00" Then
                刪除_bt.Enabled = True
                儲存_bt.Enabled = True
                作廢_bt.Enabled = True '作廢使能
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If
        Else
            MsgBox("請確認開單人是否為本人")
        End If

    End Sub

    Private Sub 作廢_bt_Click(sender As Object, e As EventArgs) Handles 作廢_bt.Click
        ' Voids the record. Afterwards print is the only record action still open, and 新增_bt keeps
        ' its current state.
        SQL_章程管理系統.SQL_通用_控制表作廢(單號_tb.Text, "文件")
        conn.Close()
        MsgBox("作廢成功!!")
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so setting Checked in code (as Load does) does not
    ''' trigger a reload. Both buttons are set explicitly to keep the pair exclusive.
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

    ''' <summary>
    ''' The tooltip text is assigned again on each hover; the print button's tooltip reads PDF
    ''' export, which matches what 列印_bt_Click produces.
    ''' </summary>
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

    Private Sub 匯出EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印_bt.MouseEnter
        ToolTip1.SetToolTip(列印_bt, "匯出PDF")
    End Sub

    ''' <summary>
    ''' Resizes the three text fields together. 說明_rtb's font also decides where 列印_bt_Click breaks
    ''' lines, so a larger size gives shorter lines in the PDF.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        主旨_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_rtb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        擬辦_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub

    ''' <summary>
    ''' Locks the record and refreshes the list. It then builds a workbook with the title in row 1,
    ''' 主旨 in row 2 and the 說明 lines from row 3. BB formats the sheet, which is exported as a PDF
    ''' named after 檔案名稱_tb and then opened.
    ''' </summary>
    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        SQL_章程管理系統.SQL_通用_控制表鎖定(單號_tb.Text, "文件")
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = True '作廢使能
            列印_bt.Enabled = True
            新增_bt.Enabled = True

        End If

        Set_清單1()
        ' Excel is started late-bound, and xlApp is assigned before the Try so the Finally can
        ' always quit and release it.
        xlApp = CreateObject("Excel.Application", ) '載入Excel
        Dim filePath As String = ""
        Try

        xlApp.Visible = True
        xlApp.DisplayAlerts = True
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized '設置Excel視窗最大化
        xlBook = xlApp.Workbooks.Add
        ' NewMethod inserts a sheet in front of the workbook's default one. The filled sheet is
        ' therefore Sheets(1), and the default sheet becomes Sheets(2), which is deleted later.
        xlSheet = NewMethod(xlBook)
        xlBook.Activate() '激活工作簿
        xlSheet.Activate()

        xlSheet.Cells(1, 1) = "文件"
        xlSheet.Cells(2, 1) = "主旨："
        xlSheet.Cells(2, 2) = 主旨_tb.Text
        ' Column C mirrors column B on each written row; BB hides column C after the row heights
        ' are fitted.
        xlSheet.Cells(2, 3) = 主旨_tb.Text
        xlSheet.Cells(3, 1) = "說明："


        Dim 保留行 As New List(Of String)
        Dim 說明文字 As String = 說明_rtb.Text
        Dim 原始字串 As String
        保留行.Clear()

        ' Breaks 說明 into print lines. A line feed ends a line; otherwise characters build up until
        ' TextRenderer measures the line at 450 pixels or more in the text box's font. For
        ' example, with glyphs about 30 pixels wide, a line ends at the 15th character.
        ' Consecutive line feeds produce empty lines, which become blank rows.
        Using g1 As Graphics = Me.CreateGraphics()
            Dim currentLine As String = ""
            For Each 辨認 As Char In 說明文字
                If 辨認 = vbLf Then
                    保留行.Add(currentLine)
                    currentLine = ""
                Else
                    currentLine &= 辨認
                    Dim 單行寬度 As Integer = TextRenderer.MeasureText(currentLine, 說明_rtb.Font).Width
                    If 單行寬度 >= 450 Then
                        保留行.Add(currentLine)
                        currentLine = ""
                    End If
                End If
            Next

            ' Without this step, text after the last line feed or width break would be lost.
            If currentLine <> "" Then
                保留行.Add(currentLine)
            End If
        End Using

        ' 字串處理 returns its result in the shared 已處理字串, so that value must be read right after each
        ' call, one line at a time.
        For i As Integer = 0 To 保留行.Count - 1
            原始字串 = 保留行(i)
            字串處理(原始字串) '呼叫函式
            保留行(i) = 已處理字串 '返回至陣列中
        Next i

        ' Lines start in row 3, the same row as the "說明：" label. When 說明 is empty this loop never
        ' runs and N2 stays on row 3, which bounds the row loops in BB.
        N2 = 3
        ' Line i goes to row 3 + i, so N2 ends on the last filled row; for example, four lines
        ' fill rows 3 to 6 and N2 becomes 6.
        For i As Integer = 0 To 保留行.Count - 1
            xlSheet.Cells(3 + i, 2) = 保留行(i)
            xlSheet.Cells(3 + i, 3) = 保留行(i)
            N2 = i + 3
        Next

        ' N2 must be set before this call because BB uses it to bound its row loops.
        BB(xlApp, xlSheet)

        '-----------內容調整
        xlApp.Sheets(2).Delete() '刪除第2工作表
        xlSheet.PageSetup.PrintArea = "" '取消打印範圍
        ' 确定保存的路径
        Dim desktopFolder As String = Path.Combine(Application.StartupPath, "pdf")
        ' The PDF goes into a pdf folder beside the executable, which is created on first use.
        If Not Directory.Exists(desktopFolder) Then
            Directory.CreateDirectory(desktopFolder)
        End If


        ' The file name is taken directly from 檔案名稱_tb, whose KeyPress handler limits the
        ' characters that can be typed.
        filePath = Path.Combine(desktopFolder, 檔案名稱_tb.Text & ".pdf")

        ' 转换为 PDF
        xlBook.Sheets(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, filePath, Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, True)


        xlApp.Cells.Select()        ' 選擇所有儲存格
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized '設定視窗值
        Finally
        ' The PDF is already on disk, so the workbook is closed unsaved. The COM references are
        ' released sheet first, then book, then application, and the fields are cleared.
        If xlBook IsNot Nothing Then xlBook.Close(SaveChanges:=False) ' 關閉工作簿不保存更改
        xlApp.Quit() '关闭Excel
        If xlSheet IsNot Nothing Then Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
        '強制回收資源
        GC.Collect()
        End Try
        '----------

        Try
            ' Opens the PDF in one of two browsers when its executable is found at the fixed
            ' install path, launching it by executable name. Otherwise the system's default
            ' handler for .pdf files opens the file.
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
            Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"

            If File.Exists(chromePath) Then
                Dim chromeProcess As New Process()
                chromeProcess.StartInfo.FileName = "chrome"
                chromeProcess.StartInfo.Arguments = """" & filePath & """"
                chromeProcess.Start()
            ElseIf File.Exists(edgePath) Then
                Dim edgeProcess As New Process()
                edgeProcess.StartInfo.FileName = "msedge"
                edgeProcess.StartInfo.Arguments = """" & filePath & """"
                edgeProcess.Start()
            Else
                ' 未安裝 Google Chrome 及 Microsoft Edge，直接開啟 PDF
                Process.Start(filePath)
            End If
        Catch ex As Exception
            ' A launch failure only shows the file name, because the PDF has already been written.
            MsgBox("以存檔至桌面 。" & vbCrLf & "檔案名稱：" & 檔案名稱_tb.Text & ".pdf")
        End Try



    End Sub

    ''' <summary>
    ''' Formats the filled sheet and its page setup. It sets font size 16 everywhere and 18 for the
    ''' title row, fixes the column widths, and merges A1:B1 into a centered title. Labels are
    ''' aligned top-left and text is wrapped in B2 to B(N2). Row heights are fitted and then padded,
    ''' column C is hidden, and the page is set to print one page wide with an optional date footer.
    ''' </summary>
    Private Sub BB(myExcel As Microsoft.Office.Interop.Excel.Application, xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        '-----------內容調整
        '選擇所有儲存格
        xlSheet.Cells.Select()
        '調整字體大小
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 16
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone
        End With
        xlSheet.Rows("1:1").Select() '選擇第1行
        With myExcel.Selection.Font
            .Name = "標楷體"
            .Size = 18
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone
        End With


        ' 設置儲存格寬度
        xlSheet.Columns("A:A").ColumnWidth = 8
        ' The rows below wrap against column B's width of 85 character units when AutoFit runs.
        xlSheet.Columns("B:B").ColumnWidth = 85
        xlSheet.Columns("C:C").ColumnWidth = 85
        Dim rng As Microsoft.Office.Interop.Excel.Range

        '設定對齊格式
        rng = xlSheet.Range("A1:B1")
        rng.Select()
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
        ' MergeCells is reset to False first, and then A1:B1 is merged so the title centers over
        ' both visible columns.
        myExcel.Selection.Merge()

        '設定對齊格式
        rng = xlSheet.Range("A2")
        rng.Select()
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With

        rng = xlSheet.Range("A3")
        rng.Select()
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlTop
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With

        rng = xlSheet.Range("B2")
        rng.Select()
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlTop
            .WrapText = True
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Rows 3 to N2 hold the 說明 lines. Wrapping lets a line longer than the column grow taller
        ' when AutoFit runs below.
        For i As Integer = 3 To N2
            rng = xlSheet.Range("B" & i)
            rng.Select()
            With myExcel.Selection
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlTop
                .WrapText = True
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
                .MergeCells = False
            End With
        Next

        ' AutoFit has to run after the wrap settings so the heights reflect the wrapped text.
        For i As Integer = 1 To N2
            xlSheet.Rows(i & ":" & i).Select() '選擇第i行
            xlSheet.Rows(i & ":" & i).EntireRow.AutoFit() '自動調整列高
        Next
        xlSheet.Columns("C").Select()
        myExcel.Selection.EntireColumn.Hidden = True ' 隱藏第 C 欄

        For i As Integer = 1 To N2
            ' Each row gets 5 extra points of height, capped at 409, Excel's largest row height;
            ' for example, a fitted 20.25 becomes 25.25.
            xlSheet.Rows(i).RowHeight = Math.Min(CDbl(xlSheet.Rows(i).RowHeight) + 5, 409)
        Next

        Dim footer As String

        ' When the checkbox is checked, the footer shows the picked date with the year converted
        ' to ROC years by subtracting 1911 (2011 becomes 100). Otherwise the footer stays empty.
        If 隱藏最後排日期_cb.Checked Then
            Dim selectedDate As DateTime = 選擇日期_dtp.Value
            Dim year As Integer = selectedDate.Year - 1911
            footer = "中華民國" & year & "年" & selectedDate.Month & "月" & selectedDate.Day & "日"
        Else
            footer = ""
        End If

        ' Turning PrintCommunication off batches the page-setup writes. It is switched back on
        ' before PrintArea is cleared and after the main block, so the cached settings are
        ' applied.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        myExcel.Application.PrintCommunication = True
        myExcel.ActiveSheet.PageSetup.PrintArea = ""
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = footer '置中顯示時間
            .RightFooter = ""
            ' Margins are given in inches and converted to points; for example, 0.25 inch is 18
            ' points.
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
            .FirstPageNumber = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
            .BlackAndWhite = False
            ' Zoom set to False, with FitToPagesWide 1 and FitToPagesTall 0, scales the sheet to
            ' one page wide and lets it run to as many pages tall as it needs.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 0

            .OddAndEvenPagesHeaderFooter = False
            .DifferentFirstPageHeaderFooter = False
            .ScaleWithDocHeaderFooter = True
            .AlignMarginsHeaderFooter = True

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
        myExcel.Application.PrintCommunication = True



    End Sub

    '建立新頁
    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        ' Worksheets.Add with no arguments inserts the new sheet before the active sheet and makes
        ' it active.
        Return xlBook.Worksheets.Add()
    End Function




End Class
End Namespace
