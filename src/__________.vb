' Lists income and expense slips for a chosen date range, shown as detail, per-slip, per-date and
' financial-summary grids, with per-currency totals in summary mode. Date buttons and check boxes
' set the start and end pickers, either as a calendar month or as a 26th-to-25th accounting
' period, and then reload the grids through the Set_ methods before 彙總計算 totals the summary grid.
' Each date picker change also reloads grids through its ValueChanged handler, so every step that
' moves a date triggers a reload. SQL_ helpers are followed by loops over dr.Read and must end
' with conn.Close. Mouse-up handlers sum the selected amount cells into the parent form's status
' label.
Imports System.IO

Namespace RALSATEC
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In accounting-month mode the range runs from the 26th of the month before the end date to
    ''' the 25th of the end date's month; otherwise it runs from the 1st to the last day of the end
    ''' date's month. Left(...,8) keeps "yyyy/MM/" so a day can be appended. Each assignment fires a
    ''' ValueChanged reload.
    ''' </summary>
    Sub 日期格式()
        If 會計月_ch.Checked = True Then
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP
            開始日期_dtp.Value = 結束日期_dtp.Value.AddMonths(-1)
            ' The start date is rebuilt from the end date minus one month, so an end date in month
            ' M gives a start on the 26th of month M-1 and an end on the 25th of M.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "26"
            開始日期_dtp.Value = DTP
            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "25"
            結束日期_dtp.Value = DTP
        Else
            開始日期_dtp.Value = 結束日期_dtp.Value

            ' For an end date on the 15th of a 30-day month, the start becomes the 1st, and the
            ' end becomes the 1st plus one month minus one day, which is the 30th.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP

            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            結束日期_dtp.Value = DTP
            結束日期_dtp.Value = 結束日期_dtp.Value.AddMonths(1)
            結束日期_dtp.Value = 結束日期_dtp.Value.AddDays(-1)
        End If
    End Sub
    ''' <summary>
    ''' "全部" is always the first item, followed by one item per row returned by the query, in query
    ''' order.
    ''' </summary>
    Sub 載入公司編號cb()
        SQL_公司編號_下拉清單()
        公司編號_cb.Items.Clear()
        公司編號_cb.Items.Add("全部")
        While dr.Read
            公司編號_cb.Items.Add(dr("公司編號"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' The form opens maximized inside the RALSATEC MDI container, with the range first set from
    ''' the 1st of this month to today and then reshaped by 日期格式 according to the month mode.
    ''' </summary>
    Private Sub 營運成本收支單一覽表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        載入公司編號cb()
        DTP = Microsoft.VisualBasic.Left(Format(Today, "yyyy/MM/dd"), 8) + "01"
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = Today
        支付單列印成EXCEL.Enabled = False
        日期格式()
        明細_rb.Checked = True
        財務彙總_天_dgv.Visible = False
        ' The company picker and its label stay visible only when 全域變數.公司 is True.
        If 全域變數.公司 = True Then
        Else
            公司編號_lb.Visible = False
            公司編號_cb.Visible = False
        End If
        SQL_讀取公司名稱()
        ' Only the first returned row supplies the company name, and with no rows the label keeps
        ' its designer text.
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()
    End Sub

    Private Sub 財務彙總_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 財務彙總_dgv.MouseUp
        Dim 合計 As Double = 0
        ' 已超出 latches once the first selected cell falls outside columns 4–7. Only a new
        ' single-cell selection clears it, and while it is set the total shows 0.
        If 財務彙總_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If
        If 財務彙總_dgv.SelectedCells.Count > 0 Then
            ' SelectedCells(0) picks the branch, and only cells in columns 4–7 are added to the sum.
            If (財務彙總_dgv.SelectedCells(0).ColumnIndex >= 4 And 財務彙總_dgv.SelectedCells(0).ColumnIndex <= 7) Then
                If Not 已超出 Then
                    For i As Integer = 0 To 財務彙總_dgv.SelectedCells.Count - 1
                        ' Val turns blank or non-numeric cells into 0. For example, selecting
                        ' amounts 1200 and 300 in columns 5 and 6 shows "合計 : 1,500".
                        If 財務彙總_dgv.SelectedCells(i).ColumnIndex >= 4 And 財務彙總_dgv.SelectedCells(i).ColumnIndex <= 7 Then 合計 += Val(財務彙總_dgv.Rows(財務彙總_dgv.SelectedCells(i).RowIndex).Cells(財務彙總_dgv.SelectedCells(i).ColumnIndex).Value)
                    Next
                    RALSATEC.合計_TSSL.Text = "合計 : " & Format(合計, "#,##0")
                Else
                    RALSATEC.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            Else
                已超出 = True
                RALSATEC.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same summing and latch rules as 財務彙總_dgv_MouseUp, applied to the detail grid and sharing the
    ''' same 已超出 flag.
    ''' </summary>
    Private Sub 明細_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 明細_dgv.MouseUp
        Dim 合計 As Double = 0
        If 明細_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If
        If 明細_dgv.SelectedCells.Count > 0 Then
            If (明細_dgv.SelectedCells(0).ColumnIndex >= 4 And 明細_dgv.SelectedCells(0).ColumnIndex <= 7) Then
                If Not 已超出 Then
                    For i As Integer = 0 To 明細_dgv.SelectedCells.Count - 1
                        If 明細_dgv.SelectedCells(i).ColumnIndex >= 4 And 明細_dgv.SelectedCells(i).ColumnIndex <= 7 Then 合計 += Val(明細_dgv.Rows(明細_dgv.SelectedCells(i).RowIndex).Cells(明細_dgv.SelectedCells(i).ColumnIndex).Value)
                    Next
                    RALSATEC.合計_TSSL.Text = "合計 : " & Format(合計, "#,##0")
                Else
                    RALSATEC.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            Else
                已超出 = True
                RALSATEC.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
            End If
        End If
    End Sub
    Private Sub 財務彙總_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 財務彙總_dgv.CellClick
        ' Header clicks report row -1 and are ignored, so the column reads below never see a
        ' negative row.
        If e.RowIndex = -1 Then Exit Sub
        ' Column 3 of the clicked row is kept in PA56 before the expense list reloads, and boo1 is
        ' cleared first.
        PA56 = 財務彙總_dgv.Item(3, e.RowIndex).Value.ToString
        boo1 = False
        支付單列印成EXCEL.Enabled = True
        Set_費用清單()
    End Sub
    ''' <summary>
    ''' Copies the clicked slip's columns into the editing controls. Setting 圖片編碼_tb fires its
    ''' TextChanged handler, which loads the signature image.
    ''' </summary>
    Private Sub 單據彙總_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 單據彙總_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub

        收支單號_tb.Text = 單據彙總_dgv.Item(0, e.RowIndex).Value.ToString
        驗證碼_tb.Text = 單據彙總_dgv.Item(6, e.RowIndex).Value.ToString
        申請人_tb.Text = 單據彙總_dgv.Item(1, e.RowIndex).Value.ToString
        申請日期_dtp.Value = 單據彙總_dgv.Item(2, e.RowIndex).Value.ToString
        審核人_tb.Text = 單據彙總_dgv.Item(3, e.RowIndex).Value.ToString
        圖片編碼_tb.Text = 單據彙總_dgv.Item(5, e.RowIndex).Value.ToString
        ' An empty review date (column 4) falls back to the application date in column 2.
        If 單據彙總_dgv.Item(4, e.RowIndex).Value.ToString = "" Then
            審核日期_dtp.Value = 單據彙總_dgv.Item(2, e.RowIndex).Value.ToString
        Else
            審核日期_dtp.Value = 單據彙總_dgv.Item(4, e.RowIndex).Value.ToString
        End If


        Set_費用清單()
    End Sub

    Private Sub 明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick

    End Sub

    ''' <summary>
    ''' Unlike the summary-grid click, this sets both boo1 and boo before reloading.
    ''' </summary>
    Private Sub 日期彙總_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 日期彙總_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        boo1 = True
        boo = True
        支付單列印成EXCEL.Enabled = True
        ' With floating dates on, the end date follows the clicked date, which also fires
        ' 結束日期_dtp_ValueChanged and reloads 清單1 and 清單2 before the explicit reloads below.
        If 日期浮動_cb.Checked Then
            結束日期_dtp.Value = 日期彙總_dgv.Item(0, e.RowIndex).Value.ToString
        End If
        申請日期_dtp.Value = 日期彙總_dgv.Item(0, e.RowIndex).Value.ToString
        Set_費用清單()
        Set_清單3()
        Set_清單2()
        ' After the per-slip grid reloads, its first row supplies the image code, so the signature
        ' shown belongs to that row.
        If 單據彙總_dgv.Rows.Count > 0 Then
            圖片編碼_tb.Text = 單據彙總_dgv.Item(5, 0).Value.ToString
        End If
        憑證張數_tb.Text = ""
    End Sub

    ''' <summary>
    ''' Draws a blue separator under a row whose column 2 differs from the next row's, giving one
    ''' line per group. The Using block disposes the pens on every Exit Sub.
    ''' </summary>
    Private Sub 單據彙總_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 單據彙總_dgv.RowPostPaint
        Using given As New Pen(Color.Blue, 2), whatdate As New Pen(Color.Red, 2), [single] As New Pen(Color.Green, 2)
        ' The last row has no next row to compare, so it returns before Item(..., e.RowIndex + 1)
        ' would run past the end.
        If e.RowIndex = 單據彙總_dgv.Rows.Count - 1 Then
            Exit Sub
        End If
        If (單據彙總_dgv.Item(2, e.RowIndex).Value.ToString <> 單據彙總_dgv.Item(2, e.RowIndex + 1).Value.ToString) Then
            ' The line starts after the row headers when they are shown. It ends at the total
            ' visible column width minus the horizontal scroll offset, so it follows the scrolled
            ' view.
            Dim lineX As Integer = IIf(Me.單據彙總_dgv.RowHeadersVisible, Me.單據彙總_dgv.RowHeadersWidth, 0)
            Dim lineY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = lineX + Me.單據彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.單據彙總_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(given, lineX, lineY, width, lineY) 'DrawLine
            Exit Sub
        End If
        End Using

    End Sub

    Private Sub 財務彙總_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 財務彙總_dgv.RowPostPaint
        Using given As New Pen(Color.Blue, 2), whatdate As New Pen(Color.Red, 2), [single] As New Pen(Color.Green, 2)
        If e.RowIndex = 財務彙總_dgv.Rows.Count - 1 Then
            Exit Sub
        End If
        ' Priority order: a change in column 0 draws blue, else a change in column 8 draws green,
        ' else a change in column 1 draws red. At most one line is drawn per row.
        If (財務彙總_dgv.Item(0, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(0, e.RowIndex + 1).Value.ToString) Then
            Dim lineX As Integer = IIf(Me.財務彙總_dgv.RowHeadersVisible, Me.財務彙總_dgv.RowHeadersWidth, 0)
            Dim lineY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = lineX + Me.財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.財務彙總_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(given, lineX, lineY, width, lineY) 'DrawLine
            Exit Sub
        Else
            If (財務彙總_dgv.Item(8, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(8, e.RowIndex + 1).Value.ToString) Then
                Dim lineX As Integer = IIf(Me.財務彙總_dgv.RowHeadersVisible, Me.財務彙總_dgv.RowHeadersWidth, 0)
                Dim lineY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = lineX + Me.財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.財務彙總_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine([single], lineX, lineY, width, lineY) 'DrawLine
                Exit Sub
            Else
                If (財務彙總_dgv.Item(1, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(1, e.RowIndex + 1).Value.ToString) Then
                    Dim lineX As Integer = IIf(Me.財務彙總_dgv.RowHeadersVisible, Me.財務彙總_dgv.RowHeadersWidth, 0)
                    Dim lineY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                    Dim width As Integer = lineX + Me.財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.財務彙總_dgv.HorizontalScrollingOffset
                    e.Graphics.DrawLine(whatdate, lineX, lineY, width, lineY) 'DrawLine
                    Exit Sub
                End If
            End If
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Bound to Click. Unchecking floating dates resets the range by clicking 當月_bt; checking does
    ''' nothing further here.
    ''' </summary>
    Private Sub 日期浮動_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 日期浮動_cb.Click
        If 日期浮動_cb.Checked = False Then
            日期浮動_cb.Checked = False
            當月_bt.PerformClick()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The three tax check boxes act as one choice group. The clicked box is forced on and the
    ''' others off before every list reloads.
    ''' </summary>
    Private Sub 全部_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 全部_ch.Click
        全部_ch.Checked = True
        含稅_ch.Checked = False
        非稅_ch.Checked = False
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub

    Private Sub 含稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 含稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = True
        非稅_ch.Checked = False
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub
    Private Sub 非稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 非稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = False
        非稅_ch.Checked = True
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub

    ''' <summary>
    ''' Floating dates are turned off before the pickers change, so each ValueChanged takes the
    ''' branch that also runs Set_清單. The range is today to today.
    ''' </summary>
    Private Sub 當日_bt_Click(sender As Object, e As EventArgs) Handles 當日_bt.Click
        中間日期_dtp.Value = Today
        日期浮動_cb.Checked = False
        DTP = Format(Today, "yyyy/MM/dd")
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = DTP
        boo = False
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub
    ''' <summary>
    ''' The range is the 1st of this month up to today, not the full month, and 日期格式 is not applied,
    ''' so the accounting-month setting is ignored here.
    ''' </summary>
    Private Sub 當月_bt_Click(sender As Object, e As EventArgs) Handles 當月_bt.Click
        中間日期_dtp.Value = Today
        日期浮動_cb.Checked = False
        DTP = Microsoft.VisualBasic.Left(Format(Today, "yyyy/MM/dd"), 8) + "01"
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = Today
        boo = False
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub
    ''' <summary>
    ''' Does nothing unless summary mode is selected. The text boxes are zeroed and then used as
    ''' running accumulators over every row of 財務彙總_dgv, keyed by the 幣別 cell.
    ''' </summary>
    Sub 彙總計算()
        If 明細_rb.Checked = False And 彙總_rb.Checked = True Then
            支付單列印成EXCEL.Enabled = False
            台幣現金_tb.Text = "0"
            台幣支出_tb.Text = "0"
            台幣現金餘額_tb.Text = "0"
            台幣零用金_tb.Text = "0"
            台幣支票_tb.Text = "0"
            人民幣零用金_tb.Text = "0"
            人民幣支票_tb.Text = "0"
            人民幣現金_tb.Text = "0"
            人民幣支出_tb.Text = "0"
            人民幣現金餘額_tb.Text = "0"
            For i As Integer = 0 To 財務彙總_dgv.Rows.Count - 1
                If 財務彙總_dgv.Rows(i).Cells("幣別").Value = "台幣現金" Then
                    台幣現金_tb.Text = Val(台幣現金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("收入").Value
                    台幣支出_tb.Text = Val(台幣支出_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支出").Value
                    台幣零用金_tb.Text = Val(台幣零用金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("零用金").Value
                    台幣支票_tb.Text = Val(台幣支票_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支票").Value
                End If
                If 財務彙總_dgv.Rows(i).Cells("幣別").Value = "人民幣現金" Then
                    ' Rows whose 主項 is "上月結存" are left out of the 人民幣現金 totals. 台幣現金 rows are
                    ' summed with no such exclusion.
                    If 財務彙總_dgv.Rows(i).Cells("主項").Value <> "上月結存" Then
                        人民幣現金_tb.Text = Val(人民幣現金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("收入").Value
                        人民幣支出_tb.Text = Val(人民幣支出_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支出").Value
                        人民幣零用金_tb.Text = Val(人民幣零用金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("零用金").Value
                        人民幣支票_tb.Text = Val(人民幣支票_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支票").Value
                    End If
                End If
            Next
            台幣現金餘額_tb.Text = Val(台幣零用金_tb.Text) + Val(台幣現金_tb.Text) - Val(台幣支出_tb.Text)
            人民幣現金餘額_tb.Text = Val(人民幣零用金_tb.Text) + Val(人民幣現金_tb.Text) - Val(人民幣支出_tb.Text)

            台幣現金_tb.Text = Format(Val(台幣現金_tb.Text), "#,##0")
            台幣支出_tb.Text = Format(Val(台幣支出_tb.Text), "#,##0")
            台幣現金餘額_tb.Text = Format(Val(台幣現金餘額_tb.Text), "#,##0")
            台幣零用金_tb.Text = Format(Val(台幣零用金_tb.Text), "#,##0")
            台幣支票_tb.Text = Format(Val(台幣支票_tb.Text), "#,##0")

            人民幣零用金_tb.Text = Format(Val(人民幣零用金_tb.Text), "#,##0")
            人民幣支票_tb.Text = Format(Val(人民幣支票_tb.Text), "#,##0")
            人民幣現金_tb.Text = Format(Val(人民幣現金_tb.Text), "#,##0")
            人民幣支出_tb.Text = Format(Val(人民幣支出_tb.Text), "#,##0")
            人民幣現金餘額_tb.Text = Format(Val(人民幣現金餘額_tb.Text), "#,##0")

        End If
    End Sub
    ''' <summary>
    ''' 中間日期_dtp anchors month stepping. The range is collapsed onto the shifted date, and 日期格式 then
    ''' expands it into the month or accounting period around that date.
    ''' </summary>
    Private Sub 上個月_bt_Click(sender As Object, e As EventArgs) Handles 上個月_bt.Click
        日期浮動_cb.Checked = False
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        boo = False
        日期格式()
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub
    ''' <summary>
    ''' Same as 上個月_bt_Click but one month forward.
    ''' </summary>
    Private Sub 下個月_bt_Click(sender As Object, e As EventArgs) Handles 下個月_bt.Click
        日期浮動_cb.Checked = False
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        boo = False
        日期格式()
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub

    ''' <summary>
    ''' With floating dates on, Set_清單 is skipped and only 清單1 and 清單2 reload.
    ''' </summary>
    Private Sub 開始日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 開始日期_dtp.ValueChanged
        If 日期浮動_cb.Checked = True Then
            Set_清單1()
            Set_清單2()
        Else
            Set_清單1()
            Set_清單()
            Set_清單2()
        End If
        彙總計算()
    End Sub
    ''' <summary>
    ''' Same branching as the start-date handler. This also fires when code moves the end date, such
    ''' as in 日期格式 or a 日期彙總 click.
    ''' </summary>
    Private Sub 結束日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 結束日期_dtp.ValueChanged
        If 日期浮動_cb.Checked = True Then
            Set_清單1()
            Set_清單2()
        Else
            Set_清單1()
            Set_清單()
            Set_清單2()
        End If
        彙總計算()
    End Sub

    ''' <summary>
    ''' 會計月 and 一般月 are kept mutually exclusive through Click handlers, and the range is rebuilt
    ''' before the lists reload.
    ''' </summary>
    Private Sub 會計月_CheckedChanged(sender As Object, e As EventArgs) Handles 會計月_ch.Click
        會計月_ch.Checked = True
        一般月_ch.Checked = False
        日期格式()
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub

    Private Sub 一般月_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 一般月_ch.Click
        會計月_ch.Checked = False
        一般月_ch.Checked = True
        日期格式()
        Set_費用清單()
        Set_清單()
        Set_清單2()

        彙總計算()
    End Sub

    ''' <summary>
    ''' Detail mode hides the per-day summary grid and zeroes the totals, since 彙總計算 leaves them
    ''' untouched outside summary mode.
    ''' </summary>
    Private Sub 明細_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 明細_rb.Click
        明細_dgv.Visible = True
        財務彙總_天_dgv.Visible = False
        明細_rb.Checked = True
        彙總_rb.Checked = False
        台幣現金_tb.Text = "0"
        台幣支出_tb.Text = "0"
        台幣現金餘額_tb.Text = "0"
        台幣零用金_tb.Text = "0"
        台幣支票_tb.Text = "0"
        人民幣零用金_tb.Text = "0"
        人民幣支票_tb.Text = "0"
        人民幣現金_tb.Text = "0"
        人民幣支出_tb.Text = "0"
        人民幣現金餘額_tb.Text = "0"
    End Sub
    ''' <summary>
    ''' Summary mode clears the slip fields, unbinds 明細_dgv and clears ds before recomputing the
    ''' totals.
    ''' </summary>
    Private Sub 彙總_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 彙總_rb.Click
        明細_dgv.Visible = False
        財務彙總_天_dgv.Visible = True
        明細_rb.Checked = False
        彙總_rb.Checked = True
        收支單號_tb.Text = ""
        申請人_tb.Text = ""
        審核人_tb.Text = ""
        明細_dgv.DataSource = Nothing
        ds.Clear()
        彙總計算()

    End Sub

    Private Sub 圖片編碼_tb_TextChanged(sender As Object, e As EventArgs) Handles 圖片編碼_tb.TextChanged
        ' Runs one query on every text change. Each row overwrites the image, so the last row
        ' wins, and with no rows the box is left empty.
        SQL_營運成本收支單一覽表_查詢簽名檔圖片()
        ' The old image is disposed before being cleared, so no reference to it is left in the
        ' box.
        If 簽名圖_pb.Image IsNot Nothing Then 簽名圖_pb.Image.Dispose()
        簽名圖_pb.Image = Nothing
        While dr.Read
            Dim bytes() = New Byte(-1) {}
            bytes = dr("簽名檔圖片")
            Dim ms As MemoryStream = New MemoryStream(bytes)
            ' Each row's bytes become a new image, and the previous one is disposed before it is
            ' replaced.
            If 簽名圖_pb.Image IsNot Nothing Then 簽名圖_pb.Image.Dispose()
            簽名圖_pb.Image = Image.FromStream(ms)
        End While
        conn.Close()
        簽名圖_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    ''' <summary>
    ''' Only 清單 and 清單2 reload here, and the currency totals are not recomputed.
    ''' </summary>
    Private Sub 彙總匯率_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 彙總匯率_ch.Click
        Set_清單()
        Set_清單2()
    End Sub

End Class
End Namespace
