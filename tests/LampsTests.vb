Imports System.Reflection

Namespace Tests
    ' Temple lamps on catalog GF10-ERP-SYS: a hall 前殿 with two walls of 3 columns x 2 tiers,
    ' A1 (左牆) holding 光明燈 and A2 (右牆) holding 太歲燈 this year; 王小明 of group GR000001 has a
    ' 太歲燈 lit at 前殿-A2-右牆-2-1.
    <TestFixture>
    Public Class LampsTests
        ''' <summary>
        ''' 年 is the year as the lamp tables key it: the Gregorian year less 1911, kept as text (for
        ''' a year Y, CStr(Y - 1911)), so it can be compared directly with 燈種編輯's year box and the
        ''' 年度 columns.
        ''' </summary>
        ReadOnly 年 As String = CStr(Year(Today) - 1911)

        ''' <summary>
        ''' 清除 runs first so that a test which failed before its own teardown leaves nothing behind,
        ''' then catalog 10 is emptied and reseeded, so every test starts from the same twelve
        ''' positions and one lit lamp.
        ''' </summary>
        <SetUp>
        Public Sub 準備()
            清除()
            連線("10")
            For Each t In {"燈位資料", "燈區年度分配", "點燈控制表", "點燈明細表", "點燈收款資料", "客戶資料表", "會計科目"}
                執行("DELETE FROM " & t)
            Next
            ' Each "code-wall" pair is split into its area code and wall name, and each area gets
            ' 3 columns x 2 tiers, so 12 positions in all; a position id reads
            ' hall-area-wall-column-tier.
            For Each 區 In {"A1-左牆", "A2-右牆"}
                Dim p = 區.Split("-"c)
                For 列 = 1 To 3
                    For 層 = 1 To 2
                        執行($"INSERT INTO 燈位資料 VALUES (N'前殿', N'{p(0)}', N'{p(1)}', {列}, {層}, N'前殿-{區}-{列}-{層}')")
                    Next
                Next
            Next
            執行($"INSERT INTO 燈區年度分配 VALUES (N'{年}', N'A1', N'光明燈', 600, N'C-03-07-01', N'順排')")
            執行($"INSERT INTO 燈區年度分配 VALUES (N'{年}', N'A2', N'太歲燈', 800, N'C-03-07-02', N'順排')")
            執行("INSERT INTO 會計科目 (會計科目, 編號, 層級, 停用) VALUES (N'光明燈收入', N'C-03-07-01', N'3', 0), (N'太歲燈收入', N'C-03-07-02', N'3', 0)")
            執行("INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 客戶車號) VALUES (N'P0000001', N'GR000001', N'王小明', N'0911', N'台北市', N'男', N'鼠', N'')")
            執行("INSERT INTO 點燈控制表 (單號, 姓名, 群組編號, 已點燈) VALUES (N'L0001', N'王小明', N'GR000001', 1)")
            執行($"INSERT INTO 點燈明細表 VALUES (N'D00000001', N'L0001', N'王小明', N'太歲燈', 800, N'前殿-A2-右牆-2-1', N'{年}')")
            表單.RALSATEC.Show() ' 燈位基本資料 is one of its MDI children
        End Sub

        ' Closes the windows and disposes the default instances of the screens, and clears the
        ' globals PA to PA58, so that neither earlier tests nor these leave state behind.
        <TearDown>
        Public Sub 清除()
            關閉全部()
            ' CallByName needs an Object to assign, so Nothing is passed through a typed local; a
            ' name that 表單 lacks fails here at run time.
            Dim 無 As Object = Nothing
            For Each 名 In {"燈位基本資料", "燈種編輯", "排序選擇", "自動點燈系統", "連動模組", "查看燈位", "快速加入", "信眾燈位編輯", "查詢視窗", "下拉清單_2"}
                CallByName(表單, 名, CallType.Set, 無)
            Next
            ' "PA#*" matches PA followed by at least one digit, such as PA1, PA10 or PA58, and the
            ' bare name PA is added separately; other fields of 全域變數 keep their values.
            For Each 欄 In GetType(全域變數).GetFields().Where(Function(x) x.Name Like "PA#*" OrElse x.Name = "PA")
                欄.SetValue(Nothing, Nothing)
            Next
            廟 = False
        End Sub

        ' The shown main window is disposed here, not left to the finalizers (which fail under Mono).
        <OneTimeTearDown>
        Public Sub 結束()
            表單.RALSATEC = Nothing
        End Sub

        ' Raises a grid's click or double-click on a cell, as the user's mouse does.
        Private Sub 點(dgv As DataGridView, 欄 As Integer, 列 As Integer, Optional 雙擊 As Boolean = False)
            ' CurrentCell is moved first so that handlers reading the current cell or row see the
            ' clicked one. The grid's protected raiser is then called through reflection, because
            ' DataGridView has no public way to raise these events.
            dgv.CurrentCell = dgv(欄, 列)
            GetType(DataGridView).GetMethod(If(雙擊, "OnCellDoubleClick", "OnCellClick"), BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(dgv, {New DataGridViewCellEventArgs(欄, 列)})
        End Sub

        ' Runs 動作 and closes the message boxes (MsgBox) it shows.
        Private Sub 確認(動作 As Action)
            回應(Of Form)(動作, Sub(m) If m.GetType.Assembly Is GetType(Form).Assembly Then m.Close())
        End Sub

        ' Answers the first window of type T that 動作 shows, once, though it stays open under the
        ' message boxes that the answer itself raises.
        Private Function 回應一次(Of T As Form)(動作 As Action, 回應動作 As Action(Of T)) As Integer
            ' The count lives in the closure. The handler can run again for the same window when
            ' the message boxes it raised close, and a later call returns at once. The result is 0
            ' if no window of type T appeared and 1 otherwise.
            Dim 次數 = 0
            回應(Of T)(動作, Sub(f)
                              If 次數 > 0 Then Return
                              次數 = 1
                              回應動作(f)
                          End Sub)
            Return 次數
        End Function

        ''' <summary>
        ''' Runs sql through the shared SQL1/dr reader and returns the first column of the first row
        ''' as text, or Nothing when no row comes back. A NULL value turns into "" through
        ''' DBNull.ToString. dr is closed so the next query can reuse it.
        ''' </summary>
        Private Function 值(sql As String) As String
            ConnOpen()
            SQL1 = sql
            CmdSet_For_dr()
            Dim v = If(dr.Read, dr(0).ToString, Nothing)
            dr.Close()
            Return v
        End Function

        ''' <summary>
        ''' DoEvents lets the map's load handlers fill its grids before a test reads them.
        ''' </summary>
        Private Function 開地圖() As 燈位基本資料
            Dim f As 燈位基本資料 = 表單.燈位基本資料
            f.Show()
            Application.DoEvents()
            Return f
        End Function

        <Test>
        Public Sub 燈種編輯_assigns_types_to_walls_then_prices_and_subjects()
            Dim f As 燈種編輯 = 表單.燈種編輯
            f.Show()
            Application.DoEvents()
            Assert.AreEqual(年, f.年度_cb.Text)
            Assert.AreEqual(2, f.控制表_dgv.Rows.Count)
            ' 12 is the sum over both areas: 2 areas x 3 columns x 2 tiers.
            Assert.AreEqual("12", f.合計數_tb.Text)
            ' Renaming the type in the control grid and saving with 存檔1 writes the area's
            ' allocation row; the price grid reloads from that row.
            f.控制表_dgv("燈種", 0).Value = "智慧燈"
            確認(Sub() f.存檔1_bt.PerformClick())
            Assert.AreEqual("智慧燈", 值($"SELECT 燈種 FROM 燈區年度分配 WHERE 年度 = N'{年}' AND 區編 = N'A1'"))
            Assert.AreEqual("智慧燈", f.價格表_dgv("燈種", 1).Value)
            f.價格表_dgv("價格", 1).Value = 1200
            點(f.價格表_dgv, 1, 1)
            f.科目_cb.SelectedIndex = 0
            確認(Sub() f.存檔_bt.PerformClick())
            Assert.AreEqual("1200", 值($"SELECT 價格 FROM 燈區年度分配 WHERE 區編 = N'A1'"))
            Assert.AreEqual("C-03-07-01", 值($"SELECT 科目編號 FROM 燈區年度分配 WHERE 區編 = N'A1'"))
        End Sub

        <Test>
        Public Sub 排序選擇_turns_a_type_to_reverse_fill_from_燈種編輯()
            Dim f As 燈種編輯 = 表單.燈種編輯
            f.Show()
            Application.DoEvents()
            ' The order dialog opens modally from 燈種編輯. Double-clicking column 5 of row 0 flips
            ' the first type's fill order, and Close ends the dialog so PerformClick returns. n
            ' counts the dialogs that were answered.
            Dim n = 回應一次(Of 排序選擇)(Sub() f.排序編輯_bt.PerformClick(),
                                  Sub(s)
                                      點(s.控制表_dgv, 5, 0, True)
                                      確認(Sub() s.存檔_bt.PerformClick())
                                      s.Close()
                                  End Sub)
            Assert.AreEqual(1, n)
            Assert.AreEqual("逆排", 值($"SELECT 排序 FROM 燈區年度分配 WHERE 燈種 = N'光明燈'"))
            Assert.AreEqual("順排", 值($"SELECT 排序 FROM 燈區年度分配 WHERE 燈種 = N'太歲燈'"))
            ' The editor's control grid is reloaded after the dialog closes, so it shows the new
            ' order without being reopened.
            Assert.AreEqual("逆排", f.控制表_dgv("排序", 0).Value)
        End Sub

        <Test>
        Public Sub 燈位基本資料_draws_a_wall_with_the_top_tier_first_flips_it_and_opens_燈種編輯()
            Dim f = 開地圖()
            Assert.AreEqual(2, f.控制表_dgv.Rows.Count)
            點(f.控制表_dgv, 0, 1)
            ' The tier column plus three position columns. Rows run top tier first, so row 0 is
            ' tier 2. Because column 0 holds the tier, grid column n is position column n, and the
            ' seeded lamp at column 2, tier 1 sits at cell (2, 1).
            Assert.AreEqual(4, f.燈位_dgv.Columns.Count)
            Assert.AreEqual({"2", "1"}, {f.燈位_dgv("層", 0).Value, f.燈位_dgv("層", 1).Value})
            Assert.AreEqual("王小明", f.燈位_dgv(2, 1).Value)
            ' The flip puts tier 1 on row 0, so the same lamp moves to cell (2, 0).
            f.排序_bt.PerformClick()
            Assert.AreEqual("1", f.燈位_dgv("層", 0).Value)
            Assert.AreEqual("王小明", f.燈位_dgv(2, 0).Value)
            Assert.AreEqual(1, 回應(Of 燈種編輯)(Sub() f.燈種編輯_bt.PerformClick(), Sub(x) x.Close()))
        End Sub

        <Test>
        Public Sub 查詢_finds_a_believers_lamps_and_jumps_the_map_to_that_wall()
            Dim f = 開地圖()
            點(f.控制表_dgv, 0, 0)
            ' 回應 nests from the outside in. The query window gets "王" and confirms. 連動模組 then
            ' lists the matching believers, and double-clicking column 2 of the first row picks
            ' one. 查看燈位 lists that believer's lamps; the coordinate is recorded, and a
            ' double-click jumps the map.
            Dim 座標 As String = Nothing
            回應(Of 查詢視窗)(Sub()
                              回應(Of 連動模組)(Sub()
                                                回應(Of 查看燈位)(Sub() f.查詢_bt.PerformClick(),
                                                              Sub(v)
                                                                  座標 = v.人員表_dgv("座標", 0).Value
                                                                  點(v.人員表_dgv, 1, 0, True)
                                                              End Sub)
                                            End Sub, Sub(m) 點(m.人員表_dgv, 2, 0, True))
                          End Sub, Sub(q)
                                       q.輸入_rtb.Text = "王"
                                       q.確定_rbt.PerformClick()
                                   End Sub)
            ' The shown coordinate leaves out the area code and labels column and tier, unlike the
            ' stored id 前殿-A2-右牆-2-1.
            Assert.AreEqual("前殿-右牆-2列-1層", 座標)
            ' The map was opened on A1 (row 0), so the switch to A2 comes from the jump alone.
            Assert.AreEqual("A2", f.區編_tb.Text)
            Assert.AreEqual("王小明", f.燈位_dgv(2, 1).Value)
        End Sub

        <Test>
        Public Sub 信眾燈位編輯_puts_a_picked_believer_on_a_free_position_and_renames_a_lit_one()
            Dim f = 開地圖()
            點(f.控制表_dgv, 0, 1)
            ' The editor opens beside the map. After that, clicks on the map's position cells fill
            ' the editor's fields.
            f.燈位編輯_bt.PerformClick()
            Dim e As 信眾燈位編輯 = 表單.信眾燈位編輯
            Assert.IsTrue(e.Visible)
            點(f.燈位_dgv, 3, 0) ' column 3, tier 2: free
            Assert.AreEqual("前殿-A2-右牆-3-2", e.編號_tb.Text)
            Assert.AreEqual("", e.姓名_tb.Text)
            ' Picking a believer in 連動模組 copies the seeded customer row: 負責人 supplies the sex,
            ' 負責人電話 the zodiac and 簡稱 the group.
            Assert.AreEqual(1, 回應(Of 連動模組)(Sub() e.選擇_bt.PerformClick(), Sub(m) 點(m.人員表_dgv, 2, 0, True)))
            Assert.AreEqual({"王小明", "男", "鼠", "GR000001"}, {e.姓名_tb.Text, e.性別_tb.Text, e.生肖_tb.Text, e.群組編號_tb.Text})
            確認(Sub() e.存檔_bt.PerformClick())
            ' The new detail row takes the next serial after the seeded D00000001, and A2's type
            ' and price from its allocation row.
            Assert.AreEqual("D00000002", 值("SELECT 流水號 FROM 點燈明細表 WHERE 位置 = N'前殿-A2-右牆-3-2' AND 姓名 = N'王小明' AND 燈種 = N'太歲燈' AND 金額 = 800"))
            Assert.AreEqual("王小明", f.燈位_dgv(3, 0).Value)
            PA10 = "GR000001" : PA11 = "王小明" ' as 查看燈位 lists them after 連動模組
            ' The query reads the group and name from PA10/PA11 and leaves its adapter in da,
            ' which the test fills to check that the new position is listed.
            SQL_業務管理系統.SQL_個人燈位查詢()
            Dim 燈 As New DataTable
            da.Fill(燈)
            Assert.AreEqual(1, 燈.Select("位置 = '前殿-A2-右牆-3-2'").Length)

            點(f.燈位_dgv, 2, 1) ' the lit position
            ' Clicking a lit position loads its existing detail row, so saving updates that row
            ' instead of adding one.
            Assert.AreEqual({"D00000001", "L0001", "男"}, {e.流水號_tb.Text, e.單號_tb.Text, e.性別_tb.Text})
            e.姓名_tb.Text = "王大明"
            確認(Sub() e.存檔_bt.PerformClick())
            Assert.AreEqual("王大明", 值("SELECT 姓名 FROM 點燈明細表 WHERE 流水號 = N'D00000001'"))
            Assert.AreEqual("王大明", f.燈位_dgv(2, 1).Value)
            點(f.燈位_dgv, 0, 1) ' the tier column is no position: nothing of the last one stays to be saved
            Assert.AreEqual({"", ""}, {e.流水號_tb.Text, e.編號_tb.Text})
            e.Close()
            ' After the editor closes, the map's year box is enabled.
            Assert.IsTrue(f.年度_cb.Enabled)
        End Sub

        <Test>
        Public Sub 自動點燈系統_lists_orders_awaiting_lamps_and_lights_one()
            執行("INSERT INTO 點燈控制表 (單號, 姓名, 群組編號, 已點燈) VALUES (N'L0002', N'李四', N'GR000002', 0), (N'L0003', N'張三', N'GR000003', 0)")
            執行("INSERT INTO 點燈收款資料 (單號, 項, 姓名, 非點燈收款, CH1, CH2, 性別, 生肖) VALUES (N'L0002', 1, N'李四', 0, 1, 1, N'女', N'牛'), (N'L0003', 1, N'張三', 0, 0, 0, N'男', N'虎')")
            ' Of the three orders, L0001 is already lit and L0003 ticks neither lamp, which leaves
            ' the single listed row.
            Dim f As 自動點燈系統 = 表單.自動點燈系統
            f.Show()
            Application.DoEvents()
            Assert.AreEqual(1, f.控制表_dgv.Rows.Count)
            ' This year's free positions of both lamp types: twelve, less the one lit in 準備.
            Assert.AreEqual(11, f.未安燈_dgv.Rows.Count)
            點(f.控制表_dgv, 0, 0)
            Assert.AreEqual("李四", f.明細表_dgv("姓名", 0).Value)
            ' The order's CH1 and CH2 flags show as the 光明燈 and 太歲燈 check boxes.
            Assert.AreEqual({True, True}, {f.明細表_dgv("光明燈", 0).Value, f.明細表_dgv("太歲燈", 0).Value})
            ' The message boxes are closed inside the year prompt's 回應, and the prompt is answered
            ' with its first year. The result counts the prompts that were answered.
            Dim 選年 = 回應(Of 下拉清單_2)(Sub() 確認(Sub() f.點燈確認_bt.PerformClick()), Sub(x) x.ListBox1.SelectedIndex = 0)
            Assert.AreEqual(1, 選年)
            ' The flag is compared after Replace, so either a 1 or a True read of the bit column
            ' passes.
            Assert.AreEqual("1", 值("SELECT 已點燈 FROM 點燈控制表 WHERE 單號 = N'L0002'").Replace("True", "1"))
            ' Each ticked type gets the first free position of its own area in ascending fill:
            ' column 1, tier 1 of A1 and of A2 (A2's 2-1 is taken, but 1-1 is free).
            Assert.AreEqual("前殿-A1-左牆-1-1", 值("SELECT 位置 FROM 點燈明細表 WHERE 控制表單號 = N'L0002' AND 燈種 = N'光明燈'"))
            Assert.AreEqual("前殿-A2-右牆-1-1", 值("SELECT 位置 FROM 點燈明細表 WHERE 控制表單號 = N'L0002' AND 燈種 = N'太歲燈'"))
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
        End Sub

        <Test>
        Public Sub 自動搜尋位置_takes_the_first_free_position_in_the_fill_direction()
            ' The search reads the year from PA6, the type from PA3 and the direction from PA21,
            ' where "" is ascending and "DESC" is descending, and leaves its result in dr.
            PA6 = 年 : PA3 = "太歲燈"
            For Each 排 In {"", "DESC"}
                PA21 = 排
                SQL_業務管理系統.SQL_點燈自動搜尋位置()
                dr.Read()
                Dim 位 = dr("編號").ToString
                dr.Close()
                Assert.AreEqual(If(排 = "", "前殿-A2-右牆-1-1", "前殿-A2-右牆-1-2"), 位)
            Next
            執行($"INSERT INTO 點燈明細表 VALUES (N'D00000002', N'L0001', N'甲', N'太歲燈', 800, N'前殿-A2-右牆-1-1', N'{年}')")
            PA21 = ""
            SQL_業務管理系統.SQL_點燈自動搜尋位置()
            dr.Read()
            ' With 1-1 now taken, the ascending search skips the seeded 2-1 and returns 3-1, not
            ' 1-2. Tier 1 is therefore filled across all columns before tier 2, and the DESC pass
            ' above starting at 1-2 shows tier 2 first.
            Assert.AreEqual("前殿-A2-右牆-3-1", dr("編號").ToString)
            dr.Close()
        End Sub

        <Test>
        Public Sub 連動模組_edits_a_customers_name_phone_address_and_plate()
            回應(Of 連動模組)(Sub() 表單.連動模組.ShowDialog(),
                          Sub(m)
                              點(m.人員表_dgv, 2, 0)
                              ' The text boxes are filled after the row click, which loads the
                              ' customer into them; 修改 saves, and Close ends the modal dialog.
                              m.買入車主名稱_tb.Text = "王明" : m.買入車主電話_tb.Text = "0922" : m.買入車主地址_tb.Text = "台中市" : m.車號_tb.Text = "ABC-123"
                              m.修改_bt.PerformClick()
                              m.Close()
                          End Sub)
            ' The four fields are joined with '|' so that one query checks them all.
            Assert.AreEqual("王明|0922|台中市|ABC-123", 值("SELECT 客戶名稱 || '|' || 公司電話 || '|' || 地址 || '|' || 客戶車號 FROM 客戶資料表 WHERE 流水號 = N'P0000001'"))
        End Sub

        <Test>
        Public Sub 快速加入_adds_believers_to_a_new_group_in_temple_mode()
            廟 = True
            Dim 列數 = 0
            回應一次(Of 連動模組)(Sub() 表單.連動模組.ShowDialog(),
                          Sub(m)
                              ' Without temple mode the add button stays hidden. The dialog is
                              ' then closed at once, so the test fails on the count instead of
                              ' waiting on an open dialog.
                              If Not m.加入_bt.Visible Then m.Close() : Return
                              回應一次(Of 快速加入)(Sub() m.加入_bt.PerformClick(),
                                            Sub(q)
                                                ' Sex index 1 is stored in 負责人 as 女, and the second
                                                ' person is left at the default.
                                                q.客戶名稱1_tb.Text = "陳一" : q.性別1_cb.SelectedIndex = 1
                                                q.客戶名稱2_tb.Text = "陳二"
                                                確認(Sub() q.修改_bt.PerformClick())
                                            End Sub)
                              列數 = m.人員表_dgv.Rows.Count
                              m.Close()
                          End Sub)
            ' Two rows means the list shows only the new group: GR000002, the one after the seeded
            ' group, with serials P0000002 and P0000003.
            Assert.AreEqual(2, 列數)
            Assert.AreEqual("GR000002|女", 值("SELECT 簡稱 || '|' || 負責人 FROM 客戶資料表 WHERE 客戶名稱 = N'陳一'"))
            Assert.AreEqual("P0000003", 值("SELECT 流水號 FROM 客戶資料表 WHERE 客戶名稱 = N'陳二'"))
        End Sub
    End Class
End Namespace
