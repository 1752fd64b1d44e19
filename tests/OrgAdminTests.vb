Imports System.Reflection

Namespace Tests
    <TestFixture>
    Public Class OrgAdminTests
        <SetUp>
        Public Sub 準備()
            連線("70")
            ' Each test gets a fresh random computer id, so this computer's settings row does not
            ' exist yet; the 間距 tests depend on that.
            SQL_連線字串_本機()
            電腦識別碼 = "組織_" & Guid.NewGuid().ToString("N")
            系統語言 = "繁體中文"
        End Sub

        ' Closes the screen and lets Mono deliver the closed window's last messages now, not inside the
        ' next test's message boxes.
        <TearDown>
        Public Sub 關閉()
            For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) Not TypeOf x Is RALSATEC.RALSATEC).ToList()
                f.Close()
            Next
            For i = 1 To 5
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
        End Sub

        ' The shown main window is disposed here, not left to the finalizers (which fail under Mono).
        <OneTimeTearDown>
        Public Sub 結束()
            表單.RALSATEC = Nothing
        End Sub

        ' The first value of the first row, or Nothing.
        Private Function 值(sql As String) As String
            ConnOpen()
            SQL1 = sql
            CmdSet_For_dr()
            Dim v = If(dr.Read, dr(0).ToString, Nothing)
            dr.Close()
            Return v
        End Function

        ' Answers every message box and input box that 動作 opens with OK, typing 輸入 into an input box.
        Private Sub 確定(動作 As Action, Optional 輸入 As String = Nothing)
            回應(Of Form)(動作, Sub(m)
                                  ' Only windows with an OK button are answered, so the screen
                                  ' itself is left alone. Every text box gets 輸入, which means
                                  ' Nothing empties an input box.
                                  Dim ok = m.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                                  If ok Is Nothing Then Return
                                  For Each t In m.Controls.OfType(Of TextBox)
                                      t.Text = 輸入
                                  Next
                                  ok.PerformClick()
                              End Sub)
        End Sub

        ' A user's click on a check box or radio button (checks it, then raises Click), or on a grid's cell.
        Private Sub 點(c As Control, Optional 列 As Integer = -1)
            ' -1 means the control itself is clicked; any other value clicks column 1 of that grid
            ' row.
            If 列 < 0 Then
                c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Else
                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New DataGridViewCellEventArgs(1, 列)})
            End If
        End Sub

        Private Function 開啟() As 系統組織架構設定
            表單.RALSATEC.Show()
            Dim f As 系統組織架構設定 = 表單.系統組織架構設定
            f.MdiParent = 表單.RALSATEC ' as the menu does
            f.Show()
            Return f
        End Function

        Private Function 有職稱(f As 系統組織架構設定, 職稱 As String) As Boolean
            ' Column 4 of the title grid holds the title name.
            Return f.職稱_dgv.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells(4).Value.ToString = 職稱)
        End Function

        ' The title, its default permission row and a user holding it.
        Private Sub 種職稱(職稱 As String)
            執行("INSERT INTO GCM職稱清單 (職稱, 級別) VALUES (N'" & 職稱 & "', N'02')")
            執行("INSERT INTO 系統權限預設表 (職稱) VALUES (N'" & 職稱 & "')")
            執行("INSERT INTO 使用者權限管理表 (帳號, 職稱, 級別) VALUES (N'" & 職稱 & "', N'" & 職稱 & "', N'02')")
        End Sub

        <Test>
        Public Sub 職稱新增_adds_the_title_with_its_grade_and_permission_row_once()
            Dim f = 開啟()
            f.職稱_tb.Text = "新增主任" : f.級別_cb.Text = "03"
            確定(Sub() f.職稱新增_bt.PerformClick())
            確定(Sub() f.職稱新增_bt.PerformClick())
            Assert.AreEqual("03", 值("SELECT 級別 FROM GCM職稱清單 WHERE 職稱 = N'新增主任'"))
            Assert.AreEqual("1", 值("SELECT COUNT(*) FROM GCM職稱清單 WHERE 職稱 = N'新增主任'"))
            Assert.AreEqual("1", 值("SELECT COUNT(*) FROM 系統權限預設表 WHERE 職稱 = N'新增主任'"))
            Assert.IsTrue(有職稱(f, "新增主任"))
        End Sub

        <Test>
        Public Sub 職稱修改_renames_the_title_in_its_list_permissions_and_users()
            種職稱("舊職稱")
            Dim f = 開啟()
            f.職稱_tb.Text = "舊職稱" : f.級別_cb.Text = "02"
            確定(Sub() f.職稱修改_bt.PerformClick(), "改名職稱")
            Assert.IsNotNull(值("SELECT 職稱 FROM GCM職稱清單 WHERE 職稱 = N'改名職稱'"))
            Assert.IsNotNull(值("SELECT 職稱 FROM 系統權限預設表 WHERE 職稱 = N'改名職稱'"))
            Assert.AreEqual("改名職稱", 值("SELECT 職稱 FROM 使用者權限管理表 WHERE 帳號 = N'舊職稱'"))
            Assert.IsTrue(有職稱(f, "改名職稱"))
        End Sub

        <Test>
        Public Sub 級別修改_sets_the_grade_of_the_title_and_its_users()
            種職稱("升級職稱")
            Dim f = 開啟()
            f.職稱_tb.Text = "升級職稱" : f.級別_cb.Text = "05"
            確定(Sub() f.級別修改_bt.PerformClick())
            Assert.AreEqual("05", 值("SELECT 級別 FROM GCM職稱清單 WHERE 職稱 = N'升級職稱'"))
            Assert.AreEqual("05", 值("SELECT 級別 FROM 使用者權限管理表 WHERE 帳號 = N'升級職稱'"))
        End Sub

        <Test>
        Public Sub 職稱刪除_removes_the_title_and_its_permission_row_from_the_list_and_grid()
            種職稱("刪除職稱")
            Dim f = 開啟()
            Assert.IsTrue(有職稱(f, "刪除職稱"))
            f.職稱_tb.Text = "刪除職稱"
            確定(Sub() f.職稱刪除_bt.PerformClick())
            Assert.IsNull(值("SELECT 職稱 FROM GCM職稱清單 WHERE 職稱 = N'刪除職稱'"))
            Assert.IsNull(值("SELECT 職稱 FROM 系統權限預設表 WHERE 職稱 = N'刪除職稱'"))
            Assert.IsFalse(有職稱(f, "刪除職稱"))
        End Sub

        ' Each unit kind: add (once), rename (also in the titles that name it), delete.
        <TestCase("部門", "GCM部門清單", "部門", "部")>
        <TestCase("處別", "GCM處級清單", "處", "處")>
        <TestCase("課別", "GCM課別清單", "課別", "課")>
        <TestCase("組別", "GCM組別清單", "組別", "組")>
        Public Sub 單位_are_added_renamed_and_deleted(種類 As String, 表 As String, 欄 As String, 職稱欄 As String)
            執行("INSERT INTO GCM職稱清單 (" & 職稱欄 & ", 職稱, 級別) VALUES (N'甲" & 種類 & "', N'" & 種類 & "職稱', N'02')")
            Dim f = 開啟()
            Dim tb = CType(f.Controls.Find(種類 & "_tb", True)(0), TextBox)
            ' Controls are found by names built from the kind, such as 部門 + 新增 + _bt giving
            ' 部門新增_bt, so one body serves all four kinds.
            Dim 按 = Sub(動作 As String, 輸入 As String) 確定(Sub() CType(f.Controls.Find(種類 & 動作 & "_bt", True)(0), Button).PerformClick(), 輸入)
            Dim 數量 = Function(名 As String) 值("SELECT COUNT(*) FROM " & 表 & " WHERE " & 欄 & " = N'" & 名 & "'")
            tb.Text = "甲" & 種類
            按("新增", Nothing) : tb.Text = "甲" & 種類 : 按("新增", Nothing)
            Assert.AreEqual("1", 數量("甲" & 種類))
            tb.Text = "甲" & 種類
            按("修改", "乙" & 種類)
            Assert.AreEqual("0", 數量("甲" & 種類))
            Assert.AreEqual("1", 數量("乙" & 種類))
            ' The rename also updates the column that names the unit in the seeded title row.
            Assert.AreEqual("乙" & 種類, 值("SELECT " & 職稱欄 & " FROM GCM職稱清單 WHERE 職稱 = N'" & 種類 & "職稱'"))
            tb.Text = "乙" & 種類
            按("刪除", Nothing)
            Assert.AreEqual("0", 數量("乙" & 種類))
        End Sub

        <Test>
        Public Sub 批量存檔_saves_the_units_written_into_the_title_rows_only_with_組織指定()
            執行("INSERT INTO GCM職稱清單 (職稱, 級別) VALUES (N'批量職稱', N'01')")
            Dim f = 開啟()
            Dim 列 = f.職稱_dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(4).Value.ToString = "批量職稱")
            列.Cells(0).Value = "批量部"
            列.Cells(3).Value = "批量組"
            確定(Sub() f.批量存檔_bt.PerformClick())
            ' Without 組織指定, saving writes no units, and the seeded NULL column reads back as "".
            Assert.AreEqual("", 值("SELECT 部 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            f.組織指定_ch.Checked = True
            確定(Sub() f.批量存檔_bt.PerformClick())
            Assert.AreEqual("批量部", 值("SELECT 部 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            Assert.AreEqual("批量組", 值("SELECT 組 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            Dim 主視窗 As RALSATEC.RALSATEC = 表單.RALSATEC
            ' After the save, the main window's progress bar is back at 0 and 組織指定 is cleared, so
            ' a second save needs it checked again.
            Assert.AreEqual(0, 主視窗.ToolStripProgressBar1.Value)
            Assert.IsFalse(f.組織指定_ch.Checked)
        End Sub

        <Test>
        Public Sub 間距_chosen_on_a_computer_without_a_row_applies_and_comes_back_when_reopened()
            Dim f = 開啟()
            Assert.IsFalse(f.小間距1_ch.Checked Or f.中間距1_ch.Checked Or f.大間距1_ch.Checked)
            點(f.大間距1_ch)
            ' The large spacing gives 75-pixel rows and the small one 25. Closing and reopening
            ' shows that the choice was written to this computer's row.
            Assert.AreEqual(75, f.職稱_dgv.RowTemplate.Height)
            關閉()
            f = 開啟()
            Assert.IsTrue(f.大間距1_ch.Checked)
            Assert.IsFalse(f.小間距1_ch.Checked)
            Assert.AreEqual(75, f.職稱_dgv.RowTemplate.Height)
            點(f.小間距1_ch)
            Assert.AreEqual(25, f.職稱_dgv.RowTemplate.Height)
        End Sub

        ' This computer's row of HabitData.mdb as SQL_清單欄位查詢 leaves it in Acdr: L_1_1 .. L_3_2 as 0/1.
        Private Function 間距列() As String
            SQL_電腦預設值.SQL_清單欄位查詢()
            Dim 值 = ""
            If Acdr.Read Then 值 = String.Join("", {"L_1_1", "L_2_1", "L_3_1", "L_1_2", "L_2_2", "L_3_2"}.Select(Function(c) If(CBool(Acdr(c)), "1", "0")))
            Access1.Close()
            Return 值
        End Function

        <Test>
        Public Sub 間距設定存檔_inserts_this_computers_row_then_updates_one_group()
            Assert.AreEqual("", 間距列())
            SQL_Module.MyModule1.間距設定存檔_2()
            Assert.AreEqual("010000", 間距列())
            SQL_Module.MyModule1.間距設定存檔_6()
            SQL_Module.MyModule1.間距設定存檔_1()
            ' Save _2 sets L_2_1, giving 010000. Save _6 sets L_3_2, and _1 then moves the first
            ' group from L_2_1 to L_1_1 without touching L_3_2, giving 100001.
            Assert.AreEqual("100001", 間距列())
        End Sub

        <Test>
        Public Sub 電腦預設值查詢_creates_this_computers_row_once()
            SQL_電腦預設值.SQL_電腦預設值查詢()
            SQL_電腦預設值.SQL_電腦預設值查詢()
            ' Two queries leave one all-zero row, and the Access connection is closed afterwards.
            Assert.AreEqual("000000", 間距列())
            Assert.AreEqual(ConnectionState.Closed, Access1.State)
        End Sub
        ' 管理

        Private Function 子視窗(Of T As Form)(f As T) As T
            表單.RALSATEC.Show()
            f.MdiParent = 表單.RALSATEC ' as the menu does
            f.Show()
            Return f
        End Function

        <Test>
        Public Sub 系統對應電腦註冊_registers_this_computer_once_as_the_login_checks_it_and_deletes_it()
            連線("71")
            Dim f = 子視窗(Of 系統對應電腦註冊)(表單.系統對應電腦註冊)
            f.取得本地電腦訊息_bt.PerformClick()
            確定(Sub() f.電腦註冊_tb.PerformClick())
            確定(Sub() f.電腦註冊_tb.PerformClick())
            ' Registering twice leaves one row.
            Assert.AreEqual(1, f.註冊表_dgv.Rows.Count)
            ' The first disk's size, serial and model from WMI go into PA2 to PA4 for the login's
            ' binding query; a row found means the login would accept this computer.
            Dim 硬碟 = New Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive").Get()(0)
            PA2 = CStr(硬碟("size")) : PA3 = CStr(硬碟("serialnumber")) : PA4 = CStr(硬碟("Model"))
            SQL_登入與主程式.SQL_電腦綁定()
            Assert.IsTrue(dr.Read)
            dr.Close()
            確定(Sub() f.註冊刪除_bt.PerformClick())
            Assert.AreEqual("0", 值("SELECT COUNT(*) FROM 系統綁定電腦資訊"))
            Assert.AreEqual(0, f.註冊表_dgv.Rows.Count)
        End Sub

        ' Runs a statement on catalog TORRIDOR-IP-DATE02, which lists the company databases.
        Private Sub 管理執行(sql As String)
            ' Switches the shared connection to the management catalog, runs the statement and
            ' closes the reader.
            SQL_連線字串_管理SQL()
            ConnOpen_資料庫SQL()
            SQL1 = sql
            CmdSet_For_dr()
            dr.Close()
        End Sub

        Private Function 版本(編號 As String) As String
            連線(編號)
            ' 連線 moves the shared connection to the given catalog as a side effect; the two
            ' versions come back joined by '|'.
            Return 值("SELECT 系統認證版本號 + N'|' + 手機認證版本號 FROM 版本號管理")
        End Function

        <Test>
        Public Sub 系統執行檔版本管理_lists_and_sets_the_versions_of_the_listed_databases_still_on_the_old_one()
            連線("74")
            執行("UPDATE 版本號管理 SET 系統認證版本號 = N'2000010101'")
            管理執行("INSERT INTO GF資料庫清單 (資料庫) VALUES (N'GF72-ERP-SYS'), (N'GF73-ERP-SYS'), (N'GF74-ERP-SYS')")
            Try
                連線("72")
                Dim f As 系統執行檔版本管理 = 表單.系統執行檔版本管理
                f.Show()
                ' Reads the version shown for a database in the grid's first two columns.
                Dim 格 = Function(庫 As String) f.資料庫清單1_dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString = 庫).Cells(1).Value.ToString
                Assert.AreEqual("2025040401", 格("GF73-ERP-SYS"))
                Assert.AreEqual("2000010101", 格("GF74-ERP-SYS"))
                Assert.AreEqual("資料庫版本號 : 2025040401", f.資料庫版本號_lb.Text)
                ' Each click sets the new system and mobile versions on the listed databases that
                ' still match the current catalog's version. GF72 and GF73 follow both rounds, and
                ' GF74 keeps the version it already had.
                For Each 新版 In {"2025050101", "2025060101"}
                    f.版本號_tb.Text = 新版 : f.版本號1_tb.Text = "M" & 新版
                    Assert.AreEqual(1, 回應(Of 通知視窗)(Sub() f.Button1.PerformClick(), Sub(m) m.確定_rbt.PerformClick()))
                    Assert.AreEqual(新版, 格("GF73-ERP-SYS"))
                    Assert.AreEqual("資料庫版本號 : " & 新版, f.資料庫版本號_lb.Text)
                Next
                Assert.AreEqual("2025060101|M2025060101", 版本("72"))
                Assert.AreEqual("2025060101|M2025060101", 版本("73"))
                Assert.AreEqual("2000010101|2025040401", 版本("74"))
            Finally
                管理執行("DELETE FROM GF資料庫清單 WHERE 資料庫 LIKE N'GF7%'")
            End Try
        End Sub

        <Test>
        Public Sub 系統執行檔版本管理_uploads_the_dragged_file_to_the_update_site_with_the_regions_FTP_account()
            連線("75")
            執行("UPDATE FTP資料庫管理 SET FTP帳號 = N'更新', FTP密碼 = N'pw' WHERE 地區 = N'測試'")
            ' The region chosen at the login (set with its handler detached: it would start a login)
            Dim 登入 As 登入畫面 = 表單.登入畫面, 區域 = 登入.伺服器區域_cb
            登入.伺服器區域_cb = Nothing
            區域.Text = "測試"
            登入.伺服器區域_cb = 區域
            ' The temporary root holds the file to upload, and its site folder is the FTP root, so
            ' /ERP/ on the server is site/ERP here.
            Dim 根 = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Directory.CreateDirectory(Path.Combine(根, "site/ERP"))
            File.WriteAllBytes(Path.Combine(根, "GF00-ERP-UPDATE.exe"), {77, 90, 1, 2})
            Dim 埠 = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            埠.Start() : Dim 號 = CType(埠.LocalEndpoint, Net.IPEndPoint).Port : 埠.Stop()
            ' pyftpdlib serves site with write access on a free loopback port, under the account
            ' set for the 測試 region.
            Dim 伺服器 = Process.Start(New ProcessStartInfo("/usr/bin/python3", $"-m pyftpdlib -i 127.0.0.1 -p {號} -w -d {根}/site -u 更新 -P pw") With {.UseShellExecute = False, .RedirectStandardError = True})
            Try
                ' Tries to connect up to 100 times, 50 ms apart, until the server accepts
                ' connections.
                For i = 1 To 100
                    Try
                        Using c As New Net.Sockets.TcpClient("127.0.0.1", 號)
                        End Using
                        Exit For
                    Catch ex As Net.Sockets.SocketException
                        Threading.Thread.Sleep(50)
                    End Try
                Next
                Target = $"ftp://127.0.0.1:{號}/ERP/"
                Dim f As 系統執行檔版本管理 = 表單.系統執行檔版本管理
                f.Show()
                ' Clicking upload with no file dropped shows one notification and uploads nothing.
                Assert.AreEqual(1, 回應(Of 通知視窗)(Sub() f.Button3.PerformClick(), Sub(m) m.確定_rbt.PerformClick()))
                Dim 拖放 As New DataObject(DataFormats.FileDrop, New String() {根 & "\GF00-ERP-UPDATE.exe"})
                ' Raising DragEnter with a file drop fills the box with the file's name; the
                ' upload then clears it.
                GetType(Control).GetMethod("OnDragEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TextBox4, {New DragEventArgs(拖放, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)})
                Assert.AreEqual("GF00-ERP-UPDATE.exe", f.TextBox4.Text)
                f.Button3.PerformClick()
                Assert.AreEqual("", f.TextBox4.Text)
                Assert.AreEqual({77, 90, 1, 2}, File.ReadAllBytes(Path.Combine(根, "site/ERP/GF00-ERP-UPDATE.exe")))
                ' where the login's forced update downloads it from
                Using w As New Net.WebClient With {.Credentials = New Net.NetworkCredential("更新", "pw")}
                    Assert.AreEqual({77, 90, 1, 2}, w.DownloadData(Target & "GF00-ERP-UPDATE.exe"))
                End Using
            Finally
                伺服器.Kill()
                伺服器.WaitForExit()
                Directory.Delete(根, True)
            End Try
        End Sub

        <Test>
        Public Sub 供應商類別管理_adds_numbered_categories_modifies_and_deletes_them()
            連線("76")
            Dim f As 供應商類別管理 = 表單.供應商類別管理
            f.Show()
            ' New categories take the numbers N0001 and N0002 in the order they are added, with
            ' the language from 系統語言.
            f.類別1_tb.Text = "鋼材" : f.新增_bt.PerformClick()
            f.類別1_tb.Text = "木材" : f.新增_bt.PerformClick()
            Assert.AreEqual("繁體中文|木材", 值("SELECT 語言 + N'|' + 類別 FROM 供應商類別 WHERE 編碼 = N'N0002'"))
            Assert.AreEqual(2, f.類別清單_dgv.Rows.Count)
            f.類別編號_tb.Text = "N0001" : f.類別1_tb.Text = "鋁材"
            確定(Sub() f.修改_bt.PerformClick())
            Assert.AreEqual("鋁材", 值("SELECT 類別 FROM 供應商類別 WHERE 編碼 = N'N0001'"))
            f.類別編號_tb.Text = "N0002"
            確定(Sub() f.刪除_bt.PerformClick())
            Assert.AreEqual("0", 值("SELECT COUNT(*) FROM 供應商類別 WHERE 編碼 = N'N0002'"))
            Assert.AreEqual(1, f.類別清單_dgv.Rows.Count)
        End Sub

        <Test>
        Public Sub 倉儲明細表查詢_lists_stock_of_items_non_zero_or_zero_and_an_items_movements()
            連線("77")
            執行("INSERT INTO 供應商資料表 (供應商編碼, 公司名) VALUES (N'S1', N'供應商')")
            執行("INSERT INTO 物料資料庫 (料號, 品名, 狀態, 供應商編號) VALUES (N'A', N'螺絲', N'物料', N'S1'), (N'B', N'螺帽', N'物料', N'S1'), (N'C', N'稅金', N'物料', N'S1'), (N'D', N'墊片', N'物料', N'S1')")
            執行("INSERT INTO 倉儲明細表 (流水號, 申請日期, 料號, 入庫數量, 出庫數量, 狀態) VALUES (N'1', N'2025/01/01', N'A', 10, 0, N'入庫'), (N'2', N'2025/01/02', N'A', 0, 3, N'出庫'), (N'3', N'2025/01/01', N'B', 5, 0, N'入庫'), (N'4', N'2025/01/03', N'B', 0, 5, N'出庫'), (N'5', N'2025/01/01', N'C', 9, 0, N'入庫')")
            Dim f = 子視窗(Of 倉儲明細表查詢)(表單.倉儲明細表查詢)
            Dim 列 = Function() String.Join(",", f.明細表_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString & r.Cells(4).Value.ToString))
            ' Stock is what came in less what went out: A has 10 - 3 = 7 and B has 5 - 5 = 0. C's
            ' 9 units appear in neither list, and D, with no movements, is not listed either.
            Assert.AreEqual("螺絲7", 列())
            點(f.庫存為零_rb)
            Assert.AreEqual("螺帽0", 列())
            點(f.明細表_dgv, 0)
            Assert.AreEqual({"出庫", "入庫"}, f.明細表1_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value.ToString).ToArray())
        End Sub
    End Class
End Namespace
