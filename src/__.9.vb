' Runs a form for a table of official letters. Clicking a grid row loads one letter into the edit
' boxes and decides which action buttons are enabled. The new, copy, save, void, delete and print
' buttons call SQL_公函_ routines, close conn afterwards and refresh the list with Set_清單1. Values
' pass through shared fields: PA holds the letter number, PA1 the ROC-calendar date as yyy/MM/dd,
' and PA56 a one-shot search keyword. New and copy probe candidate numbers for the picked date
' until one is free, then insert it; printing locks the record, lays the letter out in Excel,
' exports a PDF and opens it.
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Namespace RALSATEC
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects grid columns in a fixed order: 0 number, 1 date, 2 to 10 letter fields, 11 and 12
    ''' two flags that choose the button state, 13 mobile and 14 title. A click on the header row
    ''' (index -1) is ignored.
    ''' </summary>
    Private Sub 控制表_dgv_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        單號_tb.Text = 控制表_dgv.Item(0, e.RowIndex).Value.ToString '單號
        ' Column 1 holds an ROC-calendar date such as "112/10/08"; splitting on "/" and adding
        ' 1911 to the year gives 2023-10-08 for the picker. Text without three numeric parts makes
        ' Integer.Parse or the array index throw.
        Dim ss = 控制表_dgv.Item(1, e.RowIndex).Value.ToString
        Dim sArray As String()
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        sArray = ss.Split(New Char() {"/"c})
        year = Integer.Parse(sArray(0)) + 1911
        month = Integer.Parse(sArray(1))
        day = Integer.Parse(sArray(2))
        Dim selectedDate As New Date(year, month, day)
        選擇日期_dtp.Value = selectedDate
        選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        選擇日期_dtp.Format = DateTimePickerFormat.Custom
        承辦人_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString
        受文者_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
        速別_tb.Text = 控制表_dgv.Item(4, e.RowIndex).Value.ToString
        密等_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
        附件_tb.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString
        主旨_tb.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
        說明_tb.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
        說明_rtb.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
        正本_tb.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
        副本_tb.Text = 控制表_dgv.Item(10, e.RowIndex).Value.ToString
        手機_tb.Text = 控制表_dgv.Item(13, e.RowIndex).Value.ToString
        標題_tb.Text = 控制表_dgv.Item(14, e.RowIndex).Value.ToString
        ' Level "00" users get every button. For others the row's flags decide: column 12 true
        ' leaves only print and new, column 11 true with column 12 false adds void, and both false
        ' enables all five.
        If 登入人級別 <> "00" Then
            If 控制表_dgv.Item(12, e.RowIndex).Value = True Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = False
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(11, e.RowIndex).Value = True And 控制表_dgv.Item(12, e.RowIndex).Value = False Then
                刪除_bt.Enabled = False
                儲存_bt.Enabled = False
                作廢_bt.Enabled = True
                列印_bt.Enabled = True
                新增_bt.Enabled = True
            ElseIf 控制表_dgv.Item(11, e.RowIndex).Value = False And 控制表_dgv.Item(12, e.RowIndex).Value = False Then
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
    End Sub
    ''' <summary>
    ''' Copies the loaded letter as a new record: the other fields stay in the boxes, receiver and
    ''' original-copy recipients are cleared, and a fresh number for the picked date is generated
    ''' and inserted. Void, print and new stay off; saving turns them back on for non-"00" users.
    ''' </summary>
    Private Sub 複製_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 複製_bt.Click
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = False
        受文者_tb.Text = ""
        正本_tb.Text = ""
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        Dim 單號前綴 As String
        With 選擇日期_dtp
            ' Converts to the ROC year, so 2023-10-08 gives the prefix "1121008" and PA1
            ' "112/10/08".
            year = .Value.Year - 1911
            month = .Value.Month
            day = .Value.Day
            單號前綴 = String.Format("{0}{1:00}{2:00}", year, month, day)
            PA1 = String.Format("{0}/{1:00}/{2:00}", year, month, day)
        End With
        ' Probes numbers in order: pass 1 gives prefix & "01", pass 12 gives prefix & "12" and
        ' pass 100 gives prefix & "100". A row from the lookup means the number is taken, so the
        ' loop goes on. Setting i to 999 ends the loop because Next then moves i past the bound,
        ' and 單號_tb keeps the first free number.
        For i As Integer = 1 To 999
            Dim num As Integer = 0 + i
            If num < 10 Then
                單號_tb.Text = 單號前綴 & "0" & num
            ElseIf num > 9 Then
                單號_tb.Text = 單號前綴 & num
            End If
            ' Closes the connection before each lookup, so every pass starts from a closed
            ' connection whatever the previous pass left open.
            conn.Close()
            PA = 單號_tb.Text
            SQL_公函_查詢第一筆單號()
            If dr.Read() = True Then
            Else
                i = 999
                conn.Close()
            End If
            conn.Close()
        Next
        ' Reloads PA from the box so the insert uses the number now displayed.
        PA = 單號_tb.Text
        SQL_公函_新增一筆公函控制表()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Starts a blank letter. It clears the fields, fills in the logged-in user as handler and a
    ''' default title built from the company name, then reserves the next free number for the picked
    ''' date by inserting it at once.
    ''' </summary>
    Private Sub 新增_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增_bt.Click
        單號_tb.Text = ""
        承辦人_tb.Text = gUserName
        手機_tb.Text = ""
        受文者_tb.Text = ""
        速別_tb.Text = ""
        密等_tb.Text = ""
        主旨_tb.Text = ""
        說明_tb.Text = ""
        說明_rtb.Text = ""
        正本_tb.Text = ""
        副本_tb.Text = ""
        附件_tb.Text = ""
        標題_tb.Text = 公司名稱.Text & "管理委員會"
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        Dim 單號前綴 As String
        With 選擇日期_dtp
            year = .Value.Year - 1911
            month = .Value.Month
            day = .Value.Day
            單號前綴 = String.Format("{0}{1:00}{2:00}", year, month, day)
            PA1 = String.Format("{0}/{1:00}/{2:00}", year, month, day)
        End With
        ' Uses the same probe as the copy handler: if 112100801 and 112100802 exist, the lookup
        ' for 112100803 returns no row and that number is kept.
        For i As Integer = 1 To 999
            Dim num As Integer = 0 + i
            If num < 10 Then
                單號_tb.Text = 單號前綴 & "0" & num
            ElseIf num > 9 Then
                單號_tb.Text = 單號前綴 & num
            End If
            conn.Close()
            PA = 單號_tb.Text
            SQL_公函_查詢第一筆單號()
            If dr.Read() = True Then
            Else
                i = 999
                conn.Close()
            End If
            conn.Close()
        Next
        PA = 單號_tb.Text
        SQL_公函_新增一筆公函控制表()
        conn.Close()
        刪除_bt.Enabled = True
        儲存_bt.Enabled = True
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
        新增_bt.Enabled = False
    End Sub
    ''' <summary>
    ''' Deletes the current record, clears the boxes (title and date are kept) and refreshes the
    ''' list. Non-"00" users are left with only the new button until they click another row.
    ''' </summary>
    Private Sub 刪除_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除_bt.Click
        SQL_公函_控制表刪除()
        conn.Close()
        MsgBox("刪除成功!!")
        單號_tb.Text = ""
        承辦人_tb.Text = ""
        手機_tb.Text = ""
        受文者_tb.Text = ""
        速別_tb.Text = ""
        密等_tb.Text = ""
        主旨_tb.Text = ""
        說明_tb.Text = ""
        說明_rtb.Text = ""
        正本_tb.Text = ""
        副本_tb.Text = ""
        附件_tb.Text = ""
        Set_清單1()
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = False
            列印_bt.Enabled = False
            新增_bt.Enabled = True
        End If
    End Sub
    Private Sub 儲存_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 儲存_bt.Click
        ' Only the handler named on the letter or a level "00" user may save. PA1 is rebuilt from
        ' the picker so the update call sees the date now chosen.
        If 承辦人_tb.Text = gUserName Or 登入人級別 = "00" Then
            Dim year As Integer
            Dim month As Integer
            Dim day As Integer
            With 選擇日期_dtp
                year = .Value.Year - 1911
                month = .Value.Month
                day = .Value.Day
                PA1 = String.Format("{0}/{1:00}/{2:00}", year, month, day)
            End With
            SQL_公函_控制表修改()
            conn.Close()
            MsgBox("儲存成功!!")
            Set_清單1()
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
    ''' Voids the current record. For non-"00" users it leaves only print and new enabled, the same
    ''' state a row with column 12 true gives on click.
    ''' </summary>
    Private Sub 作廢_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 作廢_bt.Click
        SQL_公函_控制表作廢()
        conn.Close()
        MsgBox("作廢成功!!")
        Set_清單1()
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = False
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Despite its name this handler runs on Click. The two radio buttons are kept mutually
    ''' exclusive by hand before the list is rebuilt.
    ''' </summary>
    Private Sub 作廢的營運成本收支單_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 作廢的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = True
        已核准的營運成本收支單_rb.Checked = False
        Set_清單1()
    End Sub
    Private Sub 已核准的營運成本收支單_rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 已核准的營運成本收支單_rb.Click
        作廢的營運成本收支單_rb.Checked = False
        已核准的營運成本收支單_rb.Checked = True
        Set_清單1()
    End Sub
    ''' <summary>
    ''' Applies the spinner value as the point size of the letter's text boxes, creating a new Font
    ''' for each box.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 字體_NUD.ValueChanged
        受文者_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        速別_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        密等_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        主旨_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        說明_rtb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        正本_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        副本_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        附件_tb.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub
    Private Sub 查詢_tb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查詢_tb.Click
        ' PA56 holds the keyword only for this one Set_清單1 call and is cleared afterwards, so
        ' later refreshes do not see it.
        PA56 = InputBox("請輸入要查詢的單號資料。")
        Set_清單1()
        PA56 = ""
    End Sub
    ''' <summary>
    ''' Tooltips are set each time the pointer enters a button; the print button's text names PDF
    ''' export, which is what its click handler produces.
    ''' </summary>
    Private Sub 複製_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 複製_bt.MouseEnter
        ToolTip1.SetToolTip(Me.複製_bt, "複製文件")
    End Sub
    Private Sub 確縮放_tb_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 縮放_tb.MouseEnter
        ToolTip1.SetToolTip(Me.縮放_tb, "主旨縮放")
    End Sub
    Private Sub 查詢_tb_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 查詢_tb.MouseEnter
        ToolTip1.SetToolTip(Me.查詢_tb, "關鍵字搜尋")
    End Sub
    Private Sub 新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(Me.新增_bt, "新增")
    End Sub
    Private Sub 確認新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 儲存_bt.MouseEnter
        ToolTip1.SetToolTip(Me.儲存_bt, "儲存")
    End Sub
    Private Sub 修改_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 作廢_bt.MouseEnter
        ToolTip1.SetToolTip(Me.作廢_bt, "作廢")
    End Sub
    Private Sub 刪除_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(Me.刪除_bt, "刪除")
    End Sub
    Private Sub 匯出EXCEL_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 列印_bt.MouseEnter
        ToolTip1.SetToolTip(Me.列印_bt, "匯出PDF")
    End Sub
    ''' <summary>
    ''' Draws a QR code into a new bitmap the size of the picture box, then opens the print dialog.
    ''' Printing happens only when the user confirms, and PrintPageHandler draws the page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        QRCode2_pb.Image = Nothing 'PictureBox 的地方按照你自己的設定
        QRCode2_pb.Image = New Bitmap(QRCode2_pb.Width, QRCode2_pb.Height) 'PictureBox 的地方按照你自己的設定
        Dim G As Graphics = Graphics.FromImage(QRCode2_pb.Image)
        QRCODE.Type = 4
        QRCODE.QRQuitZone = 0
        QRCODE.QRWriteBar("http://203.0.113.10:8080/scada/index2.html", 1.0F, 1.0F, 2, G)
        QRCode2_pb.SizeMode = PictureBoxSizeMode.Zoom
        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf PrintPageHandler
        Dim ppv As New PrintDialog
        ppv.Document = pd
        If ppv.ShowDialog = DialogResult.OK Then
            pd.Print()
        End If
    End Sub
    Private Sub PrintPageHandler(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim articlefont As New Font("標楷體", 18)
        Dim articlefont1 As New Font("標楷體", 14)
        Dim articlebrush As SolidBrush = New SolidBrush(Color.Black)
        Dim 受文者 As String = "林小華"
        Dim 發文者 As String = "林小華"
        Dim 年 As String = "112"
        Dim 月 As String = "10"
        Dim 日 As String = "08"
        Dim 說明 As String = "明細如下"
        Dim 小寫金額 As String = "玖仟玖佰元整"
        Dim 機關全銜_tb As String = "林小華(闔家人等)"
        Dim 光明燈 As String = "光明燈*3"
        Dim 太歲燈 As String = "太歲燈*3"
        Dim 智慧燈 As String = "智慧燈*3"
        Dim 財利燈 As String = "財利燈*3"
        Dim 姻緣燈 As String = "姻緣燈*3"
        Dim 延壽燈 As String = "延壽燈*3"
        Dim 解厄燈 As String = "解厄燈*3"
        e.Graphics.DrawString(說明, articlefont, articlebrush, 370, 75)
        e.Graphics.DrawString(機關全銜_tb, articlefont, articlebrush, 0, 230)
        e.Graphics.DrawString(光明燈, articlefont1, articlebrush, 0, 275)
        e.Graphics.DrawString(太歲燈, articlefont1, articlebrush, 0, 300)
        e.Graphics.DrawString(智慧燈, articlefont1, articlebrush, 0, 325)
        e.Graphics.DrawString(財利燈, articlefont1, articlebrush, 0, 350)
        e.Graphics.DrawString(姻緣燈, articlefont1, articlebrush, 0, 375)
        e.Graphics.DrawString(延壽燈, articlefont1, articlebrush, 0, 400)
        e.Graphics.DrawString(解厄燈, articlefont1, articlebrush, 0, 425)
        e.Graphics.DrawString(小寫金額, articlefont, articlebrush, 70, 125)
        e.Graphics.DrawString(受文者, articlefont, articlebrush, 380, 380)
        e.Graphics.DrawString(發文者, articlefont, articlebrush, 350, 430)
        e.Graphics.DrawString(年, articlefont, articlebrush, 140, 485)
        e.Graphics.DrawString(月, articlefont, articlebrush, 300, 485)
        e.Graphics.DrawString(日, articlefont, articlebrush, 440, 485)

        ' Reads the bitmap drawn by Button1_Click, so the page relies on that handler having
        ' filled the picture box first.
        Dim image_1 As Image = QRCode2_pb.Image  'PictureBox 的地方按照你自己的設定
        e.Graphics.DrawImage(image_1, 520, 5)

        e.HasMorePages = False
    End Sub 'QRC列印功能
    ''' <summary>
    ''' Locks the record and refreshes the list first, then builds the letter on a new Excel sheet,
    ''' exports it to PDF and opens the file. Column 11 of the sheet repeats most of the values
    ''' written in the layout columns.
    ''' </summary>
    Private Sub 列印_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 列印_bt.Click
        Dim 簡化說明 As List(Of String) '折行
        Dim TextBox_Text As String '折行 
        SQL_公函_控制表鎖定()
        conn.Close()
        If 登入人級別 <> "00" Then
            刪除_bt.Enabled = False
            儲存_bt.Enabled = False
            作廢_bt.Enabled = True
            列印_bt.Enabled = True
            新增_bt.Enabled = True
        End If
        Set_清單1()
        ' xlApp, xlBook and xlSheet are fields. The Finally block below closes and releases them
        ' even when building or exporting fails.
        xlApp = CreateObject("Excel.Application")
        Dim pdfPath As String = ""
        Try
        xlApp.Visible = True
        xlApp.DisplayAlerts = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        xlBook = xlApp.Workbooks.Add
        xlSheet = NewMethod(xlBook)
        xlBook.Activate()
        xlSheet.Activate()

        ' Rows 1 to 4 hold the title and the sender block in columns 7 to 10; the mobile cells are
        ' written only when a number was entered.
        xlSheet.Cells(1, 1) = 標題_tb.Text & "   函"
        xlSheet.Cells(2, 7) = "機關地址："
        xlSheet.Cells(2, 8) = 地址.Text
        xlSheet.Cells(3, 7) = "電    話："
        xlSheet.Cells(3, 8) = 電話.Text
        xlSheet.Cells(3, 9) = "傳    真："
        xlSheet.Cells(3, 10) = 傳真.Text
        xlSheet.Cells(4, 7) = "承 辦 人："
        xlSheet.Cells(4, 8) = 承辦人_tb.Text
        If 手機_tb.Text <> "" Then
            xlSheet.Cells(4, 9) = "手    機："
            ' The leading apostrophe makes Excel store the mobile number as text, so leading zeros
            ' are kept.
            xlSheet.Cells(4, 10) = "'" & 手機_tb.Text
        End If
        xlSheet.Cells(5, 1) = "受文者："
        xlSheet.Cells(5, 5) = 受文者_tb.Text
        xlSheet.Cells(5, 11) = 受文者_tb.Text
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        With 選擇日期_dtp
            year = .Value.Year - 1911
            month = .Value.Month
            day = .Value.Day
            xlSheet.Cells(6, 1) = "發文日期："
            ' The date is written without zero padding, for example 中華民國112年10月8日, unlike the
            ' padded number prefix.
            xlSheet.Cells(6, 4) = "中華民國" & year & "年" & month & "月" & day & "日"
        End With
        xlSheet.Cells(7, 1) = "發文字號："
        ' The document number reads as short name & "字第 " & number & " 號", for example with number
        ' 112100801.
        xlSheet.Cells(7, 4) = 簡稱.Text & "字第 " & 單號_tb.Text & " 號"
        xlSheet.Cells(8, 1) = "速別："
        xlSheet.Cells(8, 2) = 速別_tb.Text
        xlSheet.Cells(8, 11) = 速別_tb.Text
        xlSheet.Cells(9, 1) = "密等及解密條件："
        xlSheet.Cells(9, 6) = 密等_tb.Text
        xlSheet.Cells(9, 11) = 密等_tb.Text
        xlSheet.Cells(10, 1) = "附件："
        xlSheet.Cells(10, 2) = 附件_tb.Text
        xlSheet.Cells(10, 11) = 附件_tb.Text
        xlSheet.Cells(11, 1) = "主旨："
        xlSheet.Cells(11, 3) = 主旨_tb.Text
        xlSheet.Cells(11, 11) = 主旨_tb.Text
        ' Wraps the description before export: characters are added to a line until its measured
        ' width in the rich text box font reaches 450 pixels, and each line feed also ends a line.
        ' A 1000-pixel paragraph becomes lines of roughly 450, 450 and 100 pixels.
        If 說明_rtb.Text <> "" Then
            簡化說明 = New List(Of String) '折行
            TextBox_Text = 說明_rtb.Text '折行
            簡化說明.Clear() '折行
            Using g As Graphics = Me.CreateGraphics '折行
                Dim line As String = ""
                For Each c As Char In TextBox_Text '折行
                    ' A line feed ends the current line even if it is empty, so blank paragraphs
                    ' keep an empty row.
                    If c = vbLf Then '文字儲存格式改為換行符號(vblf) '折行
                        簡化說明.Add(line) '折行
                        line = ""
                    Else
                        line &= c '折行
                        Dim sizef As Integer = TextRenderer.MeasureText(line, 說明_rtb.Font).Width
                        If sizef >= 450 Then '折行
                            簡化說明.Add(line) '折行
                            line = "" '折行
                        End If
                    End If
                Next '折行
                ' Flushes the last partial line, which has no line feed after it.
                If line <> "" Then 簡化說明.Add(line) '折行
            End Using '折行
            ' Each wrapped line is passed to TorridorProc.字串處理, and the result is read back from
            ' the shared 已處理字串 field.
            For i = 0 To 簡化說明.Count - 1 '折行
                TorridorProc.字串處理(簡化說明(i)) '折行
                簡化說明(i) = 已處理字串 '折行
            Next
            xlSheet.Cells(12, 1) = "說明："
            ' Writes the lines from row 12 down, and N2 ends as the last row used. With three
            ' lines, rows 12 to 14 hold the text and the 正本 and 副本 rows land on 15 and 16.
            For i = 0 To 簡化說明.Count - 1
                xlSheet.Cells(12 + i, 3) = 簡化說明(i)
                xlSheet.Cells(12 + i, 11) = 簡化說明(i)
                N2 = i + 12
            Next
            xlSheet.Cells(N2 + 1, 1) = "正本："
            xlSheet.Cells(N2 + 1, 2) = 正本_tb.Text
            xlSheet.Cells(N2 + 1, 11) = 正本_tb.Text
            xlSheet.Cells(N2 + 2, 1) = "副本："
            xlSheet.Cells(N2 + 2, 2) = 副本_tb.Text
            xlSheet.Cells(N2 + 2, 11) = 副本_tb.Text
        Else
            ' Without a description the recipient rows move up to 12 and 13.
            xlSheet.Cells(12, 1) = "正本："
            xlSheet.Cells(12, 2) = 正本_tb.Text
            xlSheet.Cells(12, 11) = 正本_tb.Text
            xlSheet.Cells(13, 1) = "副本："
            xlSheet.Cells(13, 2) = 副本_tb.Text
            xlSheet.Cells(13, 11) = 副本_tb.Text
        End If
        BB(xlApp, xlSheet)

        '--單獨印--------
        xlApp.Sheets(2).Delete
        ' Clearing PrintArea makes the export cover the sheet's whole used range.
        xlSheet.PageSetup.PrintArea = ""

        ' Saves PDFs in a pdf folder beside the executable, created on first use and named after
        ' the letter number, for example 112100801-公函.pdf.
        Dim sSaveDirectory As String = System.IO.Path.Combine(Application.StartupPath, "pdf") '改成指定位置 
        If IO.Directory.Exists(sSaveDirectory) = False Then
            IO.Directory.CreateDirectory(sSaveDirectory)
        End If
        pdfPath = System.IO.Path.Combine(sSaveDirectory, 單號_tb.Text & "-公函.pdf") '指定檔案名稱


        ' Exports only the first sheet, at standard quality.
        xlBook.Sheets(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, pdfPath, Excel.XlFixedFormatQuality.xlQualityStandard, True)
        xlApp.Cells.Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized


        Finally
        ' Closes the workbook without saving, quits Excel and releases each COM reference. The
        ' forced collection then lets the Excel process exit without lingering references keeping
        ' it alive.
        If xlBook IsNot Nothing Then xlBook.Close(False)

        xlApp.Quit()
        If xlSheet IsNot Nothing Then Runtime.InteropServices.Marshal.ReleaseComObject(xlSheet)
        If xlBook IsNot Nothing Then Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
        Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
        GC.Collect()
        End Try
        ' Opens the PDF in the first browser whose executable exists at the checked install path,
        ' otherwise in the default PDF viewer. The path is quoted so spaces in the startup folder
        ' stay one argument.
        Try
            ' 指定Google Chrome的安裝路徑
            Dim chromePath As String = "C:\Program Files\Google\Chrome\Application\chrome.exe"

            If IO.File.Exists(chromePath) Then
                ' 使用Google Chrome打開檔案
                Dim chromeProcess As New Process()
                chromeProcess.StartInfo.FileName = "chrome"
                chromeProcess.StartInfo.Arguments = """" & pdfPath & """"
                chromeProcess.Start()
            Else
                ' 指定Microsoft Edge的安裝路徑
                Dim edgePath As String = "C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe"

                If IO.File.Exists(edgePath) Then
                    ' 使用Microsoft Edge打開檔案
                    Dim edgeProcess As New Process()
                    edgeProcess.StartInfo.FileName = "msedge"
                    edgeProcess.StartInfo.Arguments = """" & pdfPath & """"
                    edgeProcess.Start()
                Else
                    ' 使用系統預設的PDF閱讀器打開檔案
                    Process.Start(pdfPath)
                End If
            End If
        Catch ex As Exception
            ' If starting a viewer fails, the handler only shows a message with the file name.
            MsgBox("以存檔至桌面 。" & vbNewLine & "檔案名稱：" & 單號_tb.Text & "-公函.pdf")
        End Try

    End Sub


End Class
End Namespace
