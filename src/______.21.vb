' Backs part of a vehicle sales form: it formats payment boxes, saves customer and control data,
' and adds, saves, deletes and renumbers detail and warehouse rows. Each database step follows one
' pattern. Fields of 全域變數 are filled first, then a SQL_ routine runs. The result is read through
' the shared dr, and the shared conn is closed before the next query. Set_流水號 and Set_流水號1 pick
' the next unused serial into 新流水1 and 全域變數.PA19, so they run before the inserts that follow them.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.ComTypes
Imports System.Linq.Expressions
Imports System.Data.OleDb
Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reformats the credit card amount as a whole number with thousands separators, then totals
    ''' cash, cheque and credit card into 全部_tb. Double.TryParse accepts the group separators added
    ''' here, so "1,000" + "0" + "2,500" gives "3500". The total is written without separators. If
    ''' any box is empty or unparsable, the total is left unchanged.
    ''' </summary>
    Private Sub 信用卡_tb_Leave(sender As Object, e As EventArgs) Handles 信用卡_tb.Leave
        If Not String.IsNullOrEmpty(信用卡_tb.Text) AndAlso IsNumeric(信用卡_tb.Text) Then
            ' Rounds on formatting: 1234.56 becomes "1,235".
            Dim num As Double = CDbl(信用卡_tb.Text)
            信用卡_tb.Text = num.ToString("#,##0")
            ' 計算總和並更新全部_tb
            Dim 現金值, 支票值, 信用卡值 As Double
            If Double.TryParse(現金_tb.Text, 現金值) AndAlso
           Double.TryParse(支票_tb.Text, 支票值) AndAlso
           Double.TryParse(信用卡_tb.Text, 信用卡值) Then
                全部_tb.Text = (現金值 + 支票值 + 信用卡值).ToString()
            End If
        End If
    End Sub
    ''' <summary>
    ''' LostFocus fires after Leave, so the "0" written here does not feed this exit's total; it is
    ''' picked up when another payment box is left.
    ''' </summary>
    Private Sub 信用卡_tb_LostFocus(sender As Object, e As EventArgs) Handles 信用卡_tb.LostFocus
        ' 防止空值情況
        If String.IsNullOrWhiteSpace(信用卡_tb.Text) Then
            信用卡_tb.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Filters single keystrokes only, not where they land, so text such as "1-2" can still be
    ''' typed; Leave then finds it non-numeric and leaves it as typed.
    ''' </summary>
    Private Sub 信用卡_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 信用卡_tb.KeyPress
        ' 僅允許輸入數字、小數點、負號及刪除鍵
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True ' 緊止其他非數字鍵輸入
        End If
    End Sub
    ''' <summary>
    ''' Formats the credit amount only; unlike cash, cheque and card, it is not added into 全部_tb.
    ''' </summary>
    Private Sub 賒帳_tb_Leave(sender As Object, e As EventArgs) Handles 賒帳_tb.Leave
        If Not String.IsNullOrEmpty(賒帳_tb.Text) AndAlso IsNumeric(賒帳_tb.Text) Then
            Dim num As Double = CDbl(賒帳_tb.Text)
            賒帳_tb.Text = num.ToString("#,##0")
        End If
    End Sub
    Private Sub 賒帳_tb_LostFocus(sender As Object, e As EventArgs) Handles 賒帳_tb.LostFocus
        ' 防止空值情況
        If String.IsNullOrWhiteSpace(賒帳_tb.Text) Then
            賒帳_tb.Text = "0"
        End If
    End Sub
    Private Sub 賒帳_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 賒帳_tb.KeyPress
        ' 僅允許輸入數字、小數點、負號及刪除鍵
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True ' 緊止其他非數字鍵輸入
        End If
    End Sub
    ''' <summary>
    ''' Same formatting and three-way total as the credit card box, triggered from the cheque box.
    ''' </summary>
    Private Sub 支票_tb_Leave(sender As Object, e As EventArgs) Handles 支票_tb.Leave
        If Not String.IsNullOrEmpty(支票_tb.Text) AndAlso IsNumeric(支票_tb.Text) Then
            Dim num As Double = CDbl(支票_tb.Text)
            支票_tb.Text = num.ToString("#,##0")
            ' 計算總和並更新全部_tb
            Dim 現金值, 支票值, 信用卡值 As Double
            If Double.TryParse(現金_tb.Text, 現金值) AndAlso
           Double.TryParse(支票_tb.Text, 支票值) AndAlso
           Double.TryParse(信用卡_tb.Text, 信用卡值) Then
                全部_tb.Text = (現金值 + 支票值 + 信用卡值).ToString()
            End If
        End If
    End Sub
    Private Sub 支票_tb_LostFocus(sender As Object, e As EventArgs) Handles 支票_tb.LostFocus
        ' 防止空值情況
        If String.IsNullOrWhiteSpace(支票_tb.Text) Then
            支票_tb.Text = "0"
        End If
    End Sub
    Private Sub 支票_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 支票_tb.KeyPress
        ' 僅允許輸入數字、小數點、負號及刪除鍵
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True ' 緊止其他非數字鍵輸入
        End If
    End Sub
    ''' <summary>
    ''' Saves up to three customers (buyer, seller, car owner) and then the control record. Each
    ''' customer block runs only when both its name and plate are filled. An existing customer is
    ''' updated; otherwise a new ID is made from the last stored 流水號 and the customer is inserted.
    ''' 供應商編號_tb serves as the scratch holder for that ID.
    ''' </summary>
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If 買入車主名稱_tb.Text <> "" And 買入牌照號碼_tb.Text <> "" Then
            SQL_車輛銷售管理_查詢客戶資料()
            ' A row from the lookup means the customer already exists.
            If dr.Read Then
                SQL_車輛銷售管理_修改客戶資料()
            Else
                SQL_客戶資料表_最後一筆資料()
                If dr.Read Then
                    供應商編號_tb.Text = dr("流水號").ToString
                Else
                    供應商編號_tb.Text = "CL00000"
                End If
                ' Closes the lookup's connection before the insert opens its own.
                conn.Close()
                ' Takes the last five characters as the counter. "CL00042" gives 42 + 1 = 43,
                ' which the branches below pad back to five digits as "CL00043".
                Dim NUM As Integer = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                If NUM < 10 Then
                    供應商編號_tb.Text = "CL0000" & NUM
                ElseIf NUM > 9 And NUM < 100 Then
                    供應商編號_tb.Text = "CL000" & NUM
                ElseIf NUM > 99 And NUM < 1000 Then
                    供應商編號_tb.Text = "CL00" & NUM
                ElseIf NUM > 999 And NUM < 10000 Then
                    供應商編號_tb.Text = "CL0" & NUM
                ElseIf NUM > 9999 And NUM < 100000 Then
                    供應商編號_tb.Text = "CL" & NUM
                End If
                SQL_車輛銷售管理_新增客戶資料()
                conn.Close()
            End If
        End If

        ' Seller block; it uses the "1" variants of the lookup, update and insert routines, while
        ' the ID generation is identical.
        If 賣出車主名稱_tb.Text <> "" And 賣出牌照號碼_tb.Text <> "" Then
            SQL_車輛銷售管理_查詢客戶資料1()
            If dr.Read Then
                SQL_車輛銷售管理_修改客戶資料1()
            Else
                SQL_客戶資料表_最後一筆資料()
                If dr.Read Then
                    供應商編號_tb.Text = dr("流水號").ToString
                Else
                    供應商編號_tb.Text = "CL00000"
                End If
                conn.Close()
                Dim NUM As Integer = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                If NUM < 10 Then
                    供應商編號_tb.Text = "CL0000" & NUM
                ElseIf NUM > 9 And NUM < 100 Then
                    供應商編號_tb.Text = "CL000" & NUM
                ElseIf NUM > 99 And NUM < 1000 Then
                    供應商編號_tb.Text = "CL00" & NUM
                ElseIf NUM > 999 And NUM < 10000 Then
                    供應商編號_tb.Text = "CL0" & NUM
                ElseIf NUM > 9999 And NUM < 100000 Then
                    供應商編號_tb.Text = "CL" & NUM
                End If
                SQL_車輛銷售管理_新增客戶資料1()
                conn.Close()
            End If
        End If
        ' Car owner block; it reuses the same lookup and update routines as the buyer block.
        If 車主名稱_tb.Text <> "" And 車號_tb.Text <> "" Then
            SQL_車輛銷售管理_查詢客戶資料()
            If dr.Read Then
                SQL_車輛銷售管理_修改客戶資料()
            Else
                SQL_客戶資料表_最後一筆資料()
                If dr.Read Then
                    供應商編號_tb.Text = dr("流水號").ToString
                Else
                    供應商編號_tb.Text = "CL00000"
                End If
                conn.Close()
                Dim NUM As Integer = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                If NUM < 10 Then
                    供應商編號_tb.Text = "CL0000" & NUM
                ElseIf NUM > 9 And NUM < 100 Then
                    供應商編號_tb.Text = "CL000" & NUM
                ElseIf NUM > 99 And NUM < 1000 Then
                    供應商編號_tb.Text = "CL00" & NUM
                ElseIf NUM > 999 And NUM < 10000 Then
                    供應商編號_tb.Text = "CL0" & NUM
                ElseIf NUM > 9999 And NUM < 100000 Then
                    供應商編號_tb.Text = "CL" & NUM
                End If
                SQL_車輛銷售管理_新增客戶資料()
                conn.Close()
            End If
        End If

        ' Runs whether or not any customer block ran.
        SQL_車輛銷售管理_控制表修改()
        conn.Close()
        MsgBox("儲存成功!!")
        Set_清單1()
        ' Level "00" users keep every button as it is; other users get the editing buttons locked
        ' once 已交車_cb is checked, and unlocked otherwise.
        If 全域變數.登入人級別 <> "00" Then
            If 已交車_cb.Checked = True Then
                修改_bt.Enabled = False
                刪除_bt.Enabled = False
                查詢1_bt.Enabled = False
                查詢2_bt.Enabled = False
                收支單中新增一筆資料_bt.Enabled = False
                收支單中新增一筆空白資料_bt.Enabled = False
                刪除選中的一筆資料_bt.Enabled = False
                申請_bt.Enabled = False
            Else
                修改_bt.Enabled = True
                刪除_bt.Enabled = True
                查詢1_bt.Enabled = True
                查詢2_bt.Enabled = True
                收支單中新增一筆資料_bt.Enabled = True
                收支單中新增一筆空白資料_bt.Enabled = True
                刪除選中的一筆資料_bt.Enabled = True
                申請_bt.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a blank detail row to the order in 單號_tb. Set_流水號 first reserves a free serial. The
    ''' order's last item number plus one, padded to three digits, then goes through 全域變數.PA15 to
    ''' the insert.
    ''' </summary>
    Private Sub 收支單中新增一筆空白資料_bt_Click(sender As Object, e As EventArgs) Handles 收支單中新增一筆空白資料_bt.Click
        If 單號_tb.Text = "" Then
            MsgBox("未選擇單號!!")
            Exit Sub
        End If
        Set_流水號()
        全域變數.PA = 單號_tb.Text
        SQL_車輛銷售管理_查詢最後一筆單號項次()
        全域變數.PA = ""
        ' No existing rows leaves "00", so the first item becomes "001"; a last item of "099"
        ' becomes "100".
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
        全域變數.PA15 = 新項次
        SQL_車輛銷售管理_新增明細表()
        conn.Close()
        Set_清單3()
        MsgBox("明細表新增成功!!")
    End Sub

    ''' <summary>
    ''' Saves every row of 明細表1_dgv first, then appends a blank row exactly as 收支單中新增一筆空白資料_bt_Click
    ''' does. The save loop runs before the 單號 check, so rows are saved even when no order is
    ''' selected.
    ''' </summary>
    Private Sub 收支單中新增一筆空白資料1_bt_Click(sender As Object, e As EventArgs) Handles 收支單中新增一筆空白資料1_bt.Click
        Dim i As Integer
        ' RowCount is the last index; an empty grid gives 0 To -1 and the loop body never runs.
        Dim RowCount = 明細表1_dgv.Rows.Count - 1
        For i = 0 To RowCount
            全域變數.PA1 = 明細表1_dgv.Rows(i).Cells("各項支出名稱").Value.ToString
            全域變數.PA2 = 明細表1_dgv.Rows(i).Cells("數量").Value.ToString
            全域變數.PA3 = 明細表1_dgv.Rows(i).Cells("售價").Value
            全域變數.PA4 = 明細表1_dgv.Rows(i).Cells("備註").Value.ToString
            全域變數.PA5 = 明細表1_dgv.Rows(i).Cells("料號").Value.ToString
            全域變數.PA6 = 明細表1_dgv.Rows(i).Cells("項次").Value.ToString
            全域變數.PA10 = 明細表1_dgv.Rows(i).Cells("流水號").Value.ToString
            全域變數.PA8 = 明細表1_dgv.Rows(i).Cells("成本").Value.ToString
            全域變數.BL3 = 明細表1_dgv.Rows(i).Cells("已儲存").Value
            全域變數.PA7 = 明細表1_dgv.Rows(i).Cells("狀態").Value.ToString

            SQL_車輛銷售管理_修改明細表()
            conn.Close()

            ' Only rows whose 狀態 is "物料" touch the warehouse table: unsaved ones get a new record
            ' with a fresh Set_流水號1 serial, while saved ones are updated.
            If 全域變數.PA7 = "物料" Then
                If 全域變數.BL3 = False Then
                    Set_日期格式轉換()
                    Set_流水號1()
                    SQL_車輛銷售管理_新增倉儲明細表()
                    conn.Close()
                Else
                    SQL_車輛銷售管理_修改倉儲明細表()
                    conn.Close()
                End If
            End If
        Next
        If 單號_tb.Text = "" Then
            MsgBox("未選擇單號!!")
            Exit Sub
        Else
            Set_流水號()
            全域變數.PA = 單號_tb.Text
            SQL_車輛銷售管理_查詢最後一筆單號項次()
            全域變數.PA = ""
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
            全域變數.PA15 = 新項次
            SQL_車輛銷售管理_新增明細表()
            conn.Close()
            Set_清單3()
            MsgBox("明細表新增成功!!")
        End If
    End Sub

    ''' <summary>
    ''' Finds the first serial of the form "C" + two-digit year + two-digit month + two-digit day +
    ''' three-digit counter that the detail table does not already hold. The date comes from
    ''' 選擇日期_dtp, and counter 7 gives the suffix "007". If all 1000 counters are taken, 新流水1 is left
    ''' holding the counter-999 value.
    ''' </summary>
    Private Sub Set_流水號()
        conn.Close()
        dr.Close()

        For I = 0 To 999
            Dim MM As String
            Dim DD As String
            Dim MyDate As System.DateTime
            MyDate = 選擇日期_dtp.Value
            ' Substring(2, 2) of a four-digit year keeps its last two digits.
            Dim yy = MyDate.Year.ToString().Substring(2, 2)
            If MyDate.Month < 10 Then
                MM = "0" & MyDate.Month.ToString
            Else
                MM = MyDate.Month.ToString
            End If
            If MyDate.Day < 10 Then
                DD = "0" & MyDate.Day.ToString
            Else
                DD = MyDate.Day.ToString
            End If
            If I < 10 Then
                新流水1 = "C" & yy & MM & DD & "00" & I
            ElseIf I > 9 And I < 100 Then
                新流水1 = "C" & yy & MM & DD & "0" & I
            ElseIf I > 99 Then
                新流水1 = "C" & yy & MM & DD & I
            End If

            全域變數.PA19 = 新流水1
            SQL_車輛銷售管理_查詢明細表流水號()
            If dr.Read Then
                conn.Close()
            Else
                conn.Close()
                ' Setting the loop variable to 999 makes Next step it to 1000, ending the search
                ' with 新流水1 holding the free serial.
                I = 999
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes the selected row's warehouse and detail records, then renumbers the remaining items
    ''' in grid order. It then recomputes the price and cost totals and rederives profit or sale
    ''' price.
    ''' </summary>
    Private Sub 刪除選中的一筆資料_bt_Click(sender As Object, e As EventArgs) Handles 刪除選中的一筆資料_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("未選擇需要刪除的資料。")
            Exit Sub
        End If
        ' Placed above the two delete calls: zeroes TextBox1.
        TextBox1.Text = "0"
        SQL_車輛銷售管理_刪除倉儲明細表()
        conn.Close()
        SQL_車輛銷售管理_刪除明細表項次()
        conn.Close()
        Set_清單3()
        Dim gICount As Integer
        gICount = 0
        ' PA17 holds each row's old item number and PA18 its new one; after deleting "003" from
        ' 001, 002, 003, 004, row "004" becomes "003".
        For i = 0 To 明細表_dgv.Rows.Count - 1
            全域變數.PA17 = 明細表_dgv.Rows(i).Cells("項次").Value
            gICount = gICount + 1
            If gICount < 10 Then
                新項次 = "00" & gICount
            ElseIf gICount > 9 And gICount < 100 Then
                新項次 = "0" & gICount
            ElseIf gICount > 99 Then
                新項次 = gICount
            End If
            全域變數.PA18 = 新項次
            SQL_車輛銷售管理_修改明細表項次()
            conn.Close()
        Next
        Set_清單3()
        流水號_tb.Text = ""
        Dim n As Integer
        Dim m As Integer
        For i = 0 To 明細表_dgv.Rows.Count - 1
            ' Cell values are added into Integer accumulators through implicit conversion; 總售價
            ' feeds 支出合計_tb and 總成本 feeds 總成本_tb.
            n += 明細表_dgv.Rows(i).Cells("總售價").Value
            m += 明細表_dgv.Rows(i).Cells("總成本").Value
        Next
        支出合計_tb.Text = Format(Val(n), "#,##0")
        總成本_tb.Text = Format(Val(m), "#,##0")
        MsgBox("刪除成功。")

        Dim originalText1 As String = 進價_tb.Text
        Dim originalText2 As String = 總成本_tb.Text
        Dim originalText3 As String = 售價_tb.Text

        Dim textWithoutCommas1 As String = originalText1.Replace(",", "")
        Dim textWithoutCommas2 As String = originalText2.Replace(",", "")
        Dim textWithoutCommas3 As String = originalText3.Replace(",", "")
        ' These boxes must hold whole numbers, optionally with commas, or Integer.Parse throws.
        Dim value1 = Integer.Parse(textWithoutCommas1)
        Dim value2 = Integer.Parse(textWithoutCommas2)
        Dim value3 = Integer.Parse(textWithoutCommas3)
        Dim numericValue As Double = Convert.ToDouble(利潤率.Value)

        總利潤_tb.Text = ((value1 + value2) * numericValue / 100).ToString("#,##0")
        ' When boo1 is True, the sale price is fixed and profit becomes price minus cost: 150,000
        ' − 120,000 = 30,000. Otherwise the price is rebuilt as cost plus that profit: 132,000.
        If boo1 = True Then
            總利潤_tb.Text = (value3 - (value1 + value2)).ToString("#,##0")
        Else
            售價_tb.Text = (value1 + value2 + ((value1 + value2) * numericValue / 100)).ToString("#,##0")
        End If
    End Sub

    ''' <summary>
    ''' Counterpart for 明細表1_dgv; it zeroes 庫存量1 instead of TextBox1 and does not recompute the
    ''' totals or profit.
    ''' </summary>
    Private Sub 刪除選中的一筆資料1_bt_Click(sender As Object, e As EventArgs) Handles 刪除選中的一筆資料1_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("未選擇需要刪除的資料。")
            Exit Sub
        End If
        庫存量1.Text = "0"
        SQL_車輛銷售管理_刪除倉儲明細表()
        conn.Close()
        SQL_車輛銷售管理_刪除明細表項次()
        conn.Close()
        Set_清單3()
        Dim gICount As Integer
        gICount = 0
        For i = 0 To 明細表1_dgv.Rows.Count - 1
            全域變數.PA17 = 明細表1_dgv.Rows(i).Cells("項次").Value
            gICount = gICount + 1
            If gICount < 10 Then
                新項次 = "00" & gICount
            ElseIf gICount > 9 And gICount < 100 Then
                新項次 = "0" & gICount
            ElseIf gICount > 99 Then
                新項次 = gICount
            End If
            全域變數.PA18 = 新項次
            SQL_車輛銷售管理_修改明細表項次()
            conn.Close()
        Next
        Set_清單3()
        流水號_tb.Text = ""
        MsgBox("刪除成功。")
    End Sub

    ''' <summary>
    ''' Saves every row of 明細表_dgv. For "物料" rows it only inserts warehouse records for unsaved
    ''' rows; saved rows get no warehouse update here, unlike 申請1_bt_Click.
    ''' </summary>
    Private Sub 申請_bt_Click(sender As Object, e As EventArgs) Handles 申請_bt.Click
        ' 確認明細表.Rows 中的每一行
        For i = 0 To 明細表_dgv.Rows.Count - 1
            全域變數.PA1 = 明細表_dgv.Rows(i).Cells("各項支出名稱").Value.ToString
            全域變數.PA2 = 明細表_dgv.Rows(i).Cells("數量").Value.ToString
            全域變數.PA3 = 明細表_dgv.Rows(i).Cells("售價").Value
            全域變數.PA4 = 明細表_dgv.Rows(i).Cells("備註").Value.ToString
            全域變數.PA5 = 明細表_dgv.Rows(i).Cells("料號").Value.ToString
            全域變數.PA6 = 明細表_dgv.Rows(i).Cells("項次").Value.ToString
            全域變數.PA10 = 明細表_dgv.Rows(i).Cells("流水號").Value.ToString
            全域變數.PA8 = 明細表_dgv.Rows(i).Cells("成本").Value.ToString
            全域變數.BL3 = 明細表_dgv.Rows(i).Cells("已儲存").Value
            全域變數.PA7 = 明細表_dgv.Rows(i).Cells("狀態").Value.ToString

            SQL_車輛銷售管理_修改明細表()
            conn.Close()
            If 全域變數.PA7 = "物料" Then
                If 全域變數.BL3 = False Then
                    Set_日期格式轉換()
                    Set_流水號1()
                    SQL_車輛銷售管理_新增倉儲明細表()
                    conn.Close()
                End If
            End If
        Next
        Set_清單3()
        MsgBox("儲存成功。")
    End Sub

    ''' <summary>
    ''' Same save loop over 明細表1_dgv, but saved "物料" rows also have their warehouse record updated.
    ''' </summary>
    Private Sub 申請1_bt_Click(sender As Object, e As EventArgs) Handles 申請1_bt.Click
        ' 確認明細表.Rows 中的每一行
        For i = 0 To 明細表1_dgv.Rows.Count - 1
            全域變數.PA1 = 明細表1_dgv.Rows(i).Cells("各項支出名稱").Value.ToString
            全域變數.PA2 = 明細表1_dgv.Rows(i).Cells("數量").Value.ToString
            全域變數.PA3 = 明細表1_dgv.Rows(i).Cells("售價").Value
            全域變數.PA4 = 明細表1_dgv.Rows(i).Cells("備註").Value.ToString
            全域變數.PA5 = 明細表1_dgv.Rows(i).Cells("料號").Value.ToString
            全域變數.PA6 = 明細表1_dgv.Rows(i).Cells("項次").Value.ToString
            全域變數.PA10 = 明細表1_dgv.Rows(i).Cells("流水號").Value.ToString
            全域變數.PA8 = 明細表1_dgv.Rows(i).Cells("成本").Value.ToString
            全域變數.BL3 = 明細表1_dgv.Rows(i).Cells("已儲存").Value
            全域變數.PA7 = 明細表1_dgv.Rows(i).Cells("狀態").Value.ToString

            SQL_車輛銷售管理_修改明細表()
            conn.Close()

            If 全域變數.PA7 = "物料" Then
                If 全域變數.BL3 = False Then
                    Set_日期格式轉換()
                    Set_流水號1()
                    SQL_車輛銷售管理_新增倉儲明細表()
                    conn.Close()
                Else
                    SQL_車輛銷售管理_修改倉儲明細表()
                    conn.Close()
                End If
            End If
        Next
        Set_清單3()
        MsgBox("儲存成功。")
    End Sub

    ''' <summary>
    ''' Finds a free receipt serial of the form "Z" + four-digit year + month + day + three-digit
    ''' counter. It is based on Today rather than the date picker and is checked against the
    ''' material receipt table, using the same early-exit loop as Set_流水號.
    ''' </summary>
    Private Sub Set_流水號1()
        conn.Close()
        Dim MyDate As System.DateTime
        Dim MM As String
        Dim DD As String
        dr.Close()
        For I = 0 To 999
            MyDate = Today

            Dim yy = MyDate.Year.ToString
            If MyDate.Month < 10 Then
                MM = "0" & MyDate.Month.ToString
            Else
                MM = MyDate.Month.ToString
            End If
            If MyDate.Day < 10 Then
                DD = "0" & MyDate.Day.ToString
            Else
                DD = MyDate.Day.ToString
            End If

            If I < 10 Then
                新流水1 = "Z" & yy & MM & DD & "00" & I
            ElseIf I > 9 And I < 100 Then
                新流水1 = "Z" & yy & MM & DD & "0" & I
            ElseIf I > 99 Then
                新流水1 = "Z" & yy & MM & DD & I
            End If

            全域變數.PA19 = 新流水1
            SQL_物料入庫系統_查詢入庫明細流水號()
            If dr.Read Then
                conn.Close()
            Else
                conn.Close()
                I = 999
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the stock grid and writes the net quantity, received minus issued, into TextBox1 or
    ''' 庫存量1 according to 全域變數.車廠型態.
    ''' </summary>
    Private Sub Set_清單4()
        庫存_dgv.DataSource = Nothing
        ' Without clearing, da.Fill would append the new rows to the table already in ds3.
        ds3.Clear()
        庫存_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        庫存_dgv.ColumnHeadersHeight = 25
        庫存_dgv.AllowUserToAddRows = False
        庫存_dgv.RowTemplate.Height = 30
        ' Only opens conn when closed, since Open on an already open connection throws.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL_車輛銷售管理_查詢庫存量()
        da.Fill(ds3)
        庫存_dgv.DataSource = ds3.Tables(0)
        conn.Close()
        N3 = 0
        ' 循環遍歷表格中的每一行
        For i As Integer = 0 To 庫存_dgv.Rows.Count - 1
            N3 += 庫存_dgv.Rows(i).Cells("入庫數量").Value
            N3 -= 庫存_dgv.Rows(i).Cells("出庫數量").Value
        Next
        If 全域變數.車廠型態 = True Then
            TextBox1.Text = N3
        Else
            庫存量1.Text = N3
        End If
    End Sub

End Class
End Namespace
