Imports System.Reflection

Namespace Tests
    <TestFixture>
    Public Class VehiclesTests
        ''' <summary>
        ''' Holds the screen opened by 開啟 so that 收尾 can close it after each test, including a test
        ''' that fails partway.
        ''' </summary>
        Private f As 車輛銷售管理

        <SetUp>
        Public Sub 準備()
            連線("80")
            ' Each test starts from the same few rows, because these tables are emptied and then
            ' seeded again with one supplier category, two suppliers and two materials: M01 at
            ' cost 150 from S01 and M02 at cost 2000 from S02.
            For Each 表 In {"車輛銷售控制表", "車輛銷售明細表", "倉儲明細表", "客戶資料表", "物料資料庫", "供應商資料表", "供應商類別"}
                執行("DELETE FROM " & 表)
            Next
            執行("INSERT INTO 供應商類別 (編碼, 類別) VALUES (N'A', N'零件')")
            執行("INSERT INTO 供應商資料表 (供應商編碼, 公司名, 供應商簡稱) VALUES (N'S01', N'大發零件行', N'A'), (N'S02', N'永豐輪胎', N'A')")
            執行("INSERT INTO 物料資料庫 (料號, 品名, 廠牌, 車種年份, 狀態, 成本, 供應商編號) VALUES (N'M01', N'機油濾芯', N'TOYOTA', N'2018', N'物料', 150, N'S01'), (N'M02', N'輪胎', N'MICHELIN', N'2020', N'物料', 2000, N'S02')")
            ' These login globals are set again before every test because one test changes 登入人級別
            ' to "00", and that must not carry over into the next test.
            gUserName = "測試員" : 登入人級別 = "01" : CC(104) = True
        End Sub

        <TearDown>
        Public Sub 收尾()
            ' Some tests close f themselves before opening a second record, so the disposed check
            ' stops a second Close on a dead form.
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
            f = Nothing
        End Sub

        ' The screens are MDI children: the main window is shown for them and disposed at the end, before
        ' Mono's finalizers would dispose its menu after the display is gone.
        <OneTimeTearDown>
        Public Sub 關閉主視窗()
            表單.RALSATEC.Dispose()
        End Sub

        Private Shared Sub 點(c As Control)
            ' Raises Click through the protected OnClick method, so it works on any Control, not
            ' only on those that expose PerformClick.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End Sub

        ' Runs 動作 answering the prompts (查詢視窗) with 輸入 in turn and closing message boxes; returns their texts.
        Private Shared Function 操作(動作 As Action, ParamArray 輸入() As String) As List(Of String)
            ' The answers are consumed in order, one for each prompt. If a prompt appears after
            ' the queue is empty, Dequeue throws InvalidOperationException and the test fails.
            Dim 訊息 As New List(Of String), 答 As New Queue(Of String)(輸入)
            回應(Of Form)(動作, Sub(w)
                                  If TypeOf w Is 查詢視窗 Then
                                      Dim q = DirectCast(w, 查詢視窗)
                                      ' The answer is typed into the prompt's box and then
                                      ' confirmed, which lets the action's code continue with that
                                      ' value.
                                      q.輸入_rtb.Text = 答.Dequeue()
                                      q.確定_rbt.PerformClick()
                                  ElseIf w.GetType().Name = "MessageBoxForm" Then
                                      訊息.Add(CStr(w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)))
                                      ' Closing the message box lets 動作 go on to its next step.
                                      ' Its text has already been recorded by then.
                                      w.Close()
                                  End If
                              End Sub)
            ' The texts come back in the order the boxes appeared. The list is empty when the
            ' action showed no message box.
            Return 訊息
        End Function

        ' Opens the screen through the main window's default instance, picking the mode in 線路選擇.
        Private Function 開啟(買賣 As Boolean) As 車輛銷售管理
            表單.RALSATEC.Show()
            ' f is set before Show, so the teardown can still close the screen if choosing the
            ' mode fails.
            f = 表單.車輛銷售管理
            ' The screen is made an MDI child of the main window, which 開啟 has just shown.
            f.MdiParent = 表單.RALSATEC
            回應(Of 線路選擇)(Sub() f.Show(), Sub(d) 點(If(買賣, d.總部_rbt, d.測試_rbt)))
            Return f
        End Function

        <Test>
        Public Sub 開啟_chooses_the_mode_in_線路選擇_and_lists_all_suppliers_and_materials()
            PA3 = "物料" : PA4 = "備註"
            開啟(True)
            ' Picking 總部_rbt is expected to set the global 狀態 to trading mode. Picking 測試_rbt
            ' gives repair mode (保養維修) instead.
            Assert.AreEqual("車輛買賣", 狀態)
            ' The two seeded suppliers account for two of the three entries. Index 0 is the entry
            ' that 選擇供應商_cb.SelectedIndex = 0 selects later to show every material again.
            Assert.AreEqual(3, f.選擇供應商_cb.Items.Count)
            Assert.AreEqual(2, f.物料_dgv.Rows.Count)
        End Sub
        ''' <summary>
        ''' Returns the first column of the first row of the query, or Nothing when the query
        ''' returns no row. It goes through the shared SQL1 and dr globals and closes the reader, so
        ''' calls can be chained.
        ''' </summary>
        Private Shared Function 值(sql As String) As Object
            ConnOpen()
            SQL1 = sql
            CmdSet_For_dr()
            Dim v As Object = If(dr.Read(), dr(0), Nothing)
            dr.Close()
            Return v
        End Function

        ' 新增_bt in trading mode: asks plate and name, takes the first unused CR-yyyyMMdd-NNN.
        Private Function 新增(車號 As String, 姓名 As String) As List(Of String)
            ' Fixing the date makes the new number CR-20250305-NNN whatever today's date is.
            f.選擇日期_dtp.Value = #3/5/2025#
            Return 操作(Sub() f.新增_bt.PerformClick(), 車號, 姓名)
        End Function

        <Test>
        Public Sub 新增_refuses_no_answer_or_a_duplicate_and_numbers_after_the_used_ones_and_a_record_opens_after_it()
            記錄("CR-20250305-001", "車輛買賣", "ABC-123", "王小明")
            執行("UPDATE 車輛銷售控制表 SET 賣出日期 = N'2025/03/20', 檢測日期 = N'2025/03/10'")
            開啟(True)
            ' An empty plate and name is refused before any number is taken.
            Assert.AreEqual({"未輸入資料!!"}, 新增("", ""))
            Assert.AreEqual({"重複資料!!"}, 新增("ABC-123", "王小明"))
            ' After the duplicate plate and owner are refused, no number has been filled in.
            Assert.AreEqual("", f.單號_tb.Text)
            Assert.AreEqual(0, 新增("XYZ-9", "李四").Count)
            ' 001 is already used by the seeded record, so the first free number is 002.
            Assert.AreEqual("CR-20250305-002", f.單號_tb.Text)
            Assert.AreEqual("李四", 值("SELECT 買入車主名稱 FROM 車輛銷售控制表 WHERE 控制表單號 = N'CR-20250305-002' AND 買入牌照號碼 = N'XYZ-9' AND 狀態 = N'車輛買賣'"))
            Assert.IsTrue(f.確認新增_bt.Enabled)
            事件(f.控制表_dgv, "OnCellClick", 0)
            ' Clicking row 0 after 新增 must load all three dates of the clicked record into the
            ' date pickers.
            Assert.AreEqual({"2025/03/05", "2025/03/20", "2025/03/10"}, {f.買入日期_dtp.Text, f.賣出日期_dtp.Text, f.檢測日期_dtp.Text})
        End Sub
        ''' <summary>
        ''' Calls a protected DataGridView handler such as OnCellClick or OnCellEnter by name. The
        ''' column defaults to 1 so that the row index alone chooses the cell.
        ''' </summary>
        Private Shared Sub 事件(g As DataGridView, 名稱 As String, 列 As Integer, Optional 欄 As Integer = 1)
            GetType(DataGridView).GetMethod(名稱, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(欄, 列)})
        End Sub

        ' A record as the screen saves it (買入總成本 holds the trading profit rate).
        Private Shared Sub 記錄(單號 As String, 狀態 As String, 車號 As String, 車主 As String, Optional 進價 As Integer = 0, Optional 已交車 As Integer = 0)
            執行("INSERT INTO 車輛銷售控制表 (控制表單號, 狀態, 廠牌, 年份型式, 引擎號碼, 買入日期, 買入牌照號碼, 買入顏色, 買入車主名稱, 買入車主電話, 買入車主地址, 買入進價, 買入經手人, 支出合計, 買入總成本, 賣出日期, 賣出牌照號碼, 賣出顏色, 賣出車主名稱, 賣出車主電話, 賣出車主地址, 賣出售價, 賣出經手人, 備註, 檢測日期, 已交車, 進廠里程, 出廠里程) " &
                 "VALUES (N'" & 單號 & "', N'" & 狀態 & "', N'TOYOTA', N'2018', N'E1', N'2025/03/05', N'" & 車號 & "', N'白', N'" & 車主 & "', N'', N'', " & 進價 & ", N'', 0, 20, N'', N'', N'', N'', N'', N'', " & 進價 & ", N'', N'', N'', " & 已交車 & ", N'', N'')")
        End Sub

        ''' <summary>
        ''' The line's 流水號 is C250305 followed by 項次. 已儲存 = 1 marks a line that 申請 has already
        ''' written to stock.
        ''' </summary>
        Private Shared Sub 明細(單號 As String, 項次 As String, 名稱 As String, 數量 As Integer, 售價 As Integer, 成本 As Integer, 料號 As String, 狀態 As String, Optional 已儲存 As Integer = 0)
            執行("INSERT INTO 車輛銷售明細表 (流水號, 控制表單號, 項次, 各項支出名稱, 數量, 金額, 成本, 備註, 料號, 已儲存, 狀態) VALUES (N'C250305" & 項次 & "', N'" & 單號 & "', N'" & 項次 & "', N'" & 名稱 & "', " & 數量 & ", " & 售價 & ", " & 成本 & ", N'', N'" & 料號 & "', " & 已儲存 & ", N'" & 狀態 & "')")
        End Sub

        ' Opens the screen and the first record of its list.
        Private Sub 開啟記錄(買賣 As Boolean)
            開啟(買賣)
            事件(f.控制表_dgv, "OnCellClick", 0)
        End Sub

        <Test>
        Public Sub 確認新增_saves_buyer_and_seller_in_客戶資料表_and_the_record()
            執行("INSERT INTO 客戶資料表 (流水號, 客戶名稱, 客戶車號) VALUES (N'CL00007', N'李四', N'XYZ-9')")
            開啟(True)
            新增("XYZ-9", "李四")
            f.買入車主電話_tb.Text = "0912"
            f.賣出車主名稱_tb.Text = "張三"
            f.賣出牌照號碼_tb.Text = "NEW-1"
            ' The price is typed with a thousands separator, as the screen itself shows it.
            f.進價_tb.Text = "100,000"
            f.備註_tb.Text = "O'Neil 介紹"
            ' Saving both updates the customer records and saves the control record, and it ends
            ' with one message.
            Assert.AreEqual({"儲存成功!!"}, 操作(Sub() f.確認新增_bt.PerformClick()))
            ' The apostrophe in the note must reach the database unchanged.
            Assert.AreEqual("O'Neil 介紹", 值("SELECT 備註 FROM 車輛銷售控制表 WHERE 控制表單號 = N'CR-20250305-001'"))
            ' The buyer's existing customer row, CL00007 (李四, XYZ-9), gets the phone number typed
            ' on the screen.
            Assert.AreEqual("0912", 值("SELECT 公司電話 FROM 客戶資料表 WHERE 流水號 = N'CL00007'"))
            ' The new seller (張三, NEW-1) gets the number after the highest existing one, so
            ' CL00007 becomes CL00008.
            Assert.AreEqual("CL00008", 值("SELECT 流水號 FROM 客戶資料表 WHERE 客戶名稱 = N'張三' AND 客戶車號 = N'NEW-1'"))
            ' The price follows from the purchase price and the profit rate. With 100,000 and a
            ' rate of 20 this gives 100,000 × 1.2 = 120,000.
            Assert.AreEqual(120000D, 值("SELECT 賣出售價 FROM 車輛銷售控制表 WHERE 控制表單號 = N'CR-20250305-001'"))
            ' The list is reloaded, so the new record's plate appears in its first row.
            Assert.AreEqual("XYZ-9", f.控制表_dgv.Rows(0).Cells("車號").Value)
        End Sub

        <Test>
        Public Sub A_delivered_record_locks_editing_unless_the_user_is_level_00()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明", 100000, 1)
            開啟記錄(True)
            ' The record was seeded with 已交車 = 1, so the delivered box is ticked.
            Assert.IsTrue(f.已交車_cb.Checked)
            Assert.IsFalse(f.修改_bt.Enabled)
            Assert.IsFalse(f.申請_bt.Enabled)
            f.Close()
            登入人級別 = "00"
            開啟記錄(True)
            ' With level "00" the same delivered record stays editable.
            Assert.IsTrue(f.修改_bt.Enabled)
            Assert.IsTrue(f.申請_bt.Enabled)
        End Sub

        <Test>
        Public Sub 查詢_finds_records_by_plate_and_repair_mode_can_show_only_the_unpaid_and_新增_starts_unpaid()
            記錄("CR-20250305-001", "保養維修", "ABC-1", "王小明", 0)
            記錄("CR-20250305-002", "保養維修", "XYZ-2", "李四", 500)
            記錄("CR-20250305-003", "車輛買賣", "XYZ-3", "張三")
            執行("UPDATE 車輛銷售控制表 SET 買入日期 = N'', 檢測日期 = N'2025/06/30' WHERE 控制表單號 = N'CR-20250305-001'")
            開啟(False)
            ' Of the three seeded records, only the two repair records are listed in repair mode.
            Assert.AreEqual(2, f.控制表_dgv.Rows.Count)
            操作(Sub() f.查詢_bt.PerformClick(), "XYZ")
            ' The answer "XYZ" matches XYZ-2. It does not match ABC-1, and XYZ-3 is a trading
            ' record.
            Assert.AreEqual(1, f.控制表_dgv.Rows.Count)
            Assert.AreEqual("XYZ-2", f.控制表_dgv.Rows(0).Cells("車號").Value)
            ' A record saved after 新增 from a paid one starts unpaid; records open after 新增 and after an empty date.
            事件(f.控制表_dgv, "OnCellClick", 0)
            操作(Sub() f.新增_bt.PerformClick())
            Assert.AreEqual({"儲存成功!!"}, 操作(Sub() f.確認新增_bt.PerformClick()))
            事件(f.控制表_dgv, "OnCellClick", 2)
            ' Row 2 is expected to be the record whose 買入日期 was blanked. Its inspection date must
            ' still load despite the empty date.
            Assert.AreEqual("2025/06/30", f.應驗車日_dtp.Text)
            事件(f.控制表_dgv, "OnCellClick", 1)
            ' Row 1 is expected to be XYZ-2, with its stored 買入日期 of 2025/03/05.
            Assert.AreEqual("2025/03/05", f.入廠日期_dtp.Text)
            f.只顯示未付款_cb.Checked = True
            ' The unpaid filter is expected to keep the new record, whose plate is empty, and
            ' ABC-1, whose price is 0. XYZ-2, whose price is 500, is dropped.
            Assert.AreEqual({"", "ABC-1"}, f.控制表_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("車號").Value))
        End Sub

        <Test>
        Public Sub Clicking_a_record_opens_it_with_its_lines()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明", 100000)
            明細("CR-20250305-001", "001", "烤漆", 1, 5000, 3000, "", "免")
            開啟記錄(True)
            Assert.AreEqual("CR-20250305-001", f.單號_tb.Text)
            Assert.AreEqual("王小明", f.買入車主名稱_tb.Text)
            ' 進價 was stored as 100000 and is shown formatted with a thousands separator.
            Assert.AreEqual("100,000", f.進價_tb.Text)
            Assert.AreEqual("2025/03/05", f.買入日期_dtp.Text)
            Assert.AreEqual(1, f.明細表_dgv.Rows.Count)
            Assert.AreEqual("烤漆", f.明細表_dgv.Rows(0).Cells("各項支出名稱").Value)
        End Sub

        <Test>
        Public Sub 刪除_removes_the_record_its_lines_and_its_stock_rows()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            明細("CR-20250305-001", "001", "機油濾芯", 1, 300, 150, "M01", "物料", 1)
            執行("INSERT INTO 倉儲明細表 (流水號, 料號, 入庫數量, 出庫數量, 控制表單號) VALUES (N'Z1', N'M01', 0, 1, N'CR-20250305-001')")
            開啟記錄(True)
            Assert.AreEqual({"刪除成功"}, 操作(Sub() f.刪除_bt.PerformClick()))
            ' Adding the three counts checks in one assert that the record, its line and its stock
            ' row are all gone.
            Assert.AreEqual(0, 值("SELECT COUNT(*) FROM 車輛銷售控制表") + 值("SELECT COUNT(*) FROM 車輛銷售明細表") + 值("SELECT COUNT(*) FROM 倉儲明細表"))
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
            Assert.AreEqual("", f.單號_tb.Text)
        End Sub

        <Test>
        Public Sub Materials_are_listed_by_supplier_or_keyword_and_picked()
            開啟(True)
            f.選擇供應商_cb.SelectedItem = "永豐輪胎"
            Assert.AreEqual(1, f.物料_dgv.Rows.Count)
            Assert.AreEqual("M02", f.物料_dgv.Rows(0).Cells("料號").Value)
            ' Going back to entry 0 lists both materials again before the keyword search narrows
            ' them.
            f.選擇供應商_cb.SelectedIndex = 0
            操作(Sub() f.查詢物_bt.PerformClick(), "機油")
            Assert.AreEqual(1, f.物料_dgv.Rows.Count)
            事件(f.物料_dgv, "OnCellClick", 0)
            Assert.AreEqual({"M01", "機油濾芯", "物料"}, {f.料號_tb.Text, f.品名.Text, f.狀態_tb.Text})
            ' CDec compares the value and ignores how the cost text is formatted.
            Assert.AreEqual(150D, CDec(f.成本.Text))
        End Sub

        <Test>
        Public Sub Material_and_blank_lines_are_added_with_the_next_item_numbers()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            開啟記錄(True)
            ' With no material picked, the add is refused with a message.
            Assert.AreEqual({"未選擇物料。"}, 操作(Sub() f.收支單中新增一筆資料_bt.PerformClick()))
            事件(f.物料_dgv, "OnCellClick", 0)
            f.選擇日期_dtp.Value = #3/5/2025#
            Assert.AreEqual({"明細表新增成功!!"}, 操作(Sub() f.收支單中新增一筆資料_bt.PerformClick()))
            操作(Sub() f.收支單中新增一筆空白資料_bt.PerformClick())
            Dim 列 = f.明細表_dgv.Rows
            Assert.AreEqual(2, 列.Count)
            ' The first line takes 項次 001. Its 流水號 is C plus the yyMMdd of 選擇日期 plus a three-digit
            ' counter that starts at 000.
            Assert.AreEqual({"001", "M01", "物料", "C250305000"}, {列(0).Cells("項次").Value, 列(0).Cells("料號").Value, 列(0).Cells("狀態").Value, 列(0).Cells("流水號").Value})
            Assert.AreEqual(150D, 列(0).Cells("成本").Value)
            ' The blank line takes the next 項次 and counter, and its status is 免.
            Assert.AreEqual({"002", "免", "C250305001"}, {列(1).Cells("項次").Value, 列(1).Cells("狀態").Value, 列(1).Cells("流水號").Value})
        End Sub

        <Test>
        Public Sub 申請_saves_line_edits_and_writes_one_stock_out_row_per_unsaved_material_line()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            明細("CR-20250305-001", "001", "機油濾芯", 0, 0, 150, "M01", "物料")
            明細("CR-20250305-001", "002", "洗車", 0, 0, 0, "", "免")
            開啟記錄(True)
            f.明細表_dgv.Rows(0).Cells("數量").Value = 2
            f.明細表_dgv.Rows(0).Cells("售價").Value = 300
            Assert.AreEqual({"儲存成功。"}, 操作(Sub() f.申請_bt.PerformClick()))
            操作(Sub() f.申請_bt.PerformClick())
            ' The grid edits (quantity 2, price 300) are saved, and the line is marked 已儲存 = 1.
            Assert.AreEqual(300D, 值("SELECT 金額 FROM 車輛銷售明細表 WHERE 項次 = N'001' AND 數量 = 2 AND 已儲存 = 1"))
            ' The second 申請 writes no further stock row, because the line was already marked saved
            ' by the first one.
            Assert.AreEqual(1, 值("SELECT COUNT(*) FROM 倉儲明細表"))
            ' The stock row's number uses today's date rather than 選擇日期. It records quantity 2
            ' going out, status 使用出庫 and the current user.
            Assert.AreEqual("Z" & Today.ToString("yyyyMMdd") & "000", 值("SELECT 流水號 FROM 倉儲明細表 WHERE 料號 = N'M01' AND 出庫數量 = 2 AND 入庫數量 = 0 AND 狀態 = N'使用出庫' AND 控制表單號 = N'CR-20250305-001' AND 申請人 = N'測試員'"))
        End Sub

        <Test>
        Public Sub Repair_lines_are_written_back_with_their_stock_rows_before_a_material_line_is_added()
            記錄("CR-20250305-001", "保養維修", "XYZ-2", "李四")
            明細("CR-20250305-001", "001", "機油濾芯", 1, 300, 150, "M01", "物料", 1)
            執行("INSERT INTO 倉儲明細表 (流水號, 料號, 入庫數量, 出庫數量, 單價, 控制表單號) VALUES (N'Z1', N'M01', 0, 1, 300, N'CR-20250305-001')")
            開啟記錄(False)
            ' This edit sits in 明細表1_dgv, the repair-mode grid, and is still unsaved when the
            ' material line is added.
            f.明細表1_dgv.Rows(0).Cells("數量").Value = 3
            事件(f.物料_dgv, "OnCellClick", 1)
            f.選擇日期_dtp.Value = #3/5/2025#
            Assert.AreEqual({"明細表新增成功!!"}, 操作(Sub() f.收支單中新增一筆資料1_bt.PerformClick()))
            ' Adding a line first writes the edited quantity 3 back to the existing stock row Z1.
            Assert.AreEqual(3D, 值("SELECT 出庫數量 FROM 倉儲明細表 WHERE 流水號 = N'Z1'"))
            ' The new line for M02, picked from row 1 of the material list, takes the next 項次.
            Assert.AreEqual({"002", "M02"}, {f.明細表1_dgv.Rows(1).Cells("項次").Value, f.明細表1_dgv.Rows(1).Cells("料號").Value})
        End Sub

        <Test>
        Public Sub Deleting_a_line_drops_its_stock_rows_and_renumbers_the_rest()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明", 1000)
            明細("CR-20250305-001", "001", "甲", 1, 100, 0, "", "免", 1)
            明細("CR-20250305-001", "002", "機油濾芯", 1, 300, 150, "M01", "物料", 1)
            明細("CR-20250305-001", "003", "丙", 1, 200, 0, "", "免", 1)
            執行("INSERT INTO 倉儲明細表 (流水號, 料號, 入庫數量, 出庫數量, 控制表單號) VALUES (N'Z1', N'M01', 0, 1, N'CR-20250305-001')")
            開啟記錄(True)
            事件(f.明細表_dgv, "OnCellEnter", 1)
            Assert.AreEqual({"刪除成功。"}, 操作(Sub() f.刪除選中的一筆資料_bt.PerformClick()))
            ' Z1 belongs to the deleted material line, so it is removed with that line.
            Assert.AreEqual(0, 值("SELECT COUNT(*) FROM 倉儲明細表"))
            Assert.AreEqual("丙", 值("SELECT 各項支出名稱 FROM 車輛銷售明細表 WHERE 項次 = N'002'"))
            Assert.AreEqual(2, f.明細表_dgv.Rows.Count)
            ' The total is recomputed from the lines that remain: 100 + 200 = 300.
            Assert.AreEqual("300", f.支出合計_tb.Text)
        End Sub

        <Test>
        Public Sub Entering_a_material_line_shows_its_stock_on_hand()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            明細("CR-20250305-001", "001", "機油濾芯", 2, 300, 150, "M01", "物料", 1)
            執行("INSERT INTO 倉儲明細表 (流水號, 料號, 入庫數量, 出庫數量) VALUES (N'Z1', N'M01', 10, 0), (N'Z2', N'M01', 0, 2), (N'Z3', N'M02', 5, 0)")
            開啟記錄(True)
            事件(f.明細表_dgv, "OnCellEnter", 0)
            ' Stock on hand for M01 is inbound minus outbound, 10 − 2 = 8. The M02 row is not
            ' counted.
            Assert.AreEqual("8", f.TextBox1.Text)
        End Sub

        <Test>
        Public Sub Totals_price_from_the_profit_rate_and_5_percent_tax_on_repairs()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明", 100000)
            明細("CR-20250305-001", "001", "輪胎", 2, 15000, 10000, "", "免", 1)
            開啟記錄(True)
            ' Two tyres give a charge of 2 × 15,000 = 30,000 and a cost of 2 × 10,000 = 20,000.
            Assert.AreEqual({"30,000", "20,000"}, {f.支出合計_tb.Text, f.總成本_tb.Text})
            f.利潤率.Value = 10
            ' The price is (100,000 + 20,000) × 1.1 = 132,000. The profit is 132,000 − 120,000 =
            ' 12,000.
            Assert.AreEqual({"132,000", "12,000"}, {f.售價_tb.Text, f.總利潤_tb.Text})
            f.Close()
            記錄("CR-20250305-002", "保養維修", "XYZ-2", "李四", 0, 1)
            明細("CR-20250305-002", "001", "板金", 1, 2000, 0, "", "承修項目", 1)
            明細("CR-20250305-002", "002", "來令片", 2, 1500, 800, "", "物料", 1)
            執行("UPDATE 車輛銷售明細表 SET 成本 = NULL WHERE 各項支出名稱 = N'板金'")
            開啟記錄(False)
            ' Labour is the 承修項目 line (2,000), even though its cost is NULL. Parts are 2 × 1,500 =
            ' 3,000. Tax is 5% of 5,000 = 250, so the amount due is 5,250.
            Assert.AreEqual({"2,000", "3,000", "250", "5,250"}, {f.工資_tb.Text, f.零件_tb.Text, f.稅金_tb.Text, f.應收合計_tb.Text})
            ' The tax is taken off and put back on the same base.
            f.是否收稅_cb.Checked = False
            ' Without tax, the amount due and the grand total both fall back to the 5,000 base.
            Assert.AreEqual({"0", "5,000", "5,000"}, {f.稅金_tb.Text, f.應收合計_tb.Text, f.總計_tb.Text})
            f.是否收稅_cb.Checked = True
            ' Ticking the box again gives back exactly the earlier tax and amount due.
            Assert.AreEqual({"250", "5,250"}, {f.稅金_tb.Text, f.應收合計_tb.Text})
        End Sub

        <Test>
        Public Sub Picking_the_seller_in_連動模組_fills_the_seller_fields()
            執行("INSERT INTO 客戶資料表 (流水號, 客戶名稱, 公司電話, 地址, 客戶車號) VALUES (N'CL00001', N'張三', N'0922', N'台中', N'NEW-1')")
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            開啟記錄(True)
            回應(Of 連動模組)(Sub() f.查詢2_bt.PerformClick(), Sub(d) 事件(d.人員表_dgv, "OnCellDoubleClick", 0))
            ' Double-clicking the customer row copies its name, phone, address and plate into the
            ' seller fields.
            Assert.AreEqual({"張三", "0922", "台中", "NEW-1"}, {f.賣出車主名稱_tb.Text, f.賣出車主電話_tb.Text, f.賣出車主地址_tb.Text, f.賣出牌照號碼_tb.Text})
            ' The buyer's plate is not touched when the seller is picked.
            Assert.AreEqual("ABC-1", f.買入牌照號碼_tb.Text)
        End Sub

        <Test>
        Public Sub Footer_notes_are_edited_and_saved_in_系統預設值()
            開啟(False)
            f.Button1.PerformClick()
            ' Button1 shows the panel that holds the footer notes.
            Assert.IsTrue(f.Panel7.Visible)
            f.註解1_tb.Text = "保固三個月"
            Assert.AreEqual({"儲存成功!!"}, 操作(Sub() f.Button3.PerformClick()))
            ' The note is stored in 列印1 of 系統預設值.
            Assert.AreEqual("保固三個月", 值("SELECT 列印1 FROM 系統預設值"))
        End Sub

        <Test>
        Public Sub Hiding_costs_hides_the_cost_columns_of_the_lines()
            記錄("CR-20250305-001", "車輛買賣", "ABC-1", "王小明")
            明細("CR-20250305-001", "001", "甲", 1, 100, 50, "", "免", 1)
            開啟記錄(True)
            Assert.IsTrue(f.明細表_dgv.Columns("成本").Visible)
            f.隱藏成本_cb.Checked = True
            ' Both cost columns are hidden together.
            Assert.IsFalse(f.明細表_dgv.Columns("成本").Visible)
            Assert.IsFalse(f.明細表_dgv.Columns("總成本").Visible)
        End Sub
        <Test>
        Public Sub Button4_fills_the_repair_sales_sheet_through_Excel()
            記錄("CR-20250305-001", "保養維修", "XYZ-2", "李四")
            明細("CR-20250305-001", "001", "板金", 1, 2000, 500, "", "承修項目", 1)
            明細("CR-20250305-001", "002", "來令片", 2, 1500, 800, "", "物料", 1)
            開啟記錄(False)
            Assert.AreEqual({"匯成EXCEL成功"}, 操作(Sub() f.Button4.PerformClick()))
            ' The worksheet is read from the form's private xlSheet field, after the export has
            ' run.
            Dim 表 As Microsoft.Office.Interop.Excel.Worksheet = f.GetType().GetField("xlSheet", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            Assert.AreEqual("銷    售    單", 表.Cells(2, 1).Value)
            ' Row 8 holds the second line: quantity 2 at 1,500 makes 3,000, and its cost of 2 ×
            ' 800 makes 1,400.
            Assert.AreEqual({"來令片", "2", "1,500", "3,000", "1,400"}, {表.Cells(8, 2).Value, 表.Cells(8, 3).Value, 表.Cells(8, 5).Value, 表.Cells(8, 7).Value, 表.Cells(8, 8).Value})
            ' The total in row 9 is 2,000 + 3,000 = 5,000.
            Assert.AreEqual({"總計", "5,000"}, {表.Cells(9, 5).Value, 表.Cells(9, 7).Value})
            Assert.IsTrue(表.Range("A1").MergeCells)
        End Sub

        ' 匯出EXCEL_bt: the sheet formatted by BB1 (repair) or BB (trading), exported by the Excel stand-in as text.
        Private Function 匯出PDF() As String()
            操作(Sub() f.匯出EXCEL_bt.PerformClick())
            ' The file is named from the record number plus -結帳單.pdf and sits in a pdf folder
            ' under the application's start-up path. It is read back as lines of text.
            Return File.ReadAllLines(Path.Combine(Application.StartupPath, "pdf", f.單號_tb.Text & "-結帳單.pdf"))
        End Function

        <Test>
        Public Sub 匯出EXCEL_bt_exports_the_checkout_bill_or_the_trading_record_as_PDF()
            執行("UPDATE 系統預設值 SET 公司名稱 = N'大發汽車', 列印1 = N'保固三個月', 列印3 = N'謝謝惠顧'")
            記錄("CR-20250305-001", "保養維修", "XYZ-2", "李四")
            明細("CR-20250305-001", "001", "板金", 1, 2000, 500, "", "承修項目", 1)
            明細("CR-20250305-001", "002", "來令片", 2, 1500, 800, "", "物料", 1)
            開啟記錄(False)
            Dim 行 = 匯出PDF()
            ' The first two lines are the company name taken from 系統預設值 and the bill title.
            Assert.AreEqual({"大發汽車", "結    帳    單"}, 行.Take(2).ToArray())
            ' Labour items and parts items share one line of the bill. Parts show their quantity
            ' with two decimals.
            Assert.AreEqual("板金" & vbTab & vbTab & "2,000" & vbTab & "來令片" & vbTab & vbTab & "2.00" & vbTab & "1,500" & vbTab & "3,000", 行(7))
            ' 列印1 and 列印3 become the footer lines.
            Assert.AreEqual({"保固三個月", "謝謝惠顧"}, {行(13).Trim(), 行(14).Trim()})
            f.Close()
            記錄("CR-20250305-002", "車輛買賣", "ABC-1", "王小明", 100000)
            明細("CR-20250305-002", "001", "烤漆", 1, 5000, 3000, "", "免", 1)
            開啟記錄(True)
            行 = 匯出PDF()
            ' The trading record prints the buyer's name. The phone was seeded empty, so nothing
            ' follows it.
            Assert.AreEqual("車主名稱 " & vbTab & "王小明" & vbTab & vbTab & "電話 ", 行(4))
            Assert.AreEqual("烤漆" & vbTab & vbTab & "1" & vbTab & "5,000", 行(8))
            ' This line pairs the materials' charge of 5,000 with their cost of 3,000.
            Assert.AreEqual("物料總支出 " & vbTab & "5,000" & vbTab & vbTab & "物料總成本 " & vbTab & "3,000", 行(10))
        End Sub

        <Test>
        Public Sub 車輛銷售報表_sums_the_month_per_brand_and_per_day_with_its_charts()
            記錄("CR-20250305-001", "車輛買賣", "A-1", "甲", 100000)
            記錄("CR-20250310-002", "車輛買賣", "A-2", "乙", 50000)
            記錄("CR-20250311-003", "車輛買賣", "A-3", "丙", 80000)
            執行("UPDATE 車輛銷售控制表 SET 廠牌 = N'HONDA' WHERE 控制表單號 = N'CR-20250311-003'")
            表單.RALSATEC.Show()
            Dim r As 車輛銷售報表 = 表單.車輛銷售報表
            r.MdiParent = 表單.RALSATEC
            回應(Of 線路選擇)(Sub() r.Show(), Sub(d) 點(d.總部_rbt))
            r.年份清單_cb.Text = "2025"
            r.月份清單_cb.SelectedItem = "03"
            ' TOYOTA has two March records, 100,000 + 50,000 = 150,000. HONDA's record is counted
            ' separately.
            Assert.AreEqual({"TOYOTA", "2", "150000"}, {r.車種_dgv.Rows(0).Cells(0).Value, r.車種_dgv.Rows(0).Cells(1).Value.ToString, CLng(r.車種_dgv.Rows(0).Cells(2).Value).ToString})
            ' The month total over all brands is 150,000 + 80,000 = 230,000.
            Assert.AreEqual(230000, CLng(r.合計1_dgv.Rows(0).Cells(2).Value))
            ' March has 31 days, and there is one row for each day.
            Assert.AreEqual(31, r.日期_dgv.Rows.Count)
            ' Row 9 is the 10th, the day of the 50,000 record.
            Assert.AreEqual(50000, CLng(r.日期_dgv.Rows(9).Cells("金額").Value))
            ' Chart2 has one point per brand: TOYOTA and HONDA.
            Assert.AreEqual(2, r.Chart2.Series("金額").Points.Count)
            ' Point 10 is the 11th, the day of HONDA's 80,000 record.
            Assert.AreEqual(80000, r.Chart1.Series("金額").Points(10).YValues(0))
            r.Close()
        End Sub
    End Class
End Namespace
