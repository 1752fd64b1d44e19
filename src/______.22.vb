' Handles user actions on a sales form. Entering a detail-grid cell recomputes each row's totals
' and profit, and then the summary and price fields. Picking a material row fills the material
' text boxes. The add buttons number a new line item and pass it to the SQL routines through
' shared fields (the PA fields, BL3, dr, conn). Each database step follows the same order: set the
' shared parameters, call the routine, read dr if it returns rows, then close conn. The boo and
' boo2 flags set by the query buttons decide which owner fields ReceiveDataFromPageB fills, and
' Button4 writes the order into a new Excel workbook.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever a cell of 明細表_dgv is entered, not only when it is clicked. It copies the row's
    ''' serial and part number, refreshes the stock list for material rows, and rewrites 總售價, 總成本
    ''' and 利潤 for every complete row. It then sums those into 支出合計_tb and 總成本_tb, and derives
    ''' either 總利潤_tb or 售價_tb from the sums and 利潤率.
    ''' </summary>
    Private Sub 明細表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細表_dgv.CellEnter
        ' The form-level index keeps the entered row; the loop below declares its own index, so
        ' this value is not changed by it.
        index = e.RowIndex
        Dim i As Integer '售價總合
        Dim j As Integer '成本總和
        Dim Converter, Converter1, 售價 As Integer
        Dim Converter2 As Double

        ' Row -1 is the column header; the empty branch skips the row work, but the summary and
        ' price steps after End If still run.
        If e.RowIndex = -1 Then '避免標題被執行
        Else
            流水號_tb.Text = 明細表_dgv(1, e.RowIndex).Value.ToString
            料號1_tb.Text = 明細表_dgv(10, e.RowIndex).Value.ToString

            ' Column 13 holds the row type; only "物料" rows call Set_清單4, other rows clear
            ' TextBox1.
            If 明細表_dgv(13, e.RowIndex).Value.ToString = "物料" Then
                Call Set_清單4()
            Else
                TextBox1.Text = ""
            End If
            '判斷數量、成本、售價是否為空，為空不執行
            For index As Integer = 0 To 明細表_dgv.Rows.Count - 1
                ' A row counts only when its quantity, price and cost cells are all non-empty;
                ' other rows keep their old computed cells and add nothing to i or j.
                If 明細表_dgv.Rows(index).Cells("數量").Value.ToString <> "" And 明細表_dgv.Rows(index).Cells("售價").Value.ToString <> "" And 明細表_dgv.Rows(index).Cells("成本").Value.ToString <> "" Then
                    明細表_dgv.Rows(index).Cells("總售價").Value = 明細表_dgv.Rows(index).Cells("數量").Value * 明細表_dgv.Rows(index).Cells("售價").Value
                    明細表_dgv.Rows(index).Cells("總成本").Value = 明細表_dgv.Rows(index).Cells("數量").Value * 明細表_dgv.Rows(index).Cells("成本").Value
                    ' The running sums are Integers, so each step's result is converted back to
                    ' Integer and fractions are rounded as they accumulate.
                    i += 明細表_dgv.Rows(index).Cells("總售價").Value
                    j += 明細表_dgv.Rows(index).Cells("總成本").Value
                    明細表_dgv.Rows(index).Cells("利潤").Value = 明細表_dgv.Rows(index).Cells("數量").Value * 明細表_dgv.Rows(index).Cells("售價").Value - 明細表_dgv.Rows(index).Cells("數量").Value * 明細表_dgv.Rows(index).Cells("成本").Value
                End If
            Next
        End If
        支出合計_tb.Text = Format(Val(i), "#,##0") '總售價
        總成本_tb.Text = Format(Val(j), "#,##0")

        ' The three texts are 進價_tb, the just-written 總成本_tb and 售價_tb. Commas are stripped so
        ' Integer.Parse accepts "1,234"; an empty or non-integer text throws FormatException.
        Dim 售價_tb1 As String = 進價_tb.Text
        Dim 售價_tb2 As String = 總成本_tb.Text
        Dim 售價_U As String = 售價_tb.Text

        售價_tb1 = 售價_tb1.Replace(",", "")
        售價_tb2 = 售價_tb2.Replace(",", "")
        售價_U = 售價_U.Replace(",", "")
        Converter = Integer.Parse(售價_tb1)
        Converter1 = Integer.Parse(售價_tb2)
        售價 = Integer.Parse(售價_U)

        ' Example: 進價 1,000, 總成本 2,000 and 利潤率 10 give a base of 3,000, so 總利潤 is 300. When boo1
        ' is False, 售價 becomes 3,300. When boo1 is True, a typed 售價 of 3,500 replaces that figure,
        ' and 總利潤 becomes 500.
        Converter2 = Convert.ToDouble(利潤率.Value)
        總利潤_tb.Text = ((Converter + Converter1) * Converter2 / 100).ToString("#,##0")
        '售價=成本+(成本*利潤率/100)
        If boo1 = True Then
            總利潤_tb.Text = (售價 - (Converter + Converter1)).ToString("#,##0")
        Else
            售價_tb.Text = (Converter + Converter1 + (Converter + Converter1) * Converter2 / 100).ToString("#,##0")
        End If
    End Sub
    ''' <summary>
    ''' Same per-row arithmetic as the 明細表_dgv handler, but splits sales totals into parts and
    ''' labour and applies an optional 5% tax; here the header row returns at once.
    ''' </summary>
    Private Sub 明細表1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細表1_dgv.CellEnter
        Dim 零件 As Integer = 0
        Dim 工資 As Integer = 0

        index = e.RowIndex
        If e.RowIndex = -1 Then '避免標題被執行
            Exit Sub
        End If
        流水號_tb.Text = 明細表1_dgv(1, e.RowIndex).Value.ToString
        料號1_tb.Text = 明細表1_dgv(10, e.RowIndex).Value.ToString

        ' Non-material rows clear 庫存量1 rather than TextBox1.
        If 明細表1_dgv(13, e.RowIndex).Value.ToString = "物料" Then
            Call Set_清單4()
        Else
            庫存量1.Text = ""
        End If
        '判斷數量、成本、售價是否為空，為空不執行
        For index As Integer = 0 To 明細表1_dgv.Rows.Count - 1
            If 明細表1_dgv.Rows(index).Cells("數量").Value.ToString <> "" And 明細表1_dgv.Rows(index).Cells("售價").Value.ToString <> "" And 明細表1_dgv.Rows(index).Cells("成本").Value.ToString <> "" Then
                明細表1_dgv.Rows(index).Cells("總售價").Value = 明細表1_dgv.Rows(index).Cells("數量").Value * 明細表1_dgv.Rows(index).Cells("售價").Value
                明細表1_dgv.Rows(index).Cells("總成本").Value = 明細表1_dgv.Rows(index).Cells("數量").Value * 明細表1_dgv.Rows(index).Cells("成本").Value
                明細表1_dgv.Rows(index).Cells("利潤").Value = 明細表1_dgv.Rows(index).Cells("數量").Value * 明細表1_dgv.Rows(index).Cells("售價").Value - 明細表1_dgv.Rows(index).Cells("數量").Value * 明細表1_dgv.Rows(index).Cells("成本").Value
            End If

            ' Every row is summed here, including rows skipped above, using whatever 總售價 they
            ' hold. Rows whose 狀態 is "承修項目" go to 工資, all others to 零件.
            If 明細表1_dgv.Rows(index).Cells("狀態").Value <> "承修項目" Then
                零件 += 明細表1_dgv.Rows(index).Cells("總售價").Value '總售價
            Else
                工資 += 明細表1_dgv.Rows(index).Cells("總售價").Value '總售價
            End If

        Next
        零件_tb.Text = Format(Val(零件), "#,##0") '總售價
        工資_tb.Text = Format(Val(工資), "#,##0")
        總計_tb.Text = Format(Val(零件 + 工資), "#,##0")
        ' With tax on, 零件 800 and 工資 200 give 稅金 50 and 應收合計 1,050, and 總計_tb is overwritten with
        ' 1,050. With tax off, 總計_tb keeps the untaxed 1,000 and 稅金 shows 0.
        If 是否收稅_cb.Checked = True Then
            稅金_tb.Text = Format(Val((零件 + 工資) * 0.05), "#,##0")
            應收合計_tb.Text = Format(Val(零件 + 工資 + (零件 + 工資) * 0.05), "#,##0")
            總計_tb.Text = Format(Val(零件 + 工資 + (零件 + 工資) * 0.05), "#,##0")
        Else
            稅金_tb.Text = "0"
            應收合計_tb.Text = Format(Val(零件 + 工資), "#,##0")
        End If
    End Sub
    ''' <summary>
    ''' Copies columns 0, 1, 5 and 4 into 料號_tb, 品名, 成本 and 狀態_tb; 收支單中新增一筆資料_bt refuses to add a
    ''' line unless all four are non-empty.
    ''' </summary>
    Private Sub 物料_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料_dgv.CellClick
        If e.RowIndex = -1 Then '避免標題被執行
            Exit Sub
        End If
        料號_tb.Text = 物料_dgv(0, e.RowIndex).Value.ToString
        品名.Text = 物料_dgv(1, e.RowIndex).Value.ToString
        成本.Text = 物料_dgv(5, e.RowIndex).Value.ToString
        狀態_tb.Text = 物料_dgv(4, e.RowIndex).Value.ToString

    End Sub
    ''' <summary>
    ''' Clears 料號_tb only when the serial actually changes; 上次的流水號 remembers the previous text, so
    ''' setting the same serial again keeps the part number.
    ''' </summary>
    Private Sub 流水號_tb_TextChanged(sender As Object, e As EventArgs) Handles 流水號_tb.TextChanged
        If 流水號_tb.Text <> 上次的流水號 Then
            料號_tb.Text = ""
        End If
        上次的流水號 = 流水號_tb.Text
    End Sub
    ''' <summary>
    ''' Handles changes of 選擇供應商_cb. It reloads the list through Set_清單2 and blanks the four
    ''' material fields, so a material picked before the reload must be picked again before the add
    ''' buttons accept it.
    ''' </summary>
    Private Sub 類別清單_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 選擇供應商_cb.SelectedIndexChanged
        Call Set_清單2()
        料號_tb.Text = ""
        品名.Text = ""
        成本.Text = ""
        狀態_tb.Text = ""
    End Sub
    ''' <summary>
    ''' Sets boo True and boo2 False, so ReceiveDataFromPageB writes into the 買入 owner fields.
    ''' ShowDialog blocks until the dialog closes, so BringToFront runs only afterwards.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 查詢1_bt.Click
        boo = True
        boo2 = False
        連動模組.SetCallingPage("車輛銷售管理")

        '顯示連動模組
        連動模組.ShowDialog()
        '將連動模組顯示在最上層
        連動模組.BringToFront()
    End Sub
    ''' <summary>
    ''' With boo and boo2 both False, ReceiveDataFromPageB writes into the 賣出 owner fields.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 查詢2_bt.Click

        boo = False
        boo2 = False
        連動模組.SetCallingPage("車輛銷售管理")

        '顯示連動模組
        連動模組.ShowDialog()
        '將連動模組顯示在最上層
        連動模組.BringToFront()
    End Sub
    ''' <summary>
    ''' boo2 True takes priority in ReceiveDataFromPageB, which then fills the vehicle owner fields
    ''' and looks up vehicle details.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        boo2 = True
        boo = False

        連動模組.SetCallingPage("車輛銷售管理")

        '顯示連動模組
        連動模組.ShowDialog()
        '將連動模組顯示在最上層
        連動模組.BringToFront()
    End Sub
    ''' <summary>
    ''' Adds one material line to the order. It checks the order number and material, calls Set_流水號,
    ''' finds the last 項次 and numbers the new line one higher. It then inserts the line and reloads
    ''' the grid with Set_清單3.
    ''' </summary>
    Private Sub 收支單中新增一筆資料_bt_Click(sender As Object, e As EventArgs) Handles 收支單中新增一筆資料_bt.Click
        If 單號_tb.Text = "" Then
            MsgBox("未選擇單號!!")
        Else
            If 料號_tb.Text = "" Or 品名.Text = "" Or 成本.Text = "" Or 狀態_tb.Text = "" Then
                MsgBox("未選擇物料。")
                Exit Sub
            Else
                Call Set_流水號()
                ' PA carries the order number into the query and is reset afterwards; dr must be
                ' read before conn is closed.
                PA = 單號_tb.Text

                Call SQL_車輛銷售管理_查詢最後一筆單號項次()
                PA = ""
                If dr.Read Then
                    新項次 = dr("項次")
                Else
                    新項次 = "00"
                End If
                conn.Close()
                ' 項次 is a zero-padded string: "007" gives 8 and "008", "099" gives 100 and "100",
                ' and with no rows "00" gives 1 and "001". Numbers above 999 are used without
                ' padding.
                NUM1 = Double.Parse(新項次) + 1
                If NUM1 < 10 Then
                    新項次 = "00" & NUM1
                ElseIf NUM1 > 9 And NUM1 < 100 Then
                    新項次 = "0" & NUM1
                ElseIf NUM1 > 99 Then
                    新項次 = NUM1
                End If
                ' PA15 carries the new 項次 into SQL_車輛銷售管理_新增明細表1.
                PA15 = 新項次
                Call SQL_車輛銷售管理_新增明細表1()
                conn.Close()
                Call Set_清單3()
                MsgBox("明細表新增成功!!")
            End If

        End If
    End Sub
    ''' <summary>
    ''' First writes every row of 明細表1_dgv back through SQL_車輛銷售管理_修改明細表, then adds a material line
    ''' the same way as 收支單中新增一筆資料_bt. The save loop runs before the order-number check, so existing
    ''' rows are written even when the add is refused.
    ''' </summary>
    Private Sub 收支單中新增一筆資料1_bt_Click(sender As Object, e As EventArgs) Handles 收支單中新增一筆資料1_bt.Click
        For index As Integer = 0 To 明細表1_dgv.Rows.Count - 1

            ' Each row's cells are copied into the shared PA fields and BL3 before the update
            ' call; PA3 and BL3 take the raw cell values, the others take strings.
            PA1 = 明細表1_dgv.Rows(index).Cells("各項支出名稱").Value.ToString
            PA2 = 明細表1_dgv.Rows(index).Cells("數量").Value.ToString
            PA3 = 明細表1_dgv.Rows(index).Cells("售價").Value
            PA4 = 明細表1_dgv.Rows(index).Cells("備註").Value.ToString
            PA5 = 明細表1_dgv.Rows(index).Cells("料號").Value.ToString
            PA6 = 明細表1_dgv.Rows(index).Cells("項次").Value.ToString
            PA10 = 明細表1_dgv.Rows(index).Cells("流水號").Value.ToString
            PA8 = 明細表1_dgv.Rows(index).Cells("成本").Value.ToString
            BL3 = 明細表1_dgv.Rows(index).Cells("已儲存").Value
            PA7 = 明細表1_dgv.Rows(index).Cells("狀態").Value.ToString
            Call SQL_車輛銷售管理_修改明細表()
            conn.Close()
            ' Material rows also go to the warehouse routines. When BL3, taken from 已儲存, is 0,
            ' Set_日期格式轉換 and Set_流水號1 run before the insert; any other value leads to an update
            ' instead.
            If PA7 = "物料" Then
                If BL3 = 0 Then
                    Call Set_日期格式轉換()
                    Call Set_流水號1()
                    Call SQL_車輛銷售管理_新增倉儲明細表()
                    conn.Close()
                Else
                    Call SQL_車輛銷售管理_修改倉儲明細表()
                    conn.Close()
                End If
            End If

        Next

        If 單號_tb.Text = "" Then
            MsgBox("未選擇單號!!")
        Else
            ' Unlike the other add button, this check does not include 狀態_tb.
            If 料號_tb.Text = "" Or 品名.Text = "" Or 成本.Text = "" Then
                MsgBox("未選擇物料。")
                Exit Sub
            Else
                Call Set_流水號()
                PA = 單號_tb.Text

                Call SQL_車輛銷售管理_查詢最後一筆單號項次()
                PA = ""
                If dr.Read Then
                    新項次 = dr("項次")
                Else
                    新項次 = "00"
                End If
                conn.Close()
                NUM1 = Double.Parse(新項次) + 1
                If NUM1 < 10 Then
                    新項次 = "00" & NUM1
                ElseIf NUM1 > 9 And NUM1 < 100 Then
                    新項次 = "0" & NUM1
                ElseIf NUM1 > 99 Then
                    新項次 = NUM1
                End If
                PA15 = 新項次
                Call SQL_車輛銷售管理_新增明細表1()
                conn.Close()
                Call Set_清單3()
                MsgBox("明細表新增成功!!")

            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills one of three sets of owner fields from data to data3, chosen first by boo2 and then by
    ''' boo. Only the boo2 branch uses data4, and only it queries SQL_車輛銷售管理_人員明細 with the name and
    ''' plate. It copies the first returned row's 廠牌, 年份型式, 引擎號碼 and 買入顏色 into the vehicle fields.
    ''' </summary>
    Public Sub ReceiveDataFromPageB(ByVal data As String, ByVal data1 As String, data2 As String, data3 As String, data4 As String)
        If boo2 = True Then

            車主名稱_tb.Text = data
            電話_tb.Text = data1
            地址_tb.Text = data2
            車號_tb.Text = data3
            備註1_tb.Text = data4
            Call SQL_車輛銷售管理_人員明細(data, data3)
            If dr.Read Then
                車型_tb.Text = dr("廠牌")
                年_tb.Text = dr("年份型式")
                引擎號碼1_tb.Text = dr("引擎號碼")
                輪胎尺寸_tb.Text = dr("買入顏色")
            End If


        Else
            If boo = True Then

                買入車主名稱_tb.Text = data
                買入車主電話_tb.Text = data1
                買入車主地址_tb.Text = data2
                買入牌照號碼_tb.Text = data3
            Else

                賣出車主名稱_tb.Text = data
                賣出車主電話_tb.Text = data1
                賣出車主地址_tb.Text = data2
                賣出牌照號碼_tb.Text = data3
            End If

        End If
    End Sub
    ''' <summary>
    ''' Toggles Panel7 between shown and hidden.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Panel7.Visible = True Then
            Panel7.Visible = False
        Else
            Panel7.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' These three checkbox handlers only reload a list: 只顯示未付款_cb reloads through Set_清單1, 顯示成本_cb
    ''' through Set_清單2 and 隱藏成本_cb through Set_清單3. None of them reads the checked state here.
    ''' </summary>
    Private Sub 只顯示未付款_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 只顯示未付款_cb.CheckedChanged
        Call Set_清單1()
    End Sub
    Private Sub 顯示成本_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 顯示成本_cb.CheckedChanged
        Call Set_清單2()
    End Sub
    Private Sub 隱藏成本_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 隱藏成本_cb.CheckedChanged
        Call Set_清單3()
    End Sub
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        Call SQL_車輛銷售管理_儲存列印資訊()
        MsgBox("儲存成功!!")
    End Sub
    ''' <summary>
    ''' Each MouseEnter handler from here on sets the tooltip of its own button. 匯出EXCEL_bt shows
    ''' 匯出PDF, while Button4 shows 匯出EXCEL and runs the export below.
    ''' </summary>
    Private Sub 查詢_bt_MouseEnter(sender As Object, e As EventArgs) Handles 查詢_bt.MouseEnter
        ToolTip1.SetToolTip(查詢_bt, "查詢單號")
    End Sub
    Private Sub 查詢物_bt_MouseEnter(sender As Object, e As EventArgs) Handles 查詢物_bt.MouseEnter
        ToolTip1.SetToolTip(查詢物_bt, "查詢物料")
    End Sub
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(新增_bt, "新增準備")
    End Sub
    Private Sub 確認新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 確認新增_bt.MouseEnter
        ToolTip1.SetToolTip(確認新增_bt, "確認新增")
    End Sub
    Private Sub 修改_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改_bt.MouseEnter
        ToolTip1.SetToolTip(修改_bt, "修改存檔")
    End Sub
    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(刪除_bt, "刪除")
    End Sub
    Private Sub 查詢1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 查詢1_bt.MouseEnter
        ToolTip1.SetToolTip(查詢1_bt, "查詢")
    End Sub
    Private Sub 匯出EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 匯出EXCEL_bt.MouseEnter
        ToolTip1.SetToolTip(匯出EXCEL_bt, "匯出PDF")
    End Sub
    Private Sub 查詢2_bt_MouseEnter(sender As Object, e As EventArgs) Handles 查詢2_bt.MouseEnter
        ToolTip1.SetToolTip(查詢2_bt, "查詢")
    End Sub
    Private Sub 收支單中新增一筆資料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 收支單中新增一筆資料_bt.MouseEnter
        ToolTip1.SetToolTip(收支單中新增一筆資料_bt, "收支單中新增帶有物料的資料")
    End Sub
    Private Sub 收支單中新增一筆空白資料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 收支單中新增一筆空白資料_bt.MouseEnter
        ToolTip1.SetToolTip(收支單中新增一筆空白資料_bt, "收支單中新增空白的資料")
    End Sub
    Private Sub 刪除選中的一筆資料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除選中的一筆資料_bt.MouseEnter
        ToolTip1.SetToolTip(刪除選中的一筆資料_bt, "刪除選中的一筆資料")
    End Sub
    Private Sub 申請_bt_MouseEnter(sender As Object, e As EventArgs) Handles 申請_bt.MouseEnter
        ToolTip1.SetToolTip(申請_bt, "資料存檔")
    End Sub
    Private Sub 收支單中新增一筆資料1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 收支單中新增一筆資料1_bt.MouseEnter
        ToolTip1.SetToolTip(收支單中新增一筆資料1_bt, "收支單中新增帶有物料的資料")
    End Sub
    Private Sub 收支單中新增一筆空白資料1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 收支單中新增一筆空白資料1_bt.MouseEnter
        ToolTip1.SetToolTip(收支單中新增一筆空白資料1_bt, "收支單中新增空白的資料")
    End Sub
    Private Sub 刪除選中的一筆資料1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除選中的一筆資料1_bt.MouseEnter
        ToolTip1.SetToolTip(刪除選中的一筆資料1_bt, "刪除選中的一筆資料")
    End Sub
    Private Sub 申請1_bt_MouseEnter(sender As Object, e As EventArgs) Handles 申請1_bt.MouseEnter
        ToolTip1.SetToolTip(申請1_bt, "資料存檔")
    End Sub
    Private Sub Button3_MouseEnter(sender As Object, e As EventArgs) Handles Button3.MouseEnter
        ToolTip1.SetToolTip(Button3, "儲存列印資料")
    End Sub
    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter
        ToolTip1.SetToolTip(Button1, "編輯列印資料")
    End Sub
    Private Sub Button4_MouseEnter(sender As Object, e As EventArgs) Handles Button4.MouseEnter
        ToolTip1.SetToolTip(Button4, "匯出EXCEL")
    End Sub
    ''' <summary>
    ''' Exports the current order to a new Excel workbook through COM; with 車廠型態 True it only shows
    ''' a message. Rows 1 to 5 hold the company name, the title and label/value pairs, and row 6
    ''' holds the column headings. Items start at row 7, with the totals row directly after them.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        If 單號_tb.Text = "" Then
            MsgBox("未選擇單號!!")
        Else
            If 車廠型態 = True Then
                MsgBox("尚未開發!!")
            Else
                'Create Book and Sheet object to work with
                xlApp = CreateObject("Excel.Application")
                xlBook = xlApp.Workbooks.Add()
                '工作表是否顯示警告訊息
                xlApp.DisplayAlerts = True
                ' Excel stays visible and maximised while the cells are written, and is minimised
                ' at the end.
                xlApp.Visible = True
                xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
                xlSheet = NewMethod(xlBook)
                xlApp.Sheets(1).Select()

                ' Summary values are copied as the text boxes' already formatted strings,
                ' separators included.
                xlSheet.Cells(1, 1) = 公司名稱.Text
                xlSheet.Cells(2, 1) = "銷    售    單"
                xlSheet.Cells(3, 1) = "車主名稱 "
                xlSheet.Cells(3, 2) = 車主名稱_tb.Text
                xlSheet.Cells(3, 3) = "工資 "
                xlSheet.Cells(3, 4) = 工資_tb.Text
                xlSheet.Cells(4, 1) = "車號 "
                xlSheet.Cells(4, 2) = 車號_tb.Text
                xlSheet.Cells(4, 3) = "零件 "
                xlSheet.Cells(4, 4) = 零件_tb.Text
                xlSheet.Cells(5, 1) = "入廠日期 "
                xlSheet.Cells(5, 2) = 入廠日期_dtp.Text
                xlSheet.Cells(5, 3) = "總計 "
                xlSheet.Cells(5, 4) = 總計_tb.Text
                xlSheet.Cells(3, 5) = "稅金5% "
                xlSheet.Cells(3, 6) = 稅金_tb.Text
                xlSheet.Cells(3, 7) = "信用卡"
                xlSheet.Cells(3, 8) = 信用卡_tb.Text
                xlSheet.Cells(4, 5) = "應收合計 "
                xlSheet.Cells(4, 6) = 應收合計_tb.Text
                xlSheet.Cells(4, 7) = "賒帳 "
                xlSheet.Cells(4, 8) = 賒帳_tb.Text
                xlSheet.Cells(5, 5) = "現金 "
                xlSheet.Cells(5, 6) = 現金_tb.Text
                xlSheet.Cells(5, 7) = "支票 "
                xlSheet.Cells(5, 8) = 支票_tb.Text
                xlSheet.Cells(6, 1) = "項次"
                xlSheet.Cells(6, 2) = "各項支出名稱"
                xlSheet.Cells(6, 3) = "數量"
                xlSheet.Cells(6, 4) = "成本"
                xlSheet.Cells(6, 5) = "售價"
                xlSheet.Cells(6, 6) = "總成本"
                xlSheet.Cells(6, 7) = "總售價"
                xlSheet.Cells(6, 8) = "利潤"
                xlSheet.Cells(6, 9) = "備註"

                Dim 總成本 As Double = 0.0  '初始化總成本
                Dim 總售價 As Double = 0.0  '初始化總售價
                Dim 利潤 As Double = 0.0    '初始化利潤

                N2 = 7
                ' Each grid row becomes one sheet row. Cell values are passed as "#,##0" strings
                ' rounded to whole numbers, while the totals are summed from unrounded Doubles.
                For index As Integer = 0 To 明細表1_dgv.Rows.Count - 1

                    xlSheet.Cells(index + 7, 1) = 明細表1_dgv.Rows(index).Cells("項次").Value
                    xlSheet.Cells(index + 7, 2) = 明細表1_dgv.Rows(index).Cells("各項支出名稱").Value
                    Dim 零件數量 As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("數量").Value)
                    Dim 零件成本 As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("成本").Value)
                    Dim 零件售價 As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("售價").Value)

                    '1. 計算總成本和總售價
                    Dim 總成本項目 As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("總成本").Value)
                    總成本 += 總成本項目
                    Dim 總售價項目 As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("總售價").Value)
                    總售價 += 總售價項目

                    '2. 計算項目的利潤
                    Dim 利潤_i As Double = Convert.ToDouble(明細表1_dgv.Rows(index).Cells("利潤").Value)
                    利潤 += 利潤_i

                    xlSheet.Cells(index + 7, 3) = 零件數量.ToString("#,##0")
                    xlSheet.Cells(index + 7, 4) = 零件成本.ToString("#,##0")
                    xlSheet.Cells(index + 7, 5) = 零件售價.ToString("#,##0")
                    xlSheet.Cells(index + 7, 6) = 總成本項目.ToString("#,##0")
                    xlSheet.Cells(index + 7, 7) = 總售價項目.ToString("#,##0")
                    xlSheet.Cells(index + 7, 8) = 利潤_i.ToString("#,##0")
                    xlSheet.Cells(index + 7, 9) = 明細表1_dgv.Rows(index).Cells("備註").Value

                    ' Items start at row 7, so the totals row falls directly under the last item.
                    ' With 3 items they fill rows 7 to 9 and the totals go in row 10. With no rows
                    ' N2 stays 7, so the totals go in row 7.
                    N2 = index + 8

                Next

                ' 總計 labels column 5 of the totals row, and the three sums go in columns 6 to 8
                ' under 總成本, 總售價 and 利潤.
                xlSheet.Cells(N2, 5) = "總計"
                '3. 輸出總成本和總售價
                xlSheet.Cells(N2, 6) = 總成本.ToString("#,##0")
                xlSheet.Cells(N2, 7) = 總售價.ToString("#,##0")
                xlSheet.Cells(N2, 8) = 利潤.ToString("#,##0")

                Call AA(xlApp, xlSheet)
                xlSheet.PageSetup.PrintArea = ""
                'Minimize Excel View
                xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
                MsgBox("匯成EXCEL成功")
            End If
        End If

    End Sub
End Class
End Namespace
