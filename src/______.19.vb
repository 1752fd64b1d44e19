' Part of the vehicle sales form, covering two layouts chosen by 車廠型態: a sales-detail grid
' (明細表_dgv) and a repair-detail grid (明細表1_dgv). Set_清單3 reloads either grid through the shared
' ds2, da and conn, fills in each row's total price, total cost and profit, and writes the sums
' into the form's textboxes. The tax checkbox handler recomputes the tax and totals from the 零件_tb
' and 工資_tb values that Set_清單3 leaves behind. The add button builds the next free order number
' from the date picked in 選擇日期_dtp, resets the fields, inserts a control record and then calls
' Set_清單3. The two search buttons pass the user's prompt reply to the list routines through PA56.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Resources
Imports System.IO.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the detail grid for the current layout and recomputes its totals. The two branches
    ''' differ in the target grid and in how the sums are split. Both address columns 0 to 13 by
    ''' index and several columns by name, so the query result must have at least 14 columns,
    ''' including 總售價, 總成本, 利潤, 項次, 已儲存, 成本, 數量 and 售價.
    ''' </summary>
    Private Sub Set_清單3()
        If 全域變數.車廠型態 = True Then
            Dim 列 As DataGridViewRow
            明細表_dgv.DataSource = Nothing
            ' ds2 is cleared before Fill so rows from the previous load are not kept alongside the
            ' new ones, and the grid is unbound first so it is not showing the table while the
            ' table is emptied.
            ds2.Clear()
            明細表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            明細表_dgv.ColumnHeadersHeight = 25
            明細表_dgv.AllowUserToAddRows = False
            明細表_dgv.RowTemplate.Height = 35
            明細表_dgv.EditMode = DataGridViewEditMode.EditOnEnter
            ' The query call prepares da. The connection is closed here, after Fill, which is the
            ' pattern every SQL_業務管理系統 call in this file follows.
            SQL_業務管理系統.SQL_車輛銷售管理_查詢明細表()
            da.Fill(ds2)
            明細表_dgv.DataSource = ds2.Tables(0)
            conn.Close()

            ' RowTemplate only shapes rows created from the template. The rows that binding has
            ' already produced are set to 30 one by one.
            For Each 列 In 明細表_dgv.Rows
                列.Height = 30
            Next
            Dim rowsFont As New Font("微軟正黑體", 9)
            明細表_dgv.RowsDefaultCellStyle.Font = rowsFont
            明細表_dgv.Columns("總售價").ReadOnly = True
            明細表_dgv.Columns("項次").ReadOnly = True
            明細表_dgv.Columns("總成本").ReadOnly = True
            明細表_dgv.Columns("利潤").ReadOnly = True
            明細表_dgv.Columns("已儲存").ReadOnly = True
            明細表_dgv.Columns(0).Visible = False

            明細表_dgv.Columns(1).FillWeight = 60
            明細表_dgv.Columns(2).FillWeight = 400
            明細表_dgv.Columns(3).FillWeight = 60

            明細表_dgv.Columns(5).FillWeight = 100
            明細表_dgv.Columns(7).Visible = True
            明細表_dgv.Columns(9).Visible = True
            明細表_dgv.Columns(10).Visible = False
            明細表_dgv.Columns(11).Visible = False
            明細表_dgv.Columns(12).FillWeight = 60
            明細表_dgv.Columns(13).Visible = True
            ' Checking 隱藏成本_cb hides columns 4, 6 and 8. Unchecking gives them fill weights,
            ' number formatting and right alignment instead. The repair branch below does the same
            ' with the test inverted.
            If 隱藏成本_cb.Checked = True Then
                明細表_dgv.Columns(4).Visible = False
                明細表_dgv.Columns(6).Visible = False
                明細表_dgv.Columns(8).Visible = False
            Else
                明細表_dgv.Columns(4).FillWeight = 100
                明細表_dgv.Columns(6).FillWeight = 100
                明細表_dgv.Columns(8).Visible = True
                明細表_dgv.Columns(6).DefaultCellStyle.Format = "#,##0.##"
                明細表_dgv.Columns(4).DefaultCellStyle.Format = "#,##0.##"
                明細表_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.##"
                明細表_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            明細表_dgv.Columns(5).DefaultCellStyle.Format = "#,##0.##"
            明細表_dgv.Columns(7).DefaultCellStyle.Format = "#,##0.##"
            明細表_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Empty or DBNull 成本 cells are set to 0 before the row arithmetic below, so a missing
            ' cost counts as zero cost.
            For j As Integer = 0 To 明細表_dgv.Rows.Count - 1 Step +1
                If 明細表_dgv.Rows(j).Cells("成本").Value Is Nothing Then
                    明細表_dgv.Rows(j).Cells("成本").Value = 0
                Else
                    If IsDBNull(明細表_dgv.Rows(j).Cells("成本").Value) = True Then
                        明細表_dgv.Rows(j).Cells("成本").Value = 0
                    End If
                End If
            Next
            ' The sums are Integers. After each addition the running total is converted back to
            ' Integer, so fractional amounts are rounded at every step rather than once at the
            ' end.
            Dim 小計 As Integer
            Dim 成本 As Integer
            ' Each row gets 總售價 = 數量 × 售價, 總成本 = 數量 × 成本, and 利潤 as their difference. For example,
            ' 數量 2, 售價 1500 and 成本 1000 give 3000, 2000 and 1000.
            For K As Integer = 0 To 明細表_dgv.Rows.Count - 1 Step +1
                明細表_dgv.Rows(K).Cells("總售價").Value = 明細表_dgv.Rows(K).Cells("數量").Value * 明細表_dgv.Rows(K).Cells("售價").Value
                明細表_dgv.Rows(K).Cells("總成本").Value = 明細表_dgv.Rows(K).Cells("數量").Value * 明細表_dgv.Rows(K).Cells("成本").Value
                明細表_dgv.Rows(K).Cells("利潤").Value = (明細表_dgv.Rows(K).Cells("數量").Value * 明細表_dgv.Rows(K).Cells("售價").Value) - (明細表_dgv.Rows(K).Cells("數量").Value * 明細表_dgv.Rows(K).Cells("成本").Value)
                小計 += 明細表_dgv.Rows(K).Cells("總售價").Value
                成本 += 明細表_dgv.Rows(K).Cells("總成本").Value
            Next
            支出合計_tb.Text = Format(Val(小計), "#,##0")
            總成本_tb.Text = Format(Val(成本), "#,##0")

        Else
            ' This branch mirrors the sales branch on 明細表1_dgv, with the same column indices,
            ' names and fonts.
            Dim 列 As DataGridViewRow
            明細表1_dgv.DataSource = Nothing
            ds2.Clear()
            明細表1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            明細表1_dgv.ColumnHeadersHeight = 25
            明細表1_dgv.AllowUserToAddRows = False
            明細表1_dgv.RowTemplate.Height = 35
            明細表1_dgv.EditMode = DataGridViewEditMode.EditOnEnter
            ' This is the same detail query as the sales branch, filled into the same ds2 and
            ' closed straight after.
            SQL_業務管理系統.SQL_車輛銷售管理_查詢明細表()
            da.Fill(ds2)
            明細表1_dgv.DataSource = ds2.Tables(0)
            conn.Close()
            For Each 列 In 明細表1_dgv.Rows
                列.Height = 30
            Next
            Dim rowsFont As New Font("微軟正黑體", 9)
            明細表1_dgv.RowsDefaultCellStyle.Font = rowsFont
            明細表1_dgv.Columns("總售價").ReadOnly = True
            明細表1_dgv.Columns("項次").ReadOnly = True
            明細表1_dgv.Columns("總成本").ReadOnly = True
            明細表1_dgv.Columns("利潤").ReadOnly = True
            明細表1_dgv.Columns("已儲存").ReadOnly = True
            明細表1_dgv.Columns(0).Visible = False

            明細表1_dgv.Columns(1).FillWeight = 60
            明細表1_dgv.Columns(2).FillWeight = 400
            明細表1_dgv.Columns(3).FillWeight = 60

            明細表1_dgv.Columns(5).FillWeight = 100
            明細表1_dgv.Columns(7).Visible = True
            明細表1_dgv.Columns(9).Visible = True
            明細表1_dgv.Columns(10).Visible = False
            明細表1_dgv.Columns(11).Visible = False
            明細表1_dgv.Columns(12).FillWeight = 60
            明細表1_dgv.Columns(13).Visible = True
            If 隱藏成本_cb.Checked = False Then
                明細表1_dgv.Columns(4).FillWeight = 100
                明細表1_dgv.Columns(6).FillWeight = 100
                明細表1_dgv.Columns(8).Visible = True
                明細表1_dgv.Columns(6).DefaultCellStyle.Format = "#,##0.##"
                明細表1_dgv.Columns(4).DefaultCellStyle.Format = "#,##0.##"
                明細表1_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.##"
                明細表1_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表1_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表1_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表1_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表1_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                明細表1_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Else
                明細表1_dgv.Columns(4).Visible = False
                明細表1_dgv.Columns(6).Visible = False
                明細表1_dgv.Columns(8).Visible = False
            End If
            明細表1_dgv.Columns(7).DefaultCellStyle.Format = "#,##0.##"
            明細表1_dgv.Columns(5).DefaultCellStyle.Format = "#,##0.##"
            明細表1_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表1_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表1_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表1_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            明細表1_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表1_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表1_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            明細表1_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' 零件 and 工資 are Integers, so the same per-step rounding applies as in the sales
            ' branch.
            Dim 零件 As Integer = 0
            Dim 工資 As Integer = 0
            For K As Integer = 0 To 明細表1_dgv.Rows.Count - 1 Step +1
                ' The null-cost check and the row arithmetic are merged into one loop here, unlike
                ' the two loops in the sales branch.
                If 明細表1_dgv.Rows(K).Cells("成本").Value Is Nothing OrElse IsDBNull(明細表1_dgv.Rows(K).Cells("成本").Value) Then
                    明細表1_dgv.Rows(K).Cells("成本").Value = 0
                End If
                明細表1_dgv.Rows(K).Cells("總售價").Value = 明細表1_dgv.Rows(K).Cells("數量").Value * 明細表1_dgv.Rows(K).Cells("售價").Value
                明細表1_dgv.Rows(K).Cells("總成本").Value = 明細表1_dgv.Rows(K).Cells("數量").Value * 明細表1_dgv.Rows(K).Cells("成本").Value
                明細表1_dgv.Rows(K).Cells("利潤").Value = (明細表1_dgv.Rows(K).Cells("數量").Value * 明細表1_dgv.Rows(K).Cells("售價").Value) - (明細表1_dgv.Rows(K).Cells("數量").Value * 明細表1_dgv.Rows(K).Cells("成本").Value)
                ' Only rows whose 狀態 is exactly "承修項目" add to 工資. Every other value, including a
                ' blank one, adds to 零件.
                If 明細表1_dgv.Rows(K).Cells("狀態").Value <> "承修項目" Then
                    零件 += 明細表1_dgv.Rows(K).Cells("總售價").Value
                Else
                    工資 += 明細表1_dgv.Rows(K).Cells("總售價").Value
                End If
            Next
            零件_tb.Text = Format(Val(零件), "#,##0")
            工資_tb.Text = Format(Val(工資), "#,##0")
            總計_tb.Text = Format(Val(零件 + 工資), "#,##0")
            ' The tax is the base multiplied by 0.05. For example, 零件 3000 and 工資 2000 give a base
            ' of 5000, 稅金 250, and 應收合計 and 總計 of 5250. When the box is unchecked, 總計 keeps the
            ' untaxed 5000 set just above.
            If 是否收稅_cb.Checked = True Then
                稅金_tb.Text = Format(Val((零件 + 工資) * 0.05), "#,##0")
                應收合計_tb.Text = Format(Val((零件 + 工資) + (零件 + 工資) * 0.05), "#,##0")
                總計_tb.Text = Format(Val((零件 + 工資) + (零件 + 工資) * 0.05), "#,##0")
            Else
                稅金_tb.Text = "0"
                應收合計_tb.Text = Format(Val(零件 + 工資), "#,##0")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The tax is taken from 零件 plus 工資 as Set_清單3 left them, so toggling does not change its
    ''' base.
    ''' </summary>
    Private Sub 是否收稅_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 是否收稅_cb.CheckedChanged
        ' Nothing is recomputed while 總計_tb is empty.
        If 總計_tb.Text <> "" Then
            Dim ST As Integer
            ' Assigning the product to an Integer rounds halves to even, so a base of 4990 gives 250
            ' and 4970 gives 248.
            Dim 稅 As Integer
            ' The base is parsed back from the textboxes, so it reflects whatever they currently
            ' show rather than the grid.
            ST = CInt(零件_tb.Text) + CInt(工資_tb.Text)
            稅 = ST * 0.05
            If 是否收稅_cb.Checked = True Then
                稅金_tb.Text = Format(Val(稅), "#,##0")
                應收合計_tb.Text = Format(Val(ST + 稅), "#,##0")
                總計_tb.Text = Format(Val(ST + 稅), "#,##0")
            Else
                稅金_tb.Text = "0"
                應收合計_tb.Text = Format(Val(ST), "#,##0")
                總計_tb.Text = Format(Val(ST), "#,##0")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts a new record. It picks a free order number, prompts for or clears the header fields
    ''' depending on the layout, inserts the control record, and reloads the detail grid. If either
    ''' prompt is blank, or the record is a duplicate, the steps are undone and the buttons
    ''' restored.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ' This must run first, because DTP4 and DTP1 are read just below to set the entry date and
        ' build the order number.
        Set_日期格式轉換()
        新增_bt.Enabled = False
        確認新增_bt.Enabled = True
        修改_bt.Enabled = False
        入廠日期_dtp.Value = DTP4
        ' Candidates are tried in order from 1 to 999. The number is zero-padded to three digits,
        ' so 7 gives "CR-<DTP1>-007", 42 gives "-042" and 123 gives "-123".
        For j As Integer = 1 To 999
            Dim bi As Integer
            bi = 0 + j
            If bi < 10 Then
                單號_tb.Text = "CR-" & DTP1 & "-" & "00" & bi
            ElseIf bi > 9 And bi < 100 Then
                單號_tb.Text = "CR-" & DTP1 & "-" & "0" & bi
            ElseIf bi > 99 Then
                單號_tb.Text = "CR-" & DTP1 & "-" & bi
            End If
            ' PA carries the candidate number into the lookup query.
            PA = 單號_tb.Text
            SQL_業務管理系統.SQL_車輛銷售管理_單號查詢()
            ' If the lookup returns a row, the number is taken and the loop moves on to the next
            ' candidate.
            If dr.Read Then
            Else
                ' Setting j to 999 ends the loop after Next, which leaves the free number in
                ' 單號_tb. If all 999 numbers are taken, 單號_tb keeps the last candidate, "-999".
                j = 999
                conn.Close()
            End If
            conn.Close()
        Next
        ' In the sales layout, the user is asked for a plate and a name. In the repair layout, the
        ' repair fields are reset to blanks and zeros without any prompt.
        If 車廠型態 = True Then
            ' CHB shows an input prompt, and the reply is read back from 訊息回應.
            CHB("請輸入車牌號碼", "")
            買入牌照號碼_tb.Text = 訊息回應
            CHB("請輸入姓名", "")
            買入車主名稱_tb.Text = 訊息回應
            ' The new record is abandoned only when both replies are empty. Filling in either one
            ' is enough to continue.
            If 買入牌照號碼_tb.Text = "" And 買入車主名稱_tb.Text = "" Then
                單號_tb.Text = ""
                買入牌照號碼_tb.Text = ""
                買入車主名稱_tb.Text = ""
                新增_bt.Enabled = True
                確認新增_bt.Enabled = False
                修改_bt.Enabled = True
                ' Before this message, the number and the prompted fields are cleared and the
                ' button states are put back, so the form returns to its pre-add state.
                MsgBox("未輸入資料!!")
                Exit Sub
            End If
            ' The duplicate check runs after the prompts have filled the plate and name fields.
            ' Any row returned aborts the add with the same reset as the empty-input case.
            SQL_業務管理系統.SQL_車輛銷售管理_重複查詢()
            If dr.Read Then
                ' The connection is closed before the form is reset, and on the other path as
                ' well, so neither outcome leaves conn open.
                conn.Close()
                單號_tb.Text = ""
                買入牌照號碼_tb.Text = ""
                買入車主名稱_tb.Text = ""
                新增_bt.Enabled = True
                確認新增_bt.Enabled = False
                修改_bt.Enabled = True
                MsgBox("重複資料!!")
                Exit Sub
            Else
                conn.Close()
            End If
            進價_tb.Text = "0"
            售價_tb.Text = "0"
            總成本_tb.Text = "0"
            支出合計_tb.Text = "0"
            廠牌_tb.Text = ""
            年分_tb.Text = ""
            引擎_tb.Text = ""
            總利潤_tb.Text = "0"
            買入顏色_tb.Text = ""
            買入車主電話_tb.Text = ""
            買入車主地址_tb.Text = ""
            買入經手人_tb.Text = ""
            賣出牌照號碼_tb.Text = ""
            賣出顏色_tb.Text = ""
            賣出車主名稱_tb.Text = ""
            賣出車主電話_tb.Text = ""
            賣出車主地址_tb.Text = ""
            賣出經手人_tb.Text = ""
            備註_tb.Text = ""
            進廠里程_tb.Text = ""
            出廠里程_tb.Text = ""
            檢測日期_dtp.Format = DateTimePickerFormat.Custom
            檢測日期_dtp.CustomFormat = " "
            買入日期_dtp.Format = DateTimePickerFormat.Custom
            買入日期_dtp.CustomFormat = " "
            賣出日期_dtp.Format = DateTimePickerFormat.Custom
            賣出日期_dtp.CustomFormat = " "
            料號_tb.Text = ""
            品名.Text = ""
            成本.Text = ""
            利潤率.Value = 20
            已交車_cb.Checked = False
            狀態_tb.Text = ""
        Else
            出險公司_tb.Text = ""
            車主名稱_tb.Text = ""
            車號_tb.Text = ""
            地址_tb.Text = ""
            電話_tb.Text = ""
            車型_tb.Text = ""
            保養預示_tb.Text = ""
            里程_tb.Text = ""
            廠牌_tb.Text = ""
            廠牌_tb.Text = ""
            引擎號碼1_tb.Text = ""
            應驗車日_dtp.Format = DateTimePickerFormat.Custom
            應驗車日_dtp.CustomFormat = " "
            輪胎尺寸_tb.Text = ""
            年_tb.Text = ""
            入廠日期_dtp.CustomFormat = "yyyy/MM/dd"
            備註1_tb.Text = ""
            入廠日期_dtp.Format = DateTimePickerFormat.Custom
            工資_tb.Text = "0"
            零件_tb.Text = "0"
            總計_tb.Text = "0"
            稅金_tb.Text = "0"
            信用卡_tb.Text = "0"
            應收合計_tb.Text = "0"
            賒帳_tb.Text = "0"
            支票_tb.Text = "0"
            現金_tb.Text = "0"
            全部_tb.Text = "0"
        End If
        ' The control record is inserted only after the order number is fixed and the fields are
        ' reset. The grid is then reloaded so it matches the new state.
        SQL_業務管理系統.SQL_車輛銷售管理_控制表新增()
        Set_清單3()
    End Sub

    ''' <summary>
    ''' Converts the date in 選擇日期_dtp into two strings. DTP4 uses the "yyyy/MM/dd" form and is used
    ''' for the entry date. DTP1 uses the compact "yyyyMMdd" form and is embedded in order numbers.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        Dim DTP As Date
        DTP = 選擇日期_dtp.Value
        DTP4 = Format(DTP, "yyyy/MM/dd")
        DTP1 = Format(DTP, "yyyyMMdd")
    End Sub
    ''' <summary>
    ''' PA56 holds the search reply only while Set_清單1 runs. It is reset to empty afterwards, so
    ''' later list loads start with no value left in it.
    ''' </summary>
    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        CHB("請輸入要查詢的單號資料。", "")
        PA56 = 訊息回應
        Set_清單1()
        PA56 = ""
    End Sub
    ''' <summary>
    ''' This is the keyword search counterpart. It passes the prompt reply through PA56 to Set_清單2
    ''' and then clears it the same way.
    ''' </summary>
    Private Sub 查詢物_bt_Click(sender As Object, e As EventArgs) Handles 查詢物_bt.Click
        CHB("請輸入要查詢的關鍵字。", "")
        PA56 = 訊息回應
        Set_清單2()
        PA56 = ""
    End Sub
End Class
End Namespace
