' Runs one notice screen: a grid lists records, clicking a row loads it into the edit fields, and
' buttons create, save, delete, void or print the selected record through shared SQL helpers.
' Those helpers work through the shared connection and reader (conn, dr, da) and the shared values
' PA, PA1 and PA56, so each handler closes conn once its helper returns. Button enabled states
' form a small state machine that 公告_Load, 控制表_dgv_CellClick and every action handler set.
' Printing locks the record, builds a one-sheet Excel workbook, formats it in BB, exports it to
' PDF under the startup folder and then opens that file.
Imports Excel = Microsoft.Office.Interop.Excel 'excel模組
Imports System.IO

Namespace RALSATEC
Public Class 公告
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    Dim 位置1 As String
    ''' <summary>
    ''' Last worksheet row that holds description text. 列印_bt_Click sets it and BB reads it as the
    ''' upper bound of its formatting loops, so BB must run after the text rows are written.
    ''' </summary>
    Dim N2 As Integer
    Dim N3 As Integer
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ''====================================================
    ''窗體啟動設定視窗
    ''====================================================
    Private Sub 公告_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = RALSATEC
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        ''====================================================
        SQL_讀取公司資料()
        ' The company name comes from the shared reader that SQL_讀取公司資料 leaves open; conn is
        ' closed straight after so that Set_清單1 finds it closed and reopens it with ConString.
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()
        已核准的營運成本收支單_rb.Checked = True
        作廢的營運成本收支單_rb.Checked = False
        ' All four action buttons stay disabled until a row is clicked or 新增 is pressed, because
        ' until then there is no 單號 for them to act on.
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
    End Sub
    ''' <summary>
    ''' Reloads the grid from scratch. The two radio buttons choose which list query fills ds1, and
    ''' the column layout below is a contract with 控制表_dgv_CellClick, which reads cells by the same
    ''' indexes.
    ''' </summary>
    Private Sub Set_清單1()
        ''====================================================
        控制表_dgv.DataSource = Nothing
        ' The grid is unbound first and ds1 cleared, so a refill replaces the rows rather than
        ' appending to those of the last fill.
        ds1.Clear()
        ''====================================================
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False
        控制表_dgv.RowTemplate.Height = 30
        ''====================================================
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        ' Exactly one radio must be checked for a query to be chosen; the radio click handlers
        ' enforce that. If both were checked or both unchecked, neither helper would run before
        ' da.Fill.
        If 作廢的營運成本收支單_rb.Checked = True And 已核准的營運成本收支單_rb.Checked = False Then
            SQL_通用_控制表清單1("公告")
        ElseIf 作廢的營運成本收支單_rb.Checked = False And 已核准的營運成本收支單_rb.Checked = True Then
            SQL_通用_控制表清單("公告")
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
    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        ' Header clicks arrive with RowIndex -1 and hold no record.
        If e.RowIndex = -1 Then Exit Sub
        ''====================================================
        單號_tb.Text = 控制表_dgv(2, e.RowIndex).Value.ToString
        ' Column 0 holds a Minguo date such as "113/05/07". Adding 1911 to the first part gives
        ' 2024, so the picker shows 2024/05/07. A value without three slash-separated numbers
        ' throws here.
        Dim 時間 As String = 控制表_dgv(0, e.RowIndex).Value.ToString
        Dim parts() As String = 時間.Split("/"c)
        Dim 年 As Integer = Integer.Parse(parts(0)) + 1911
        Dim 月 As Integer = Integer.Parse(parts(1))
        Dim 日 As Integer = Integer.Parse(parts(2))
        Dim 新時間 As New DateTime(年, 月, 日)
        選擇日期_dtp.Value = 新時間
        選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        選擇日期_dtp.Format = DateTimePickerFormat.Custom
        檔案名稱_tb.Text = 控制表_dgv(1, e.RowIndex).Value.ToString
        主旨_tb.Text = 控制表_dgv(3, e.RowIndex).Value.ToString
        說明_rtb.Text = 控制表_dgv(4, e.RowIndex).Value.ToString()
        擬辦_tb.Text = 控制表_dgv(5, e.RowIndex).Value.ToString
        ComboBox1.Text = 控制表_dgv(6, e.RowIndex).Value.ToString
        ComboBox2.Text = 控制表_dgv(7, e.RowIndex).Value.ToString
        ComboBox3.Text = 控制表_dgv(8, e.RowIndex).Value.ToString
        ComboBox4.Text = 控制表_dgv(9, e.RowIndex).Value.ToString
        ComboBox5.Text = 控制表_dgv(10, e.RowIndex).Value.ToString
        ComboBox6.Text = 控制表_dgv(11, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv(12, e.RowIndex).Value.ToString
        ComboBox7.Text = 控制表_dgv(12, e.RowIndex).Value.ToString
        開單人_tb.Text = 控制表_dgv("開單人", e.RowIndex).Value.ToString
        ' Below level "00", columns 13 and 14 decide the buttons. Column 14 true allows only print
        ' and new; 13 true with 14 false also allows void, the same set 列印_bt_Click gives after
        ' locking; both false enables everything. Level "00" gets every button whatever the flags.
        If 登入人級別 <> "00" Then
            If 控制表_dgv(14, e.RowIndex).Value = True Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = False
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv(13, e.RowIndex).Value = True And 控制表_dgv(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv(13, e.RowIndex).Value = False And 控制表_dgv(14, e.RowIndex).Value = False Then
                刪除_bt.Enabled = True
                儲存_bt.Enabled = True
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            End If
        Else
            刪除_bt.Enabled = True
            儲存_bt.Enabled = True
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
        ''====================================================
    End Sub
    ''====================================================
    ''按鈕設定
    ''====================================================
    Private Sub 查詢_tb_Click(sender As Object, e As EventArgs) Handles 查詢_tb.Click
        ''====================================================
        PA56 = InputBox("請輸入要查詢的單號資料。")
        ' PA56 holds the typed text only while Set_清單1 runs. Clearing it afterwards keeps later
        ' refreshes, from a radio click or a save, from reusing the old search text.
        Set_清單1()
        PA56 = ""
        ''====================================================
    End Sub
    Private Sub 檔案名稱_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 檔案名稱_tb.KeyPress
        ' Keeps letters (CJK included), digits, whitespace and control keys such as Backspace, and
        ' drops punctuation typed into the name that later becomes the PDF file name.
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsWhiteSpace(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Clears the form, then creates a new record at once with a number built from the picker date
    ''' and a two-digit daily sequence.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ''====================================================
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
        ''====================================================
        Dim 時間 As Date = 選擇日期_dtp.Value
        Dim 年 As Integer = 時間.Year - 1911
        ' For 2024-05-07 the year becomes 113, giving 開單日期 "1130507" and PA1 "113/05/07". The
        ' seven-character comparison below depends on the year having three digits.
        Dim 開單日期 As String = String.Format("{0}{1:00}{2:00}", 年, 時間.Month, 時間.Day)
        PA1 = String.Format("{0}/{1:00}/{2:00}", 年, 時間.Month, 時間.Day)
        Dim 單號 As String
        Dim 天 As Integer
        SQL_通用_查詢第一筆單號()
        ' When SQL_通用_查詢第一筆單號 returns no row, a seed of 開單日期 & "00" is used. It matches today's
        ' prefix, so the sequence starts at 1.
        If dr.Read Then
            單號_tb.Text = dr("流水號").ToString
        Else
            單號_tb.Text = 開單日期 + "00"
        End If
        單號 = 單號_tb.Text.Substring(0, 7)
        ' A stored number from another day restarts the sequence at 1. On the same day the last
        ' two digits are incremented: "113050703" gives 天 = 4 and the new number "113050704".
        If 單號 <> 開單日期 Then
            天 = 1
        Else
            天 = Double.Parse(單號_tb.Text.Substring(7, 2)) + 1
        End If
        ' Days below 10 are zero-padded to two digits. A value of 100 or more is appended as is
        ' and makes the number one digit longer.
        If 天 < 10 Then
            單號_tb.Text = 開單日期 & "0" & 天
        ElseIf 天 > 9 Then
            單號_tb.Text = 開單日期 & 天
        End If
        ' PA must hold the new number before SQL_通用_新增一筆公函控制表 runs. The fields stay empty and only
        ' 刪除 and 儲存 are offered, so the new record is either filled in and saved or removed.
        PA = 單號_tb.Text
        SQL_通用_新增一筆公函控制表("公告")
        conn.Close()
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = False
        ''====================================================
    End Sub
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ''====================================================
        SQL_通用_控制表刪除(單號_tb.Text)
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
        ''====================================================
    End Sub
    Private Sub 儲存_bt_Click(sender As Object, e As EventArgs) Handles 儲存_bt.Click
        ''====================================================
        If 開單人_tb.Text = gUserName Or 登入人級別 = "00" Then
            SQL_通用_控制表修改(檔案名稱_tb.Text, 主旨_tb.Text, 說明_rtb.Text, 擬辦_tb.Text, ComboBox1.Text, ComboBox2.Text, ComboBox3.Text, ComboBox4.Text, ComboBox5.Text, ComboBox6.Text, ComboBox7.Text, 單號_tb.Text, "公告")
            conn.Close()
            MsgBox("儲存成功!!")
            Set_清單1()
            ' Level "00" users keep the states that 控制表_dgv_CellClick already gave them, all
            ' buttons enabled, so nothing is reset for them.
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
    Private Sub 作廢_bt_Click(sender As Object, e As EventArgs) Handles 作廢_bt.Click
        ''====================================================
        SQL_通用_控制表作廢(單號_tb.Text, "公告")
        conn.Close()
        MsgBox("作廢成功!!")
        Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = True
        ''====================================================
    End Sub
    ''====================================================
    ''選項設定
    ''====================================================
    Private Sub 作廢的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 作廢的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = True
        已核准的營運成本收支單_rb.Checked = False
        ' Both handlers run on Click and set both radios explicitly. That keeps exactly one
        ' checked, which Set_清單1's two conditions require.
        Set_清單1()
    End Sub
    Private Sub 已核准的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 已核准的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = False
        已核准的營運成本收支單_rb.Checked = True
        Set_清單1()
    End Sub
    ''====================================================
    ''滑鼠選單說明
    ''====================================================
    Private Sub 查詢_tb_MouseEnter(sender As Object, e As EventArgs) Handles 查詢_tb.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(查詢_tb, "關鍵字搜尋")
        ''====================================================
    End Sub
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(新增_bt, "新增")
        ''====================================================
    End Sub
    Private Sub 確認新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 儲存_bt.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(儲存_bt, "儲存")
        ''====================================================
    End Sub
    Private Sub 修改_bt_MouseEnter(sender As Object, e As EventArgs) Handles 作廢_bt.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(作廢_bt, "作廢")
        ''====================================================
    End Sub
    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(刪除_bt, "刪除")
        ''====================================================
    End Sub
    Private Sub 匯出EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印_bt.MouseEnter
        ''====================================================
        ToolTip1.SetToolTip(列印_bt, "匯出PDF")
        ''====================================================
    End Sub
    ''====================================================
    ''字型大小設置
    ''====================================================
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        主旨_tb.Font = New Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_rtb.Font = New Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        擬辦_tb.Font = New Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub
    ''====================================================
    ''換行處理
    ''====================================================
    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click

        ''====================================================
        SQL_通用_控制表鎖定(單號_tb.Text, "公告")
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
        Set_清單1()
        ''====================================================
        '啟動Excel，並取得操作Excel各物件
        xlApp = CType(CreateObject("Excel.Application", ""), Excel.Application)
        ' Declared outside Try so the viewer block after Finally can reach the path. If the export
        ' throws, no Catch handles it, so Finally cleans up and the viewer block is skipped.
        Dim pdfFilePath As String = ""
        Try
        xlApp.Visible = True '操作的時候可以看到Excel操作的過程
        xlApp.DisplayAlerts = True '設定成是否跳掉出顯示各種警告訊息視窗。
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        xlBook = xlApp.Workbooks.Add() '建立工作簿
        ' Worksheets.Add inserts the new sheet before the active one, so it becomes Sheets(1);
        ' Sheets(2) deleted later is the workbook's original sheet.
        xlSheet = NewMethod(xlBook)
        xlBook.Activate()
        xlSheet.Activate()
        ''====================================================
        '寫資料到儲存格當中
        xlSheet.Cells(1, 1) = "公告"
        xlSheet.Cells(2, 1) = "主旨："
        xlSheet.Cells(2, 2) = 主旨_tb.Text
        ' Column C gets a copy of each text cell, and BB hides that column.
        xlSheet.Cells(2, 3) = 主旨_tb.Text
        xlSheet.Cells(3, 1) = "說明："
        ''====================================================
        ' 處理 RichTextBox 的文本
        Dim lines As New List(Of String)()
        Dim 說明文字 As String = 說明_rtb.Text

        lines.Clear()
        Using g As Graphics = CreateGraphics()
            Dim line As String = ""
            ' The description is split on line feeds and on width. Each character is appended and
            ' the line measured in 說明_rtb's font; once it reaches 450 pixels the line is closed
            ' and a new one begins.
            For Each c As Char In 說明文字
                If c = ControlChars.Lf Then
                    lines.Add(line)
                    line = ""
                Else
                    line += c
                    Dim lineWidth As Integer = TextRenderer.MeasureText(line, 說明_rtb.Font).Width
                    If lineWidth >= 450 Then
                        lines.Add(line)
                        line = ""
                    End If
                End If
            Next
            ' Text after the last break is added here; an empty description produces no lines,
            ' leaving row 3 with only its label.
            If line <> "" Then
                lines.Add(line)
            End If
        End Using

        Dim u2 As Integer
        ' 字串處理 returns its result through the shared 已處理字串, so it must be read right after each
        ' call.
        For u2 = 0 To lines.Count - 1
            字串處理(lines(u2))
            lines(u2) = 已處理字串
        Next
        ''====================================================
        Dim u1 As Integer
        N2 = 3
        For u1 = 0 To lines.Count - 1
            ' Line u1 goes to row 3 + u1, so the first description line shares row 3 with the
            ' "說明：" label in column A.
            xlSheet.Cells(3 + u1, 2) = lines(u1)
            xlSheet.Cells(3 + u1, 3) = lines(u1)
            ' N2 ends as the last row written. BB formats rows up to it, and with no lines it
            ' stays on row 3.
            N2 = u1 + 3
        Next
        ''儲存格格式及頁面設定
        BB(xlApp, xlSheet)
        ''====================================================
        xlApp.Sheets(2).Delete '刪除工作表
        ' An empty print area makes the export cover the whole used range.
        xlSheet.PageSetup.PrintArea = ""
        ''====================================================
        ' 獲取應用程式的啟動路徑和 PDF 文件的完整路徑
        Dim folderPath = Path.Combine(Application.StartupPath, "pdf")
        ' 檢查資料夾是否存在，如果不存在則創建
        If Not Directory.Exists(folderPath) Then
            ' PDFs go to a "pdf" folder beside the executable, named from 檔案名稱_tb, whose KeyPress
            ' filter limits the characters typed.
            Directory.CreateDirectory(folderPath)
        End If
        ' 獲取 PDF 文件的完整路徑
        pdfFilePath = Path.Combine(folderPath, 檔案名稱_tb.Text & ".pdf")
        ' 導出為 PDF
        xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, pdfFilePath, Excel.XlFixedFormatQuality.xlQualityStandard, True)
        ''====================================================
        xlApp.Cells.Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        Finally
        ' The workbook is closed without saving, then each COM object is released and Excel quit,
        ' so no hidden Excel process outlives the export. xlApp is set before Try, so Quit always
        ' has an instance.
        If xlBook IsNot Nothing Then xlBook.Close(False)
        If xlSheet IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        xlApp.Quit()
        System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
        GC.Collect()
        End Try
        ''====================================================
        Try
            ' Each browser is detected by its fixed install path but started by command name. The
            ' path is quoted because it may contain spaces. Without either browser, the file is
            ' opened with the shell's default handler.
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"
            Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"
            If IO.File.Exists(chromePath) Then
                Dim processInfo As New ProcessStartInfo
                processInfo.FileName = "chrome"
                processInfo.Arguments = """" & pdfFilePath & """"
                Dim pdfProcess As New Process
                pdfProcess.StartInfo = processInfo
                pdfProcess.Start()
            ElseIf IO.File.Exists(edgePath) Then
                Dim processInfo As New ProcessStartInfo
                processInfo.FileName = "msedge"
                processInfo.Arguments = """" & pdfFilePath & """"
                Dim pdfProcess As New Process
                pdfProcess.StartInfo = processInfo
                pdfProcess.Start()
            Else
                Process.Start(pdfFilePath)
            End If
        Catch ex As Exception
            MsgBox("以存檔至桌面 。" + vbCrLf + "檔案名稱：" & 檔案名稱_tb.Text + ".pdf")
        End Try
        ''====================================================
    End Sub

    ''' <summary>
    ''' Adds a worksheet to the workbook and returns it to be used as the page.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Formats the sheet: fonts, column widths, merged title, wrapped and auto-fitted text rows,
    ''' page margins and footer. It works on the active sheet and relies on N2 having been set.
    ''' </summary>
    Private Sub BB(myExcel As Excel.Application, xlSheet As Excel.Worksheet)
        ' 包含所有儲存格的字體設定
        xlSheet.Cells.Select()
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
        ''第一排字體設定
        xlSheet.Rows("1:1").Select
        ' Row 1 carries the title, so it is enlarged to 18 after the sheet-wide size of 16 is
        ' applied.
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
        ''預設寬度
        xlSheet.Columns("A:A").ColumnWidth = 8
        ' Column B is the visible text column; C gets the same width but is hidden further down.
        xlSheet.Columns("B:B").ColumnWidth = 85
        xlSheet.Columns("C:C").ColumnWidth = 85
        ''設定第1排大標字置中及合併
        xlSheet.Range("A1:B1").Select()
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
        ' Merging A1:B1 centres the title over the label and text columns.
        myExcel.Selection.Merge() '選擇儲存格合併
        ''設定左上角A2的對齊方式
        xlSheet.Range("A2").Select()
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
        ''設定左上角A3的對齊方式
        xlSheet.Range("A3").Select()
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
        ''設定B欄字串置左上角自動換行
        xlSheet.Range("B2").Select()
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
        ' Wrapping is set on every text row before the auto-fit below, so each row grows to the
        ' wrapped height of its cell.
        For 列 As Integer = 3 To N2
            xlSheet.Range("B" & 列).Select()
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
        Next
        For 列 As Integer = 1 To N2
            xlSheet.Rows(列 & ":" & 列).Select()
            xlSheet.Rows(列 & ":" & 列).EntireRow.AutoFit()
        Next
        ''設定隱藏C欄
        xlSheet.Columns("C").Select()
        myExcel.Selection.EntireColumn.Hidden = True
        ''設定列高
        For a1 As Integer = 1 To N2
            ' Each row gets 5 points of padding, capped at Excel's 409-point row limit; an
            ' auto-fitted 20.25 becomes 25.25.
            xlSheet.Rows(a1).RowHeight = Math.Min(CDbl(xlSheet.Rows(a1).RowHeight) + 5, 409)
        Next
        Dim 頁尾日期 As String
        ' With the box checked, the footer carries the picker date in Minguo form: 2024-05-07
        ' gives "中華民國113年5月7日", month and day unpadded. Unchecked, the footer is blank.
        If 隱藏最後排日期_cb.Checked = True Then
            Dim 時間 As Date = 選擇日期_dtp.Value
            Dim 年 As Integer = 時間.Year - 1911
            頁尾日期 = "中華民國" & 年 & "年" & 時間.Month & "月" & 時間.Day & "日"
        Else
            頁尾日期 = ""
        End If
        ''列印標題設定
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        myExcel.Application.PrintCommunication = True
        myExcel.ActiveSheet.PageSetup.PrintArea = ""
        ''頁面設定情況
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = 頁尾日期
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
            ' Zoom False with one page wide and 0 pages tall scales the sheet to the page width
            ' and lets it run over as many pages as needed.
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
        ''====================================================
    End Sub
    ''====================================================
End Class
End Namespace
