Imports System.Reflection

Namespace Tests
    ' Official documents: 公告, 文件, 疏文, 簽呈 and 公函 — keep, void, print to PDF.
    <TestFixture>
    Public Class DocumentsTests
        ''' <summary>
        ''' Both control tables are emptied, so every test starts with no documents, serials restart
        ''' at 01 and row counts begin at zero; the user's level "01" is what makes the
        ''' save-permission test refuse a save.
        ''' </summary>
        <SetUp>
        Public Sub 準備()
            連線("50")
            執行("DELETE FROM 簽呈控制表")
            執行("DELETE FROM 公函控制表")
            gUserName = "王小明" : 登入人級別 = "01"
            CType(表單.RALSATEC, Form).Show()
        End Sub

        ' Under Mono a closed maximized MDI child can still be sent paint messages, which fail and
        ' end or stall the message loop; so the screens stay open for the whole fixture, and each
        ' test opens its screen afresh: its Load runs again and 新增 is free, as on a new screen.
        Private Function 開(Of T As Form)() As T
            ' The form is read from the 表單 property named after the type, so 開(Of 公告) returns
            ' 表單.公告.
            Dim f As T = 表單.GetType().GetProperty(GetType(T).Name).GetValue(表單)
            If f.Visible Then
                ' A form that is already visible has its OnLoad invoked directly, which runs its
                ' Load handlers again without reopening it.
                GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
            Else
                ' Every MDI child is set back to Normal before another child is attached and
                ' shown.
                CType(表單.RALSATEC, Form).MdiChildren.ToList().ForEach(Sub(x) x.WindowState = FormWindowState.Normal)
                f.MdiParent = 表單.RALSATEC
                f.Show()
            End If
            ' 新增_bt is re-enabled, since an earlier test may have left it disabled.
            f.Controls.Find("新增_bt", True)(0).Enabled = True
            Return f
        End Function

        ' The main window shown by 準備 is disposed on this thread, not left to the finalizers.
        <OneTimeTearDown>
        Public Sub 收尾()
            CType(表單.RALSATEC, Form).Dispose()
        End Sub

        ' Clicks b, closing the message boxes it shows; returns their texts. The boxes are disposed
        ' here, since under Mono a box left to the finalizer thread can hang or crash the run.
        Private Function 按(b As Control) As List(Of String)
            Dim 訊息 As New List(Of String)
            Dim 視窗 As New List(Of Form)
            回應(Of Form)(Sub() If TypeOf b Is Button Then DirectCast(b, Button).PerformClick() Else DirectCast(b, RadioButton).PerformClick(),
                          Sub(f)
                              ' Only windows whose type is named MessageBoxForm are answered; any
                              ' other window is left alone.
                              If f.GetType().Name <> "MessageBoxForm" Then Return
                              訊息.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                              視窗.Add(f)
                              ' Each box is closed here but kept in 視窗, and all of them are
                              ' disposed once the click has returned.
                              f.Close()
                          End Sub)
            視窗.ForEach(Sub(f) f.Dispose())
            Return 訊息
        End Function

        ' Clicks the search button and answers its InputBox with 關鍵字.
        Private Sub 搜尋(b As Button, 關鍵字 As String)
            回應(Of Form)(Sub() b.PerformClick(), Sub(f)
                                                    ' Windows without an accept button are skipped, and
                                                    ' so are message boxes, so only the input box
                                                    ' receives the keyword.
                                                    If f.AcceptButton Is Nothing OrElse f.GetType().Name = "MessageBoxForm" Then Return
                                                    ' The keyword goes into the first TextBox of the
                                                    ' input box.
                                                    f.Controls.OfType(Of TextBox).First().Text = 關鍵字
                                                    f.AcceptButton.PerformClick()
                                                End Sub)
        End Sub

        ' Clicks row r of the list, as the user does.
        Private Sub 點選(dgv As DataGridView, r As Integer)
            ' OnCellClick is raised with column 0 and row r, which runs the grid's click handlers.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(0, r)})
        End Sub

        ''' <summary>
        ''' Queries run through the shared SQL1, da and conn: SQL1 is set, CmdSet_For_DGV prepares
        ''' da, a new table is filled, and the connection is closed before the table is returned.
        ''' </summary>
        Private Function 查(sql As String) As DataTable
            ConnOpen()
            SQL1 = sql
            CmdSet_For_DGV()
            Dim t As New DataTable
            da.Fill(t)
            conn.Close()
            Return t
        End Function

        ' The lines of the file the print wrote under the program's pdf folder.
        Private Function 印出(名稱 As String) As String()
            ' The file is read as text lines, and the assertions compare tab-separated fields.
            Return File.ReadAllLines(Path.Combine(Application.StartupPath, "pdf", 名稱 & ".pdf"))
        End Function

        <Test>
        Public Sub 公告_new_save_void_and_search_keep_the_notice()
            Dim f As 公告 = 開(Of 公告)()
            f.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(f.新增_bt)
            ' The date 2024-05-07 gives 113050701: 113 for 2024, then 05 and 07, then the running
            ' number 01.
            Assert.AreEqual("113050701", f.單號_tb.Text)
            f.檔案名稱_tb.Text = "notice1" : f.主旨_tb.Text = "停水通知" : f.說明_rtb.Text = "明日停水"
            Assert.AreEqual({"儲存成功!!"}, 按(f.儲存_bt))
            Dim 列 = 查("SELECT 文件類型, 開單人, 主旨, 選擇日期, 已作廢 FROM 簽呈控制表").Rows(0)
            ' The date is stored as text "113/05/07", and a new notice is not voided.
            Assert.AreEqual({"公告", "王小明", "停水通知", "113/05/07", False}, 列.ItemArray)
            ' The visible columns together must fill more than 70% of the grid's width.
            Assert.Greater(f.控制表_dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Sum(Function(c) c.Width), f.控制表_dgv.Width * 0.7)
            Assert.AreEqual(1, f.控制表_dgv.Rows.Count)
            搜尋(f.查詢_tb, "水通")
            Assert.AreEqual(1, f.控制表_dgv.Rows.Count)
            搜尋(f.查詢_tb, "停電")
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
            按(f.已核准的營運成本收支單_rb)
            按(f.作廢_bt)
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
            按(f.作廢的營運成本收支單_rb)
            Assert.AreEqual("notice1", f.控制表_dgv(1, 0).Value)
        End Sub

        <Test>
        Public Sub 公告_print_locks_it_and_writes_title_subject_and_body()
            Dim f As 公告 = 開(Of 公告)()
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "notice2" : f.主旨_tb.Text = "停水通知" : f.說明_rtb.Text = "明日停水" & vbLf & "請儲水"
            按(f.儲存_bt)
            ' Printing sets 已儲存 in the control table.
            Dim m = 按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 簽呈控制表").Rows(0)(0))
            ' The expected body line after vbLf starts with a tab, so the second line sits under
            ' the first rather than under 說明：.
            Assert.AreEqual({"公告", "主旨：" & vbTab & "停水通知", "說明：" & vbTab & "明日停水", vbTab & "請儲水"}, 印出("notice2"))
            ' Once printed, the notice can no longer be saved.
            Assert.IsFalse(f.儲存_bt.Enabled)
        End Sub
        <Test>
        Public Sub 文件_new_save_and_delete()
            Dim f As 文件 = 開(Of 文件)()
            按(f.新增_bt)
            ' The file name box takes Backspace.
            Dim 退格 As New KeyPressEventArgs(ChrW(Keys.Back))
            ' Backspace is fed to the file-name box's key handler; Handled staying False means the
            ' key is let through.
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.檔案名稱_tb, {退格})
            Assert.IsFalse(退格.Handled)
            f.檔案名稱_tb.Text = "file1" : f.主旨_tb.Text = "會議紀錄"
            按(f.儲存_bt)
            Assert.AreEqual("文件", 查("SELECT 文件類型 FROM 簽呈控制表 WHERE 主旨 = N'會議紀錄'").Rows(0)(0))
            ' Deleting shows one message and removes the row from both the table and the grid.
            Assert.AreEqual({"刪除成功!!"}, 按(f.刪除_bt))
            Assert.AreEqual(0, 查("SELECT * FROM 簽呈控制表").Rows.Count)
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
        End Sub

        <Test>
        Public Sub 文件_print_locks_the_document_and_writes_its_title()
            Dim f As 文件 = 開(Of 文件)()
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "file2" : f.主旨_tb.Text = "會議紀錄" : f.說明_rtb.Text = "出席五人"
            按(f.儲存_bt)
            按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 簽呈控制表").Rows(0)(0))
            ' The title line reads 文件, taken from the document type.
            Assert.AreEqual({"文件", "主旨：" & vbTab & "會議紀錄", "說明：" & vbTab & "出席五人"}, 印出("file2"))
        End Sub

        <Test>
        Public Sub 疏文_new_save_and_void()
            Dim f As 疏文 = 開(Of 疏文)()
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "prayer1" : f.主旨_tb.Text = "祈福疏文"
            按(f.儲存_bt)
            按(f.作廢_bt)
            Assert.AreEqual({"疏文", True}, 查("SELECT 文件類型, 已作廢 FROM 簽呈控制表").Rows(0).ItemArray)
            按(f.作廢的營運成本收支單_rb)
            Assert.AreEqual("prayer1", f.控制表_dgv(1, 0).Value)
        End Sub

        <Test>
        Public Sub 疏文_print_writes_subject_plea_and_body_lines()
            Dim f As 疏文 = 開(Of 疏文)()
            ' 50 lines take two pages of 44: each page keeps its own text box.
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "prayer3" : f.主旨_tb.Text = "長疏"
            ' The 50 lines are joined with CRLF.
            f.說明_tb.Text = String.Join(vbCrLf, Enumerable.Range(1, 50).Select(Function(n) "第" & n & "行"))
            按(f.儲存_bt)
            按(f.列印_bt)
            CollectionAssert.IsSubsetOf({"第1行", "第44行", "第45行", "第50行"}, 印出("prayer3"))
            ' Reopening runs Load again and frees 新增 for the second prayer.
            f = 開(Of 疏文)()
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "prayer2" : f.主旨_tb.Text = "祈福疏文" : f.擬辦_tb.Text = "弟子叩首"
            f.說明_tb.Text = "伏以" & vbCrLf & "神恩浩蕩"
            按(f.儲存_bt)
            按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 簽呈控制表").Rows(0)(0))
            Dim 行 = 印出("prayer2")
            ' In the first line, the 擬辦 text is the second tab field and the subject is the last.
            Assert.AreEqual("弟子叩首", 行(0).Split(CChar(vbTab))(1))
            Assert.AreEqual("祈福疏文", 行(0).Split(CChar(vbTab)).Last())
            ' The two body lines are the file's last two lines.
            Assert.AreEqual({"伏以", "神恩浩蕩"}, 行.Skip(行.Length - 2))
        End Sub

        <Test>
        Public Sub 簽呈_takes_approvers_from_公司稱謂清單_and_saves_the_memo()
            執行("DELETE FROM 公司稱謂清單")
            執行("INSERT INTO 公司稱謂清單 (使用位置, 編號一, 編號二, 編號三, 編號四, 編號五, 編號六, 編號七) VALUES (N'簽呈', N'主任委員', N'副主任委員', N'總幹事', N'會計', N'出納', N'', N'')")
            Dim f As 簽呈 = 開(Of 簽呈)()
            ' On open, ComboBox3 shows the third title, 總幹事.
            Assert.AreEqual("總幹事", f.ComboBox3.Text)
            ' IsSubsetOf allows the list to hold further items besides the empty entry and the
            ' five titles.
            CollectionAssert.IsSubsetOf({"", "主任委員", "副主任委員", "總幹事", "會計", "出納"}, f.ComboBox1.Items)
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "簽呈A1" : f.標題_tb.Text = "管理委員會" : f.主旨_tb.Text = "採購冷氣"
            f.ComboBox1.Text = "主任委員" : f.ComboBox3.Text = "會計"
            按(f.儲存_bt)
            ' The box held "簽呈A1", but 檔案名稱 is expected as "A1"; ComboBox1 is stored as 敬陳一 and
            ' ComboBox3 as 敬會一.
            Assert.AreEqual({"A1", "管理委員會", "主任委員", "會計", "王小明"}, 查("SELECT 檔案名稱, 標題, 敬陳一, 敬會一, 開單人 FROM 簽呈控制表").Rows(0).ItemArray)
        End Sub

        <Test>
        Public Sub 簽呈_print_writes_heading_date_subject_body_and_sign_off()
            Dim f As 簽呈 = 開(Of 簽呈)()
            f.選擇日期_dtp.Value = New Date(2024, 3, 5)
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "memo2" : f.標題_tb.Text = "管理委員會" : f.主旨_tb.Text = "採購冷氣"
            f.說明_rtb.Text = "會議室冷氣故障" : f.擬辦_tb.Text = "擬准"
            f.ComboBox1.Text = "主任委員" : f.ComboBox3.Text = "會計"
            按(f.儲存_bt)
            按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 簽呈控制表").Rows(0)(0))
            ' The heading is 簽, the title, five tabs, then the date written 113年3月5日, with no
            ' leading zeros.
            Assert.AreEqual({"簽" & vbTab & "管理委員會" & vbTab & vbTab & vbTab & vbTab & vbTab & "113年3月5日",
                             "主旨：" & vbTab & "採購冷氣",
                             "說明：" & vbTab & "會議室冷氣故障",
                             "擬辦：" & vbTab & "擬准",
                             "敬陳" & vbTab & vbTab & vbTab & "敬會",
                             "主任委員" & vbTab & vbTab & vbTab & "會計"}, 印出("memo2"))
        End Sub

        <Test>
        Public Sub 公函_new_save_copy_void_and_list_voided()
            執行("UPDATE 系統預設值 SET 公司名稱 = N'示範大廈', 地址 = N'示範路1號', 簡稱 = N'示管'")
            Dim f As 公函 = 開(Of 公函)()
            f.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(f.新增_bt)
            Assert.AreEqual({"113050701", "示範大廈管理委員會", "王小明"}, {f.單號_tb.Text, f.標題_tb.Text, f.承辦人_tb.Text})
            f.受文者_tb.Text = "全體住戶" : f.主旨_tb.Text = "電梯保養"
            按(f.儲存_bt)
            按(f.複製_bt)
            ' Copying gives the next serial, 02, and clears 受文者, while the subject is kept, as
            ' both saved rows show.
            Assert.AreEqual({"113050702", ""}, {f.單號_tb.Text, f.受文者_tb.Text})
            按(f.儲存_bt)
            Assert.AreEqual({"電梯保養", "電梯保養"}, 查("SELECT 主旨 FROM 公函控制表 ORDER BY 流水號").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
            按(f.作廢_bt)
            按(f.作廢的營運成本收支單_rb)
            點選(f.控制表_dgv, 0)
            Assert.AreEqual({"113050702", "示範大廈管理委員會"}, {f.單號_tb.Text, f.標題_tb.Text})
            ' A voided letter opened from the list cannot be saved but can still be printed.
            Assert.AreEqual({False, True}, {f.儲存_bt.Enabled, f.列印_bt.Enabled})
        End Sub

        <Test>
        Public Sub 公函_print_writes_letterhead_number_subject_and_body()
            執行("UPDATE 系統預設值 SET 公司名稱 = N'示範大廈', 地址 = N'示範路1號', 簡稱 = N'示管'")
            Dim f As 公函 = 開(Of 公函)()
            f.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(f.新增_bt)
            f.受文者_tb.Text = "全體住戶" : f.主旨_tb.Text = "電梯保養" : f.說明_rtb.Text = "五月十日停用"
            按(f.儲存_bt)
            按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 公函控制表").Rows(0)(0))
            ' The file of a 公函 is named after its serial, followed by "-公函".
            Dim 行 = 印出("113050701-公函")
            ' The first line is the letterhead: the company name, 管理委員會, three spaces, then 函.
            Assert.AreEqual("示範大廈管理委員會   函", 行(0))
            StringAssert.EndsWith("示範路1號", 行(1))
            CollectionAssert.IsSubsetOf({"受文者：", "全體住戶"}, 行(4).Split(CChar(vbTab)))
            CollectionAssert.IsSubsetOf({"發文字號：", "示管字第 113050701 號"}, 行(6).Split(CChar(vbTab)))
            CollectionAssert.IsSubsetOf({"主旨：", "電梯保養"}, 行(10).Split(CChar(vbTab)))
            CollectionAssert.IsSubsetOf({"說明：", "五月十日停用"}, 行(11).Split(CChar(vbTab)))
        End Sub

        <Test>
        Public Sub Serial_counts_up_within_a_date_and_restarts_on_a_new_one()
            Dim f As 公告 = 開(Of 公告)()
            f.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(f.新增_bt) : 按(f.儲存_bt)
            按(f.新增_bt)
            ' A second document on the same date gets running number 02.
            Assert.AreEqual("113050702", f.單號_tb.Text)
            按(f.儲存_bt)
            f.選擇日期_dtp.Value = New Date(2024, 5, 8)
            按(f.新增_bt)
            ' A new date restarts the running number at 01.
            Assert.AreEqual("113050801", f.單號_tb.Text)
            Dim g As 簽呈 = 開(Of 簽呈)()
            g.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(g.新增_bt)
            ' 簽呈 on 5/7 gets 03, so 公告 and 簽呈 share one count per date in 簽呈控制表.
            Assert.AreEqual("113050703", g.單號_tb.Text)
        End Sub

        <Test>
        Public Sub Only_the_issuer_or_level_00_may_save()
            執行("INSERT INTO 簽呈控制表 (流水號, 檔案名稱, 選擇日期, 主旨, 文件類型, 開單人) VALUES (N'113050701', N'n1', N'113/05/07', N'原主旨', N'公告', N'李大同')")
            Dim f As 公告 = 開(Of 公告)()
            點選(f.控制表_dgv, 0)
            f.主旨_tb.Text = "改過"
            ' A level-01 user who is not the issuer is refused, and the row keeps its subject.
            Assert.AreEqual({"請確認開單人是否為本人"}, 按(f.儲存_bt))
            Assert.AreEqual("原主旨", 查("SELECT 主旨 FROM 簽呈控制表").Rows(0)(0))
            登入人級別 = "00"
            Assert.AreEqual({"儲存成功!!"}, 按(f.儲存_bt))
            Assert.AreEqual("改過", 查("SELECT 主旨 FROM 簽呈控制表").Rows(0)(0))
        End Sub

        <Test>
        Public Sub Locked_and_voided_documents_leave_only_some_buttons()
            執行("INSERT INTO 簽呈控制表 (流水號, 檔案名稱, 選擇日期, 文件類型, 開單人, 已儲存, 已作廢) VALUES (N'113050701', N'n1', N'113/05/07', N'公告', N'王小明', 1, 0)")
            執行("INSERT INTO 簽呈控制表 (流水號, 檔案名稱, 選擇日期, 文件類型, 開單人, 已儲存, 已作廢) VALUES (N'113050702', N'n2', N'113/05/07', N'公告', N'王小明', 0, 0)")
            Dim f As 公告 = 開(Of 公告)()
            Dim 狀態 = Function() {f.刪除_bt.Enabled, f.儲存_bt.Enabled, f.作廢_bt.Enabled, f.列印_bt.Enabled, f.新增_bt.Enabled}
            點選(f.控制表_dgv, 1)
            ' Per these assertions, row 1 is the locked 113050701, so the list shows the higher
            ' serial first; a locked document offers only void, print and new.
            Assert.AreEqual({False, False, True, True, True}, 狀態())
            點選(f.控制表_dgv, 0)
            Assert.AreEqual({True, True, True, True, True}, 狀態())
            執行("UPDATE 簽呈控制表 SET 已作廢 = 1")
            按(f.作廢的營運成本收支單_rb)
            點選(f.控制表_dgv, 0)
            ' A voided document leaves only print and new.
            Assert.AreEqual({False, False, False, True, True}, 狀態())
            登入人級別 = "00"
            點選(f.控制表_dgv, 0)
            ' At level 00 every button is enabled, even on a voided document.
            Assert.AreEqual({True, True, True, True, True}, 狀態())
        End Sub

        <Test>
        Public Sub The_body_is_printed_in_lines_cut_at_line_feeds_and_at_450_pixels()
            Dim f As 公告 = 開(Of 公告)()
            按(f.新增_bt)
            ' The long line is 社區公告內容 repeated 20 times, 120 characters.
            Dim 長 = String.Concat(Enumerable.Repeat("社區公告內容", 20))
            f.檔案名稱_tb.Text = "notice3" : f.說明_rtb.Text = "短行" & vbLf & 長
            按(f.儲存_bt)
            按(f.列印_bt)
            ' The title and subject lines are skipped, and the last tab field of each remaining
            ' line is taken as its text.
            Dim 內文 = 印出("notice3").Skip(2).Select(Function(x) x.Split(CChar(vbTab)).Last()).ToArray()
            Assert.AreEqual("短行", 內文(0))
            Assert.Greater(內文.Length, 2)
            Assert.AreEqual(長, String.Concat(內文.Skip(1)))
            ' Each line except the first and the last must reach 450 pixels, and must fall short
            ' of 450 without its last character, so each cut comes at the first character that
            ' reaches 450.
            For Each 行 As String In 內文.Skip(1).Take(內文.Length - 2)
                Assert.GreaterOrEqual(TextRenderer.MeasureText(行, f.說明_rtb.Font).Width, 450)
                Assert.Less(TextRenderer.MeasureText(行.Substring(0, 行.Length - 1), f.說明_rtb.Font).Width, 450)
            Next
        End Sub
    End Class
End Namespace
