' Handles saving, row selection, deletion and price entry on the vehicle sales form. The form has
' two layouts, chosen by 全域變數.車廠型態: one with buyer and seller owner fields and one with a single
' owner and payment fields. The handlers read the shared dr after each SQL_ helper call and close
' the shared conn themselves. The flag boo1 chooses between two price rules: when True, price
' edits recompute the profit from the sale price; when False, they recompute the sale price from
' the profit rate. Saving and row clicks end by locking or unlocking the editing buttons from
' 已交車_cb for users whose level is not "00".
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits Form

    ''' <summary>
    ''' Saves the current record. For each owner that has both a name and a plate or car number, it
    ''' updates the matching customer row or inserts a new one under the next serial, then updates
    ''' the control table and reloads the list through Set_清單1.
    ''' </summary>
    Private Sub 確認新增_bt_Click(sender As Object, e As EventArgs) Handles 確認新增_bt.Click


        ' The layout with buyer and seller fields refuses to save unless the buyer name and buyer
        ' plate are both filled; the other layout skips this check.
        If 全域變數.車廠型態 = True Then
            If 買入車主名稱_tb.Text = "" Or 買入牌照號碼_tb.Text = "" Then
                MsgBox("資料未輸入完成!!")
            Else
                新增_bt.Enabled = True
                確認新增_bt.Enabled = False
                修改_bt.Enabled = True
                '客戶資料表
                If 買入車主名稱_tb.Text <> "" And 買入牌照號碼_tb.Text <> "" Then
                    ' dr holds the result of the customer lookup, so a row read here means the
                    ' customer exists and is updated instead of inserted.
                    SQL_車輛銷售管理_查詢客戶資料()
                    If dr.Read Then
                        SQL_車輛銷售管理_修改客戶資料()
                    Else
                        ' The next serial comes from the last customer record; with no records,
                        ' the seed "CL00000" makes the first new serial CL00001.
                        SQL_客戶資料表_最後一筆資料()
                        If dr.Read Then
                            供應商編號_tb.Text = dr("流水號").ToString
                        Else
                            供應商編號_tb.Text = "CL00000"
                        End If
                        ' The connection is closed after reading the last serial and again after
                        ' the insert, because the shared conn is reused by each helper.
                        conn.Close()
                        ' The last five characters of the serial are parsed and incremented, then
                        ' padded back to five digits after "CL". For example, CL00042 gives 42 + 1
                        ' = 43, and the < 100 branch builds "CL000" & 43 = "CL00043". At 100000 or
                        ' more no branch matches and 供應商編號_tb keeps the last read serial.
                        Dim 單號 As Integer
                        單號 = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                        If 單號 < 10 Then
                            供應商編號_tb.Text = "CL0000" & 單號
                        ElseIf 單號 > 9 And 單號 < 100 Then
                            供應商編號_tb.Text = "CL000" & 單號
                        ElseIf 單號 > 99 And 單號 < 1000 Then
                            供應商編號_tb.Text = "CL00" & 單號
                        ElseIf 單號 > 999 And 單號 < 10000 Then
                            供應商編號_tb.Text = "CL0" & 單號
                        ElseIf 單號 > 9999 And 單號 < 100000 Then
                            供應商編號_tb.Text = "CL" & 單號
                        End If
                        ' The insert helper is called after 供應商編號_tb holds the new padded serial.
                        SQL_車輛銷售管理_新增客戶資料()
                        conn.Close()
                    End If
                End If

                ' The seller is handled the same way as the buyer, through the ...1 variants of
                ' the lookup, update and insert helpers; an empty seller name or plate skips it.
                If 賣出車主名稱_tb.Text <> "" And 賣出牌照號碼_tb.Text <> "" Then
                    SQL_車輛銷售管理_查詢客戶資料1()
                    If dr.Read Then
                        SQL_車輛銷售管理_修改客戶資料1()
                    Else
                        ' Buyer and seller both draw from the same last-record query, so when both
                        ' are new, the seller's serial follows the buyer's just-inserted one.
                        SQL_客戶資料表_最後一筆資料()
                        If dr.Read Then
                            供應商編號_tb.Text = dr("流水號").ToString
                        Else
                            供應商編號_tb.Text = "CL00000"
                        End If
                        conn.Close()
                        Dim 單號 As Integer
                        單號 = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                        If 單號 < 10 Then
                            供應商編號_tb.Text = "CL0000" & 單號
                        ElseIf 單號 > 9 And 單號 < 100 Then
                            供應商編號_tb.Text = "CL000" & 單號
                        ElseIf 單號 > 99 And 單號 < 1000 Then
                            供應商編號_tb.Text = "CL00" & 單號
                        ElseIf 單號 > 999 And 單號 < 10000 Then
                            供應商編號_tb.Text = "CL0" & 單號
                        ElseIf 單號 > 9999 And 單號 < 100000 Then
                            供應商編號_tb.Text = "CL" & 單號
                        End If
                        SQL_車輛銷售管理_新增客戶資料1()
                        conn.Close()
                    End If
                End If

                ' The control table row is updated only after both customer records are written,
                ' then the list is refreshed so the grid shows the saved values.
                SQL_車輛銷售管理_控制表修改()
                conn.Close()
                MsgBox("儲存成功!!")
                Set_清單1()

            End If
            ' Level "00" keeps every button as it is; any other level loses the edit, delete,
            ' query, ledger and apply buttons once the car is marked delivered. This block runs
            ' even when the required-field check above failed.
            If Not 全域變數.登入人級別 = "00" Then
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

        Else


            新增_bt.Enabled = True
            確認新增_bt.Enabled = False
            修改_bt.Enabled = True
            '客戶資料表
            If 車主名稱_tb.Text <> "" And 車號_tb.Text <> "" Then
                ' The single-owner layout upserts only one customer, keyed on 車主名稱_tb and 車號_tb,
                ' using the same serial rule as above.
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
                    Dim 單號 As Integer
                    單號 = Double.Parse(Microsoft.VisualBasic.Right(供應商編號_tb.Text, 5)) + 1
                    If 單號 < 10 Then
                        供應商編號_tb.Text = "CL0000" & 單號
                    ElseIf 單號 > 9 And 單號 < 100 Then
                        供應商編號_tb.Text = "CL000" & 單號
                    ElseIf 單號 > 99 And 單號 < 1000 Then
                        供應商編號_tb.Text = "CL00" & 單號
                    ElseIf 單號 > 999 And 單號 < 10000 Then
                        供應商編號_tb.Text = "CL0" & 單號
                    ElseIf 單號 > 9999 And 單號 < 100000 Then
                        供應商編號_tb.Text = "CL" & 單號
                    End If
                    SQL_車輛銷售管理_新增客戶資料()
                    conn.Close()
                End If
            End If
            '客戶資料表 = 買入
            SQL_車輛銷售管理_控制表修改()
            conn.Close()
            MsgBox("儲存成功!!")
            Set_清單1()


        End If


    End Sub

    ''' <summary>
    ''' Loads the clicked grid row into the form by fixed column positions 0 to 26, so the grid's
    ''' column order must match these indexes.
    ''' </summary>
    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick

        ' boo1 is True while the row loads. Setting 售價_tb, 進價_tb and 利潤率 fires their change
        ' handlers, and with the flag set those handlers recompute only the profit instead of
        ' rewriting the loaded sale price. It is reset to False at the end.
        boo1 = True

        ' A header click (row -1) loads nothing, but the button locking further down still runs.
        If e.RowIndex = -1 Then
        Else
            If 全域變數.車廠型態 = True Then
                總利潤_tb.Text = "0"

                單號_tb.Text = 控制表_dgv.Item(0, e.RowIndex).Value.ToString 'SI
                廠牌_tb.Text = 控制表_dgv.Item(1, e.RowIndex).Value.ToString 'MODELDESC
                年分_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString
                引擎_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
                買入牌照號碼_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
                買入顏色_tb.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString
                買入車主名稱_tb.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
                買入車主電話_tb.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
                買入車主地址_tb.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
                售價_tb.Text = Format(Val(控制表_dgv.Item(20, e.RowIndex).Value), "#,##0")
                進價_tb.Text = Format(Val(控制表_dgv.Item(10, e.RowIndex).Value), "#,##0")
                買入經手人_tb.Text = 控制表_dgv.Item(11, e.RowIndex).Value.ToString
                賣出牌照號碼_tb.Text = 控制表_dgv.Item(15, e.RowIndex).Value.ToString
                賣出顏色_tb.Text = 控制表_dgv.Item(16, e.RowIndex).Value.ToString
                賣出車主名稱_tb.Text = 控制表_dgv.Item(17, e.RowIndex).Value.ToString
                賣出車主電話_tb.Text = 控制表_dgv.Item(18, e.RowIndex).Value.ToString
                賣出車主地址_tb.Text = 控制表_dgv.Item(19, e.RowIndex).Value.ToString
                利潤率.Value = Format(Val(控制表_dgv.Item(13, e.RowIndex).Value), "")
                賣出經手人_tb.Text = 控制表_dgv.Item(21, e.RowIndex).Value.ToString
                備註_tb.Text = 控制表_dgv.Item(22, e.RowIndex).Value.ToString
                進廠里程_tb.Text = 控制表_dgv.Item(25, e.RowIndex).Value.ToString
                出廠里程_tb.Text = 控制表_dgv.Item(26, e.RowIndex).Value.ToString
                ' Checked cannot take DBNull, so a null delivered flag is shown as unchecked.
                If Not 控制表_dgv.Item(24, e.RowIndex).Value Is DBNull.Value Then
                    已交車_cb.Checked = 控制表_dgv.Item(24, e.RowIndex).Value
                Else
                    已交車_cb.Checked = False
                End If
                ' These strings are read only to test their length before the date columns are
                ' converted.
                Dim selvdat2 As String = 控制表_dgv.Item(14, e.RowIndex).Value.ToString
                Dim selvdat1 As String = 控制表_dgv.Item(23, e.RowIndex).Value.ToString
                Dim selvdat3 As String = 控制表_dgv.Item(4, e.RowIndex).Value.ToString


                ' A date with fewer than five characters, such as an empty cell, is treated as
                ' missing and shown blank through a single-space custom format. Otherwise the
                ' value is set first and the visible format is restored.
                If selvdat2.Length < 5 Then
                    賣出日期_dtp.Format = DateTimePickerFormat.Custom
                    賣出日期_dtp.CustomFormat = " "
                Else
                    賣出日期_dtp.Value = CDate(控制表_dgv.Item(14, e.RowIndex).Value.ToString)
                    賣出日期_dtp.CustomFormat = "yyyy/MM/dd"
                    賣出日期_dtp.Format = DateTimePickerFormat.Custom
                End If

                If selvdat1.Length < 5 Then
                    檢測日期_dtp.Format = DateTimePickerFormat.Custom
                    檢測日期_dtp.CustomFormat = " "
                Else
                    檢測日期_dtp.Value = CDate(控制表_dgv.Item(23, e.RowIndex).Value.ToString)
                    檢測日期_dtp.CustomFormat = "yyyy/MM/dd"
                    檢測日期_dtp.Format = DateTimePickerFormat.Custom
                End If
                If selvdat3.Length < 5 Then
                    買入日期_dtp.Format = DateTimePickerFormat.Custom
                    買入日期_dtp.CustomFormat = " "
                Else
                    買入日期_dtp.Value = CDate(控制表_dgv.Item(4, e.RowIndex).Value.ToString)
                    買入日期_dtp.CustomFormat = "yyyy/MM/dd"
                    買入日期_dtp.Format = DateTimePickerFormat.Custom
                End If

            Else
                信用卡_tb.Text = "0"
                現金_tb.Text = "0"
                賒帳_tb.Text = "0"
                支票_tb.Text = "0"

                'RO左側
                單號_tb.Text = 控制表_dgv.Item(0, e.RowIndex).Value.ToString
                車號_tb.Text = 控制表_dgv.Item(5, e.RowIndex).Value.ToString
                車主名稱_tb.Text = 控制表_dgv.Item(7, e.RowIndex).Value.ToString
                電話_tb.Text = 控制表_dgv.Item(8, e.RowIndex).Value.ToString
                地址_tb.Text = 控制表_dgv.Item(9, e.RowIndex).Value.ToString
                里程_tb.Text = 控制表_dgv.Item(25, e.RowIndex).Value.ToString
                保養預示_tb.Text = 控制表_dgv.Item(26, e.RowIndex).Value.ToString
                引擎號碼1_tb.Text = 控制表_dgv.Item(3, e.RowIndex).Value.ToString
                賒帳_tb.Text = 控制表_dgv.Item(19, e.RowIndex).Value.ToString
                出險公司_tb.Text = 控制表_dgv.Item(11, e.RowIndex).Value.ToString
                車型_tb.Text = 控制表_dgv.Item(1, e.RowIndex).Value.ToString
                年_tb.Text = 控制表_dgv.Item(2, e.RowIndex).Value.ToString
                輪胎尺寸_tb.Text = 控制表_dgv.Item(6, e.RowIndex).Value.ToString

                ' 備註1_tb is overwritten only when the note query returns a row, so without a row
                ' it keeps the previously shown note.
                SQL_車輛銷售管理_車號備註查詢()
                If dr.Read = True Then
                    備註1_tb.Text = dr("備註").ToString
                End If
                conn.Close()

                ' Cash, check and card cells may be Nothing or DBNull, and each missing one shows
                ' "0" so the sum below can parse all three.
                If 控制表_dgv.Item(20, e.RowIndex).Value Is Nothing OrElse IsDBNull(控制表_dgv.Item(20, e.RowIndex).Value) Then
                    現金_tb.Text = "0"
                Else
                    現金_tb.Text = Format(Val(控制表_dgv.Item(20, e.RowIndex).Value), "#,##0")
                End If

                If 控制表_dgv.Item(12, e.RowIndex).Value Is Nothing OrElse IsDBNull(控制表_dgv.Item(12, e.RowIndex).Value) Then
                    支票_tb.Text = "0"
                Else
                    支票_tb.Text = Format(Val(控制表_dgv.Item(12, e.RowIndex).Value), "#,##0")
                End If

                If 控制表_dgv.Item(13, e.RowIndex).Value Is Nothing OrElse IsDBNull(控制表_dgv.Item(13, e.RowIndex).Value) Then
                    信用卡_tb.Text = "0"
                Else
                    信用卡_tb.Text = Format(Val(控制表_dgv.Item(13, e.RowIndex).Value), "#,##0")
                End If

                ' 將文字轉換為數字
                Dim number1, number2, number3 As Double
                ' The three amounts are shown with thousand separators, which Double.TryParse
                ' accepts by default. For example, "12,000" + "3,000" + "0" gives 15000, written
                ' without separators.
                If Double.TryParse(現金_tb.Text, number1) AndAlso
                     Double.TryParse(支票_tb.Text, number2) AndAlso
                     Double.TryParse(信用卡_tb.Text, number3) Then

                    Dim sum As Double = number1 + number2 + number3

                    全部_tb.Text = sum.ToString()
                End If

                ' Column 24 feeds 是否收稅_cb in this layout, with null read as unchecked as above.
                If Not 控制表_dgv.Item(24, e.RowIndex).Value Is DBNull.Value Then
                    是否收稅_cb.Checked = 控制表_dgv.Item(24, e.RowIndex).Value
                Else
                    是否收稅_cb.Checked = False
                End If

                ' selvdat1 is read but only columns 23 and 4 are turned into dates here; the same
                ' under-five-characters rule blanks missing dates.
                Dim selvdat1 As String = 控制表_dgv.Item(14, e.RowIndex).Value.ToString
                Dim selvdat3 As String = 控制表_dgv.Item(23, e.RowIndex).Value.ToString
                Dim selvdat4 As String = 控制表_dgv.Item(4, e.RowIndex).Value.ToString
                If selvdat3.Length < 5 Then
                    應驗車日_dtp.Format = DateTimePickerFormat.Custom
                    應驗車日_dtp.CustomFormat = " "
                Else
                    應驗車日_dtp.Value = CDate(控制表_dgv.Item(23, e.RowIndex).Value.ToString)
                    應驗車日_dtp.CustomFormat = "yyyy/MM/dd"
                    應驗車日_dtp.Format = DateTimePickerFormat.Custom
                End If

                If selvdat4.Length < 5 Then
                    入廠日期_dtp.Format = DateTimePickerFormat.Custom
                    入廠日期_dtp.CustomFormat = " "
                Else
                    入廠日期_dtp.Value = CDate(控制表_dgv.Item(4, e.RowIndex).Value.ToString)
                    入廠日期_dtp.CustomFormat = "yyyy/MM/dd"
                    入廠日期_dtp.Format = DateTimePickerFormat.Custom
                End If


            End If
            流水號_tb.Text = ""
            ' 流水號_tb is cleared before Set_清單3 reloads the detail list for the newly selected
            ' record.
            Set_清單3()
        End If
        ' The same level and delivered-flag locking as after saving, applied to the row just
        ' loaded.
        If 全域變數.車廠型態 = True Then
            If Not 全域變數.登入人級別 = "00" Then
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

        End If
        ' Clearing boo1 lets later 利潤率 and 進價 edits recompute the sale price again.
        boo1 = False
    End Sub

    ''' <summary>
    ''' Deletes the current record from the control, detail and storage detail tables in that order,
    ''' then reloads both lists and resets every field of both layouts.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click

        新增_bt.Enabled = True
        確認新增_bt.Enabled = False
        SQL_車輛銷售管理_控制表刪除()
        SQL_車輛銷售管理_明細表刪除()
        SQL_車輛銷售管理_倉儲明細表刪除()
        ' One Close follows the three delete helpers, since they share conn.
        conn.Close()
        MsgBox("刪除成功")
        Set_清單1()
        Set_清單3()

        單號_tb.Text = "" 'SI
        廠牌_tb.Text = "" 'MODELDESC
        年分_tb.Text = ""
        引擎_tb.Text = ""
        買入牌照號碼_tb.Text = ""
        買入顏色_tb.Text = ""
        買入車主名稱_tb.Text = ""
        買入車主電話_tb.Text = ""
        買入車主地址_tb.Text = ""
        進價_tb.Text = ""
        買入經手人_tb.Text = ""
        支出合計_tb.Text = ""
        總成本_tb.Text = ""
        賣出牌照號碼_tb.Text = "" 'FENO
        賣出顏色_tb.Text = "" 'LEPMM
        賣出車主名稱_tb.Text = "" 'FNM4
        賣出車主電話_tb.Text = "" 'LOM
        賣出車主地址_tb.Text = "" 'FNM8
        售價_tb.Text = "" 'PAA
        賣出經手人_tb.Text = ""
        備註_tb.Text = "" 'DS
        引擎號碼1_tb.Text = ""
        進廠里程_tb.Text = "" 'KM
        出廠里程_tb.Text = "" 'KMO
        檢測日期_dtp.CustomFormat = "yyyy/MM/dd"
        檢測日期_dtp.Format = DateTimePickerFormat.Custom
        檢測日期_dtp.Value = Today
        買入日期_dtp.CustomFormat = "yyyy/MM/dd"
        買入日期_dtp.Format = DateTimePickerFormat.Custom
        買入日期_dtp.Value = Today
        賣出日期_dtp.CustomFormat = "yyyy/MM/dd"
        賣出日期_dtp.Format = DateTimePickerFormat.Custom
        賣出日期_dtp.Value = Today

        料號_tb.Text = ""
        品名.Text = ""
        成本.Text = ""
        總利潤_tb.Text = ""
        已交車_cb.Checked = False
        狀態_tb.Text = ""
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
        應驗車日_dtp.Format = DateTimePickerFormat.Custom
        應驗車日_dtp.CustomFormat = " "
        工資_tb.Text = ""
        零件_tb.Text = ""
        總計_tb.Text = ""
        稅金_tb.Text = ""
        信用卡_tb.Text = ""
        應收合計_tb.Text = ""
        賒帳_tb.Text = ""
        支票_tb.Text = ""
        現金_tb.Text = ""
        年_tb.Text = ""
        輪胎尺寸_tb.Text = ""
        備註1_tb.Text = ""


    End Sub

    ''' <summary>
    ''' Despite its name, this runs on MouseDown: clicking a picker that was blanked by the
    ''' single-space format restores the date format, so a date becomes visible before the user
    ''' picks one. The handlers below do the same for their pickers.
    ''' </summary>
    Private Sub 檢測日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 檢測日期_dtp.MouseDown


        檢測日期_dtp.CustomFormat = "yyyy/MM/dd"
        檢測日期_dtp.Format = DateTimePickerFormat.Custom

    End Sub

    Private Sub 買入日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 買入日期_dtp.MouseDown


        買入日期_dtp.CustomFormat = "yyyy/MM/dd"
        買入日期_dtp.Format = DateTimePickerFormat.Custom

    End Sub

    Private Sub 賣出日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 賣出日期_dtp.MouseDown


        賣出日期_dtp.CustomFormat = "yyyy/MM/dd"
        賣出日期_dtp.Format = DateTimePickerFormat.Custom

    End Sub

    Private Sub 入廠日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 入廠日期_dtp.MouseDown

        入廠日期_dtp.CustomFormat = "yyyy/MM/dd"
        入廠日期_dtp.Format = DateTimePickerFormat.Custom

    End Sub

    Private Sub 應驗車日_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 應驗車日_dtp.MouseDown

        應驗車日_dtp.CustomFormat = "yyyy/MM/dd"
        應驗車日_dtp.Format = DateTimePickerFormat.Custom
    End Sub

    ''' <summary>
    ''' Needs 售價, 進價 and 總成本 all non-empty; commas are stripped and the text must then be
    ''' whole-number text for Integer.Parse.
    ''' </summary>
    Private Sub 利潤率_ValueChanged(sender As Object, e As EventArgs) Handles 利潤率.ValueChanged

        If Not 售價_tb.Text = "" And Not 進價_tb.Text = "" And Not 總成本_tb.Text = "" Then
            Dim A As Integer
            Dim B As Integer
            Dim C As Integer
            Dim x As String = 進價_tb.Text
            Dim y As String = 總成本_tb.Text
            Dim z As String = 售價_tb.Text
            x = x.Replace(",", "")
            y = y.Replace(",", "")
            z = z.Replace(",", "")

            A = Integer.Parse(x)
            B = Integer.Parse(y)
            C = Integer.Parse(z)

            ' A is 進價, B is 總成本 and C is 售價 here. The first profit line is overwritten in the boo1
            ' True branch.
            Dim 利潤率Value As Double
            利潤率Value = Convert.ToDouble(利潤率.Value)

            總利潤_tb.Text = ((A + B) * 利潤率Value / 100).ToString("#,##0")
            ' With boo1 True, profit is sale minus total cost. Otherwise the sale price is cost
            ' plus the rate. For example, 進價 100,000, 總成本 20,000 and rate 10 give 總利潤 12,000 and
            ' 售價 120,000 × 1.1 = 132,000. Writing 售價_tb then fires 售價_tb_TextChanged, which
            ' recomputes 132,000 − 120,000 = 12,000.
            If boo1 = True Then
                總利潤_tb.Text = (C - (A + B)).ToString("#,##0")
            Else
                售價_tb.Text = ((A + B) + (((A + B) * 利潤率Value) / 100)).ToString("#,##0")
            End If


        End If


    End Sub

    ''' <summary>
    ''' Recomputes profit, or profit and sale price, whenever the purchase price text changes, with
    ''' the same three-field guard.
    ''' </summary>
    Private Sub 進價_tb_TextChanged(sender As Object, e As EventArgs) Handles 進價_tb.TextChanged
        If Not 售價_tb.Text = "" And Not 進價_tb.Text = "" And Not 總成本_tb.Text = "" Then
            Dim A As Integer
            Dim B As Integer
            Dim C As Integer
            Dim x As String = 進價_tb.Text
            Dim y As String = 總成本_tb.Text
            Dim z As String = 售價_tb.Text
            x = x.Replace(",", "")
            y = y.Replace(",", "")
            z = z.Replace(",", "")

            ' Val reads the leading number and ignores the rest, so partly typed text such as "-"
            ' gives 0 instead of failing. CInt rounds to the nearest even number on .5.
            A = CInt(Val(x))
            B = Integer.Parse(y)
            C = Integer.Parse(z)

            Dim 利潤率Value As Double
            利潤率Value = Convert.ToDouble(利潤率.Value)

            ' During a row load or after 售價_tb is left, only the profit follows the purchase
            ' price; otherwise the purchase price drives both profit and sale price.
            If boo1 = True Then
                總利潤_tb.Text = (C - (A + B)).ToString("#,##0")
            Else

                總利潤_tb.Text = ((A + B) * 利潤率Value / 100).ToString("#,##0")
                售價_tb.Text = ((A + B) + (((A + B) * 利潤率Value) / 100)).ToString("#,##0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Here A is the sale price, B the purchase price and C the total cost, the reverse order from
    ''' the two handlers above.
    ''' </summary>
    Private Sub 售價_tb_TextChanged(sender As Object, e As EventArgs) Handles 售價_tb.TextChanged

        If Not 售價_tb.Text = "" And Not 進價_tb.Text = "" And Not 總成本_tb.Text = "" Then
            Dim A As Integer
            Dim B As Integer
            Dim C As Integer
            Dim x As String = 售價_tb.Text
            Dim y As String = 進價_tb.Text
            Dim z As String = 總成本_tb.Text
            x = x.Replace(",", "")
            y = y.Replace(",", "")
            z = z.Replace(",", "")

            A = CInt(Val(x))
            B = CInt(Val(y))
            C = Integer.Parse(z)

            Dim total As Integer

            ' The profit is sale − (purchase + cost); it is shown only while boo1 is False, so
            ' loading a row leaves 總利潤_tb to the other handlers.
            total = A - (B + C)

            If boo1 = True Then

            Else
                總利潤_tb.Text = total.ToString("#,##0")
            End If
        End If

    End Sub
    '售價失去焦點
    Private Sub 售價_tb_Leave(sender As Object, e As EventArgs) Handles 售價_tb.Leave
        ' Setting boo1 makes the 利潤率 update below recompute only the profit, and later rate
        ' changes keep doing so while the flag stays True.
        boo1 = True
        ' 將數字轉換為逗號分隔的文字
        If Not String.IsNullOrEmpty(售價_tb.Text) AndAlso IsNumeric(售價_tb.Text) Then
            ' Formatting with "#,##0" rounds away decimals; for example, "1234.6" becomes "1,235".
            Dim number As Double = CDbl(售價_tb.Text)
            售價_tb.Text = number.ToString("#,##0")
        End If
        ' 將逗號分隔的文字轉換為數字
        Dim A As Integer
        ' These values are always whole-number text after the commas are removed, or Integer.Parse
        ' raises.
        Dim B As Integer
        Dim C As Integer
        Dim 比率 As Double
        If Not 售價_tb.Text = "" And Not 進價_tb.Text = "" And Not 總成本_tb.Text = "" Then
            Dim x As String = 售價_tb.Text
            Dim y As String = 進價_tb.Text
            Dim z As String = 總成本_tb.Text
            x = x.Replace(",", "")
            y = y.Replace(",", "")
            z = z.Replace(",", "")

            A = Integer.Parse(x)
            B = Integer.Parse(y)
            C = Integer.Parse(z)

            '計算插值
            Dim total As Integer

            ' The rate is the margin over purchase plus cost, rounded to one decimal. For example,
            ' a sale price of 150,000 with 進價 100,000 and 總成本 20,000 gives 30,000 / 120,000 × 100
            ' = 25.0.
            total = (A - (B + C))
            比率 = total / (B + C) * 100
            Dim roundedNumber As Double = Math.Round(比率, 1)
            ' A negative margin shows as 0. When purchase plus cost is 0, a zero margin gives NaN
            ' and becomes 0, and a positive margin gives infinity and is capped at 1000.
            If roundedNumber < 0 Or Double.IsNaN(roundedNumber) Then
                利潤率.Value = 0
            ElseIf roundedNumber > 1000 Then
                利潤率.Value = 1000
            Else
                利潤率.Value = roundedNumber

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only numeric text is reformatted with thousand separators and rounded to whole units; other
    ''' text stays as typed.
    ''' </summary>
    Private Sub 進價_tb_Leave(sender As Object, e As EventArgs) Handles 進價_tb.Leave
        ' 將數字轉換為逗號分隔的文字
        If Not String.IsNullOrEmpty(進價_tb.Text) AndAlso IsNumeric(進價_tb.Text) Then
            Dim number As Double = CDbl(進價_tb.Text)
            進價_tb.Text = number.ToString("#,##0")

        End If

    End Sub
    ''' <summary>
    ''' Only digits, '.', '-' and backspace can be typed, so separators appear only through the
    ''' Leave formatting.
    ''' </summary>
    Private Sub 售價_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 售價_tb.KeyPress
        ' 使用 char.IsDigit 方法判斷輸入的字符是否為數字
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            ' 若輸入的字符不是數字、小數點、負號或刪除鍵，則禁止輸入
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An empty or blank sale price becomes "0", so the non-empty guards in the price handlers can
    ''' pass.
    ''' </summary>
    Private Sub 售價_tb_LostFocus(sender As Object, e As EventArgs) Handles 售價_tb.LostFocus
        ' 檢查 TextBox 是否為空或不包含輸入的內容
        If String.IsNullOrWhiteSpace(售價_tb.Text) Then
            ' 若沒有內容，則設置默認值
            售價_tb.Text = "0"
        End If
    End Sub

    Private Sub 進價_tb_LostFocus(sender As Object, e As EventArgs) Handles 進價_tb.LostFocus
        ' 檢查 TextBox 是否為空或不包含輸入的內容
        If String.IsNullOrWhiteSpace(進價_tb.Text) Then
            ' 若沒有內容，則設置默認值
            進價_tb.Text = "0"
        End If
    End Sub

    Private Sub 進價_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 進價_tb.KeyPress
        ' 使用 char.IsDigit 方法判斷輸入的字符是否為數字
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            ' 若輸入的字符不是數字、小數點、負號或刪除鍵，則禁止輸入
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After formatting the cash amount, the total in 全部_tb is refreshed only if 支票_tb and 信用卡_tb
    ''' also parse; an empty one leaves the old total.
    ''' </summary>
    Private Sub 現金_tb_Leave(sender As Object, e As EventArgs) Handles 現金_tb.Leave
        If Not String.IsNullOrEmpty(現金_tb.Text) AndAlso IsNumeric(現金_tb.Text) Then
            Dim number As Double = CDbl(現金_tb.Text)
            現金_tb.Text = number.ToString("#,##0")

            ' 將文字轉換為數字
            Dim number1, number2, number3 As Double
            If Double.TryParse(現金_tb.Text, number1) AndAlso
                 Double.TryParse(支票_tb.Text, number2) AndAlso
                 Double.TryParse(信用卡_tb.Text, number3) Then

                Dim sum As Double = number1 + number2 + number3
                全部_tb.Text = sum.ToString()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A blank cash field is reset to "0", so it still parses when the total is summed.
    ''' </summary>
    Private Sub 現金_tb_LostFocus(sender As Object, e As EventArgs) Handles 現金_tb.LostFocus
        ' 檢查 TextBox 是否為空或不包含輸入的內容
        If String.IsNullOrWhiteSpace(現金_tb.Text) Then
            ' 若沒有內容，則設置默認值
            現金_tb.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as the price fields: digits, '.', '-' and backspace only.
    ''' </summary>
    Private Sub 現金_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 現金_tb.KeyPress
        ' 使用 char.IsDigit 方法判斷輸入的字符是否為數字
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            ' 若輸入的字符不是數字、小數點、負號或刪除鍵，則禁止輸入
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
