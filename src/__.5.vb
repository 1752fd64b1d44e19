' Maintains signed-memo (簽呈) records in a maximized MDI child form. A grid lists records from the
' database, clicking a row loads its fields into the editor, and buttons add, save, delete, void
' or print the current record. After each SQL_ helper call the code closes the shared conn before
' the next one runs. Set_清單1 is the one refresh path and runs again after every change. The
' row-click and action handlers decide which buttons stay enabled from the record's locked and
' approved flags and the user's level. Printing calls the lock helper, lays the memo out in a new
' Excel workbook, exports the first sheet to PDF and opens the file.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Runtime.InteropServices
Namespace RALSATEC
Partial Public Class 簽呈
    Inherits Form

    Private Sub 簽呈_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = RALSATEC
        WindowState = FormWindowState.Maximized
        AutoScroll = True

        ' A leading empty item lets any approver slot be left blank.
        ComboBox1.Items.Add("")
        ComboBox2.Items.Add("")
        ComboBox3.Items.Add("")
        ComboBox4.Items.Add("")
        ComboBox5.Items.Add("")
        ComboBox6.Items.Add("")
        ComboBox7.Items.Add("")

        SQL_簽呈_公司稱謂()

        ' Every row adds all seven 編號 values to every box, so each box offers the same list; with
        ' two rows each box ends up with 14 entries plus the blank one.
        While dr.Read
            ComboBox1.Items.Add(dr("編號一"))
            ComboBox1.Items.Add(dr("編號二"))
            ComboBox1.Items.Add(dr("編號三"))
            ComboBox1.Items.Add(dr("編號四"))
            ComboBox1.Items.Add(dr("編號五"))
            ComboBox1.Items.Add(dr("編號六"))
            ComboBox1.Items.Add(dr("編號七"))

            ComboBox2.Items.Add(dr("編號一"))
            ComboBox2.Items.Add(dr("編號二"))
            ComboBox2.Items.Add(dr("編號三"))
            ComboBox2.Items.Add(dr("編號四"))
            ComboBox2.Items.Add(dr("編號五"))
            ComboBox2.Items.Add(dr("編號六"))
            ComboBox2.Items.Add(dr("編號七"))

            ComboBox3.Items.Add(dr("編號一"))
            ComboBox3.Items.Add(dr("編號二"))
            ComboBox3.Items.Add(dr("編號三"))
            ComboBox3.Items.Add(dr("編號四"))
            ComboBox3.Items.Add(dr("編號五"))
            ComboBox3.Items.Add(dr("編號六"))
            ComboBox3.Items.Add(dr("編號七"))

            ComboBox4.Items.Add(dr("編號一"))
            ComboBox4.Items.Add(dr("編號二"))
            ComboBox4.Items.Add(dr("編號三"))
            ComboBox4.Items.Add(dr("編號四"))
            ComboBox4.Items.Add(dr("編號五"))
            ComboBox4.Items.Add(dr("編號六"))
            ComboBox4.Items.Add(dr("編號七"))

            ComboBox5.Items.Add(dr("編號一"))
            ComboBox5.Items.Add(dr("編號二"))
            ComboBox5.Items.Add(dr("編號三"))
            ComboBox5.Items.Add(dr("編號四"))
            ComboBox5.Items.Add(dr("編號五"))
            ComboBox5.Items.Add(dr("編號六"))
            ComboBox5.Items.Add(dr("編號七"))

            ComboBox6.Items.Add(dr("編號一"))
            ComboBox6.Items.Add(dr("編號二"))
            ComboBox6.Items.Add(dr("編號三"))
            ComboBox6.Items.Add(dr("編號四"))
            ComboBox6.Items.Add(dr("編號五"))
            ComboBox6.Items.Add(dr("編號六"))
            ComboBox6.Items.Add(dr("編號七"))

            ComboBox7.Items.Add(dr("編號一"))
            ComboBox7.Items.Add(dr("編號二"))
            ComboBox7.Items.Add(dr("編號三"))
            ComboBox7.Items.Add(dr("編號四"))
            ComboBox7.Items.Add(dr("編號五"))
            ComboBox7.Items.Add(dr("編號六"))
            ComboBox7.Items.Add(dr("編號七"))

            ' Box n defaults to column n of the row, so when several rows come back the last row's
            ' values are the ones left showing.
            ComboBox1.Text = dr("編號一")
            ComboBox2.Text = dr("編號二")
            ComboBox3.Text = dr("編號三")
            ComboBox4.Text = dr("編號四")
            ComboBox5.Text = dr("編號五")
            ComboBox6.Text = dr("編號六")
            ComboBox7.Text = dr("編號七")
        End While
        ' Set_清單1 reopens conn only when its state is Closed, so each helper's connection is
        ' closed before the next one is used.
        conn.Close()

        SQL_讀取公司資料()
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()




        已核准的營運成本收支單_rb.Checked = True
        作廢的營運成本收支單_rb.Checked = False
        ' The approved list is loaded first to match the radio defaults just set. The record
        ' buttons stay off until a grid row is selected.
        Call Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False


    End Sub

#Region "呈"

    ''' <summary>
    ''' Reloads the grid into ds1, and the radio pair picks the query: voided records when only the
    ''' void option is checked, the approved query when only the approved option is checked. Only
    ''' columns 0 and 1 stay visible, at a 30:70 width ratio. Columns 2–16 are hidden but the
    ''' row-click handler reads them by index, so the query's column order must match those indexes.
    ''' </summary>
    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing ''解決datagrid不能排序的問題
        ds1.Clear()

        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False
        控制表_dgv.RowTemplate.Height = 30  '每行高度

        ' The connection string is assigned only when conn is closed; an already open connection
        ' is reused as it is.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

        If 作廢的營運成本收支單_rb.Checked = True And 已核准的營運成本收支單_rb.Checked = False Then
            SQL_簽呈_控制表清單1()
        ElseIf 作廢的營運成本收支單_rb.Checked = False And 已核准的營運成本收支單_rb.Checked = True Then
            SQL_簽呈_控制表清單()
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
        控制表_dgv.Columns(15).Visible = False
        控制表_dgv.Columns(16).Visible = False
        控制表_dgv.PerformLayout()


    End Sub

    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        ' Header clicks arrive with row index -1 and are ignored.
        If e.RowIndex = -1 Then
        Else
            單號_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString
            ' Column 0 holds the date as year/month/day with the year 1911 lower than the
            ' Gregorian year, so 113/05/07 becomes 2024-05-07. A value that is not three numeric
            ' parts makes Integer.Parse or the DateTime constructor throw.
            Dim str As String = 控制表_dgv.Item(0, e.RowIndex).Value.ToString
            Dim parts As String() = str.Split("/"c)
            Dim year As Integer = Integer.Parse(parts(0)) + 1911
            Dim month As Integer = Integer.Parse(parts(1))
            Dim day As Integer = Integer.Parse(parts(2))
            Dim dateValue As New DateTime(year, month, day)
            選擇日期_dtp.Value = dateValue
            選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
            選擇日期_dtp.Format = DateTimePickerFormat.Custom


            檔案名稱_tb.Text = 控制表_dgv.Item(1, e.RowIndex).Value.ToString
            主旨_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
            說明_rtb.Text = 控制表_dgv.Item(4, e.RowIndex).Value.ToString
            擬辦_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
            開單人_tb.Text = 控制表_dgv.Item(15, e.RowIndex).Value.ToString
            標題_tb.Text = 控制表_dgv.Item(16, e.RowIndex).Value.ToString

            ' Columns 6–12 map to approver boxes 1–7 in order, and the print layout writes the
            ' boxes out in that same order.
            ComboBox1.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString
            ComboBox2.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
            ComboBox3.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
            ComboBox4.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
            ComboBox5.Text = 控制表_dgv.Item(10, e.RowIndex).Value.ToString
            ComboBox6.Text = 控制表_dgv.Item(11, e.RowIndex).Value.ToString
            ComboBox7.Text = 控制表_dgv.Item(12, e.RowIndex).Value.ToString


            ' A level "00" user gets every button whatever the record's state. For other users,
            ' column 14 true allows only print and new. Column 13 true with 14 false also allows
            ' void. Both false allows everything.
            If 登入人級別 <> "00" Then
                If 控制表_dgv.Item(14, e.RowIndex).Value = True Then   ''已核准
                    刪除_bt.Enabled = False
                    儲存_bt.Enabled = False
                    作廢_bt.Enabled = False
                    列印_bt.Enabled = True
                    新增_bt.Enabled = True
                ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = True And 控制表_dgv.Item(14, e.RowIndex).Value = False Then   ''已鎖定
                    刪除_bt.Enabled = False
                    儲存_bt.Enabled = False
                    作廢_bt.Enabled = True
                    列印_bt.Enabled = True
                    新增_bt.Enabled = True
                ElseIf 控制表_dgv.Item(13, e.RowIndex).Value = False And 控制表_dgv.Item(14, e.RowIndex).Value = False Then   ''未鎖定且未核准，可修改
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
        End If

    End Sub
    Private Sub 查詢_tb_Click(sender As Object, e As EventArgs) Handles 查詢_tb.Click
        ' PA56 holds the search text for this one refresh only and is cleared right after, so
        ' later refreshes run with it empty.
        PA56 = InputBox("請輸入要查詢的單號資料。", , )
        Call Set_清單1()
        PA56 = ""
    End Sub
#Region "呈_功能"

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click   '新增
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
        標題_tb.Text = ""

        ' The new number starts with the picker's date in shortened-year form: 2024-05-07 gives
        ' "1130507" here and "113/05/07" in PA1.
        Dim Dte As DateTime = 選擇日期_dtp.Value
        Dim yearsdiscount As Integer = Dte.Year - 1911
        Dim dates As String = String.Format("{0}{1:00}{2:00}", yearsdiscount, Dte.Month, Dte.Day)
        PA1 = String.Format("{0}/{1:00}/{2:00}", yearsdiscount, Dte.Month, Dte.Day) ''查詢資料庫用字串

        ' Tries suffixes in turn. 1–9 are zero-padded (113050701) and 10 and above are appended as
        ' they are (113050712, 1130507100). Setting a to 999 once no row is found ends the loop at
        ' Next and leaves the free number in 單號_tb. If every suffix is taken, the loop ends on
        ' suffix 999.
        For a As Integer = 1 To 999 Step 1 '新增KEY值
            Dim b As Integer = 0 + a
            If b < 10 Then
                單號_tb.Text = dates & "0" & b
            ElseIf b > 9 Then
                單號_tb.Text = dates & b
            End If
            conn.Close()
            ''先查詢資料庫裡面有沒有資料
            PA = 單號_tb.Text
            SQL_簽呈_查詢第一筆單號()
            ' A returned row means that number already exists, so the next suffix is tried.
            If dr.Read Then

            Else
                a = 999
                conn.Close()
            End If
            conn.Close()
        Next

        ' The row is inserted at once with the found number, which reserves it before the user
        ' fills in the fields. Only delete and save are then enabled.
        PA = 單號_tb.Text
        SQL_簽呈_新增一筆公函控制表()
        conn.Close()
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = False
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ' Deletes without a confirmation prompt, then blanks every field and reloads the grid.
        ' Only 新增 stays enabled until another row is picked.
        Call SQL_簽呈_控制表刪除()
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
        標題_tb.Text = ""
        ComboBox5.Text = ""
        ComboBox6.Text = ""
        ComboBox7.Text = ""
        Call Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = True

    End Sub

    Private Sub 儲存_bt_Click(sender As Object, e As EventArgs) Handles 儲存_bt.Click
        ' Only the record's author (開單人_tb equal to gUserName) or a level "00" user may save.
        If 開單人_tb.Text = gUserName Or 登入人級別 = "00" Then

            Dim cleanFileName As String = 檔案名稱_tb.Text

            ' Keeps only ASCII letters and digits, so "A-01 報告" becomes "A01". The stripped value
            ' goes back into the box before saving, and printing later uses it as the PDF file
            ' name.
            cleanFileName = System.Text.RegularExpressions.Regex.Replace(cleanFileName, "[^a-zA-Z0-9]", "")

            檔案名稱_tb.Text = cleanFileName

            SQL_簽呈_控制表修改()
            conn.Close()
            MsgBox("儲存成功!!")
            Call Set_清單1()
            ' For level "00" users the buttons are left as they were.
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
        ' After voiding, print is the only record button left enabled. 新增 is not touched here.
        SQL_簽呈_控制表作廢()
        conn.Close()
        MsgBox("作廢成功!!")
        Call Set_清單1()
        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = True

    End Sub

    ''' <summary>
    ''' Bound to Click rather than CheckedChanged. Both radios are set explicitly so exactly one is
    ''' checked, which Set_清單1 needs to pick a query.
    ''' </summary>
    Private Sub 作廢的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 作廢的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = True
        已核准的營運成本收支單_rb.Checked = False
        Call Set_清單1()
    End Sub

    Private Sub 已核准的營運成本收支單_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 已核准的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = False
        已核准的營運成本收支單_rb.Checked = True
        Call Set_清單1()
    End Sub

#End Region

#End Region

#Region "Tooltip"
    ''' <summary>
    ''' Tooltip text is assigned on every hover rather than once at load.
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
#End Region

    ''' <summary>
    ''' The three text boxes follow the chosen size. 說明_rtb's font is also what printing measures
    ''' lines with, so a larger size gives more, shorter lines in the PDF.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        主旨_tb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_rtb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        擬辦_tb.Font = New System.Drawing.Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub

#Region "Excel_呈"

    Private Sub 列印_bt_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        ' The lock helper runs before the sheet is built. The button states that follow match the
        ' locked branch of the row-click handler.
        SQL_簽呈_控制表鎖定()
        conn.Close()
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
        Call Set_清單1()

        ' Excel is started through COM, and the Finally below closes and releases it even when
        ' layout or export fails.
        xlApp = CreateObject("Excel.Application") '建立 Excel
        Dim filePath As String = ""
        Try
        xlApp.Visible = True    '呈現應用程式 Excel 的視窗
        xlApp.DisplayAlerts = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized       '視窗為最大
        xlBook = xlApp.Workbooks.Add()   '在 Excel App 增加活頁簿
        xlSheet = NewMethod(xlBook)
        xlBook.Activate() '設定為作用中的活頁簿
        xlSheet.Activate() '設定為作用中的工作表
        ' Row 1 holds the heading, the title in column 2 and the date in column 7 in
        ' shortened-year form without zero padding: 2024-05-07 gives 113年5月7日.
        xlSheet.Cells(1, 1) = "簽"
        xlSheet.Cells(1, 2) = 標題_tb.Text

        Dim Dte As DateTime = 選擇日期_dtp.Value
        Dim yearsdiscount As Integer = Dte.Year - 1911
        xlSheet.Cells(1, 7) = yearsdiscount & "年" & Dte.Month & "月" & Dte.Day & "日"


        xlSheet.Cells(2, 1) = "主旨："
        xlSheet.Cells(2, 2) = 主旨_tb.Text
        ' Subject, description lines and proposal are also written to column 9 or 10, a second
        ' copy beside the main text.
        xlSheet.Cells(2, 9) = 主旨_tb.Text

        xlSheet.Cells(3, 1) = "說明："
        Dim lines As New List(Of String)()
        Dim text As String = 說明_rtb.Text
        lines.Clear()

        Using g As Graphics = Me.CreateGraphics()


            Dim currentLine As String = ""
            ' Wraps the description for the sheet. A line feed ends the current line. Otherwise
            ' characters are appended until the width measured in 說明_rtb's font reaches 450
            ' pixels, and that line, including the character that crossed the limit, is stored.
            ' Consecutive line feeds keep empty entries.
            For Each ch As Char In text
                If ch = vbLf Then
                    lines.Add(currentLine)
                    currentLine = ""
                Else
                    currentLine &= ch
                    Dim currentWidth As Integer = TextRenderer.MeasureText(currentLine, 說明_rtb.Font).Width
                    If currentWidth >= 450 Then
                        lines.Add(currentLine)
                        currentLine = ""
                    End If
                End If
            Next

            ' Add the last line to the list
            If currentLine <> "" Then
                lines.Add(currentLine)
            End If

            ' Now 'lines' contains the split lines based on the width constraint
        End Using

        ' Each line is passed to 字串處理 and replaced with the value it leaves in 已處理字串.
        For a As Integer = 0 To lines.Count - 1
            字串處理(lines(a))
            lines(a) = 已處理字串
        Next

        ' N2 ends on the last description row, and every row below is placed relative to it. With
        ' three lines the description fills rows 3–5, 擬辦 goes on row 6, 敬陳/敬會 on row 7 and the
        ' approvers on row 8. When the description is empty this loop does not run and N2 stays
        ' on the 說明 row.
        N2 = 3
        ' Each wrapped line goes to column 2 and again to column 10 of the same row.
        For b As Integer = 0 To lines.Count - 1
            xlSheet.Cells(3 + b, 2) = lines(b)
            xlSheet.Cells(3 + b, 10) = lines(b)
            N2 = b + 3
        Next


        xlSheet.Cells(N2 + 1, 1) = "擬辦："
        xlSheet.Cells(N2 + 1, 2) = 擬辦_tb.Text
        xlSheet.Cells(N2 + 1, 9) = 擬辦_tb.Text

        xlSheet.Cells(N2 + 2, 1) = "敬陳"
        xlSheet.Cells(N2 + 2, 10) = "敬陳"
        xlSheet.Cells(N2 + 2, 4) = "敬會"

        ' Boxes 1–7 fill columns 1 and 3–8 of the row after 敬陳/敬會, and column 2 is skipped.
        xlSheet.Cells(N2 + 3, 1) = ComboBox1.Text
        xlSheet.Cells(N2 + 3, 3) = ComboBox2.Text
        xlSheet.Cells(N2 + 3, 4) = ComboBox3.Text
        xlSheet.Cells(N2 + 3, 5) = ComboBox4.Text
        xlSheet.Cells(N2 + 3, 6) = ComboBox5.Text
        xlSheet.Cells(N2 + 3, 7) = ComboBox6.Text
        xlSheet.Cells(N2 + 3, 8) = ComboBox7.Text
        xlSheet.Cells(N2 + 3, 10) = "常務總監"


        BB(xlApp, xlSheet)

        xlApp.Sheets(2).Delete

        ' Clearing the print area lets the export cover the sheet's used range instead of a fixed
        ' area.
        xlSheet.PageSetup.PrintArea = ""
        Dim folderPath As String = Path.Combine(Application.StartupPath, "pdf")
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        filePath = Path.Combine(folderPath, 檔案名稱_tb.Text + ".pdf")

        ' Only the first sheet is exported, to the pdf folder under the application's startup
        ' path, with document properties included.
        xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, filePath, Excel.XlFixedFormatQuality.xlQualityStandard, True)

        xlApp.Cells.Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        Finally
        ' Runs whether or not the export succeeded. The workbook is closed unsaved, Excel is told
        ' to quit, and the sheet, workbook and application references are released, children
        ' first. An exception from the Try still propagates after this and skips the file opening
        ' below.
        If xlBook IsNot Nothing Then xlBook.Close(SaveChanges:=False)  ''關閉EXCEL檔不儲存
        xlApp.Quit()
        If xlSheet IsNot Nothing Then Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then Marshal.ReleaseComObject(xlBook)
        Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing              ''釋放
        xlBook = Nothing
        xlApp = Nothing
        GC.Collect()
        End Try
        ''顯示指定檔案
        Try
            ' 定義 Chrome 瀏覽器的路徑
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"

            ' 檢查 Chrome 是否存在
            If File.Exists(chromePath) Then
                ' 使用 Chrome 開啟檔案
                Dim proc As New Process()
                ' The existence check uses a fixed install path, but the process is started by
                ' executable name. The PDF path is quoted so a path with spaces stays one
                ' argument.
                proc.StartInfo.FileName = "chrome"
                proc.StartInfo.Arguments = """" & filePath & """"
                proc.Start()
            Else
                ' 定義 Edge 瀏覽器的路徑
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"

                ' 檢查 Edge 是否存在
                If File.Exists(edgePath) Then
                    ' 使用 Edge 開啟檔案
                    Dim proc As New Process()
                    proc.StartInfo.FileName = "msedge"
                    proc.StartInfo.Arguments = """" & filePath & """"
                    proc.Start()
                Else
                    ' 如果 Chrome 或 Edge 都不存在，則使用預設瀏覽器開啟檔案
                    Process.Start(filePath)
                End If
            End If
        Catch ex As Exception
            MsgBox("以存檔至桌面 。" + vbCrLf + "檔案名稱：" + 檔案名稱_tb.Text + ".pdf")
        End Try

    End Sub
#End Region

End Class
End Namespace
