Imports System.Reflection

Namespace Tests
    ' Users and permissions: 系統使用者管理, 系統權限預設表, 部門權限設定, 系統編碼規則, 簽名檔管理.
    <TestFixture>
    Public Class UsersTests
        ''' <summary>
        ''' Texts of the message boxes and notices answered by 答 and 通知, in the order they appeared.
        ''' The list is cleared after every test, so each test asserts only on its own messages.
        ''' </summary>
        Private 訊息 As New List(Of String)

        ''' <summary>
        ''' Runs before every test: it selects catalog 90 and the local connection string, sets the
        ''' computer identifier and language, and shows the main window that the list screens use as
        ''' their MDI parent.
        ''' </summary>
        <SetUp>
        Public Sub 準備()
            連線("90") : SQL_連線字串_本機() : 電腦識別碼 = "使用者測試" : PA9 = ""
            系統語言 = "繁體中文"
            CType(表單.RALSATEC, Form).Show()
        End Sub

        <TearDown>
        Public Sub 清除()
            ' Closes whichever of the five screens a test left open, then lets the close messages
            ' be handled, so the next test does not start with a screen still showing.
            For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) TypeOf x Is 系統使用者管理 OrElse TypeOf x Is 系統權限預設表 OrElse TypeOf x Is 部門權限設定 OrElse TypeOf x Is 系統編碼規則 OrElse TypeOf x Is 簽名檔管理).ToList()
                f.Close()
            Next
            Application.DoEvents()
            訊息.Clear()
        End Sub

        ' Under Mono a main window left open at exit fails in its finalizer, so the fixture closes it.
        <OneTimeTearDown>
        Public Sub 結束()
            CType(表單.RALSATEC, Form).Close()
            Application.DoEvents()
        End Sub

        ' Runs 動作, closing the message boxes it shows (answering OK) and keeping their texts in 訊息.
        Private Sub 答(動作 As Action)
            回應(Of Form)(動作, Sub(f)
                                  ' Only forms whose type is named MessageBoxForm are handled, and
                                  ' their private msgbox_text field holds the shown text. GetField
                                  ' returns Nothing if that name is absent, which makes GetValue
                                  ' throw.
                                  If f.GetType().Name <> "MessageBoxForm" Then Return
                                  訊息.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                  ' Clicking the accept button answers a question such as
                                  ' 確定要刪除該筆資料? with its default, which the delete tests rely on to
                                  ' go ahead.
                                  f.AcceptButton.PerformClick()
                              End Sub)
        End Sub

        ' Runs 動作, answering 通知視窗 (確定) and 輸入視窗 (typing 輸入) and keeping the notices in 訊息.
        Private Sub 通知(動作 As Action, Optional 輸入 As String = Nothing)
            回應(Of Form)(動作, Sub(f)
                                  ' 通知訊息 is read while the notice is showing, before 確定 dismisses
                                  ' it. An input window gets 輸入 typed into its box before its 確定
                                  ' is clicked.
                                  If TypeOf f Is 通知視窗 Then
                                      訊息.Add(通知訊息) : DirectCast(f, 通知視窗).確定_rbt.PerformClick()
                                  ElseIf TypeOf f Is 輸入視窗 Then
                                      DirectCast(f, 輸入視窗).輸入_rtb.Text = 輸入 : DirectCast(f, 輸入視窗).確定_rbt.PerformClick()
                                  End If
                              End Sub)
        End Sub

        ' Clicks row r of a grid, or a check box, as the user does.
        Private Sub 點選(dgv As DataGridView, r As Integer, Optional c As Integer = 0)
            ' OnCellClick is protected, so it is called by reflection. This raises CellClick,
            ' which setting the current cell alone would not. Column c defaults to 0.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(c, r)})
        End Sub
        Private Sub 勾(ch As CheckBox)
            ' Calling the protected OnClick runs the box's Click handlers the way a mouse click
            ' does, rather than only changing Checked.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ch, {EventArgs.Empty})
        End Sub

        Private Function 查(sql As String) As DataTable
            ' Uses the program's shared connection objects: SQL1 must be set before CmdSet_For_DGV
            ' builds the command that da fills from. The connection is closed after each query.
            ConnOpen()
            SQL1 = sql
            CmdSet_For_DGV()
            Dim t As New DataTable
            da.Fill(t)
            conn.Close()
            Return t
        End Function

        Private Function 值(sql As String) As Object
            Dim t = 查(sql)
            ' Used for COUNT(*) and other single-value checks. A query with no rows yields Nothing
            ' rather than throwing.
            Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
        End Function

        ' The organisation of catalog 編號: two departments with their 處/課/組, two titles with their defaults,
        ' and besides the administrator the users 陳一 (人事專員, supervisor: CC88) and 林二 (業務經理).
        Private Sub 組織(編號 As String)
            連線(編號)
            ' Empties the organisation and permission tables so every test starts from the same
            ' rows. The administrator u00001 is kept, but its CC88 is reset to 0, so only 陳一 and
            ' 林二 carry CC88. Each unit list also gets an NA entry, coded with zeros below
            ' department level.
            For Each t In {"GCM部門清單", "GCM處級清單", "GCM課別清單", "GCM組別清單", "GCM職稱清單", "系統權限預設表", "系統跨部門權限表"}
                執行("DELETE FROM " & t)
            Next
            執行("DELETE FROM 使用者權限管理表 WHERE 帳號 <> N'u00001'")
            執行("UPDATE 使用者權限管理表 SET CC88 = 0 WHERE 帳號 = N'u00001'")
            執行("INSERT INTO GCM部門清單 (部門) VALUES (N'1總部'), (N'2業務部'), (N'NA')")
            執行("INSERT INTO GCM處級清單 (處) VALUES (N'11管理處'), (N'21業務處'), (N'00.NA')")
            執行("INSERT INTO GCM課別清單 (課別) VALUES (N'111人事課'), (N'211銷售課'), (N'000.NA')")
            執行("INSERT INTO GCM組別清單 (組別) VALUES (N'1111招募組'), (N'2111門市組'), (N'0000.NA')")
            執行("INSERT INTO GCM職稱清單 (部, 處, 課, 組, 職稱, 級別) VALUES (N'1總部', N'11管理處', N'111人事課', N'1111招募組', N'人事專員', N'03'), " &
                 "(N'2業務部', N'21業務處', N'211銷售課', N'NA', N'業務經理', N'02'), (N'2業務部', N'21業務處', N'211銷售課', N'2111門市組', N'門市專員', N'04')")
            執行("INSERT INTO 系統權限預設表 (職稱, CC03, CC88) VALUES (N'人事專員', 1, 1)")
            執行("INSERT INTO 系統權限預設表 (職稱, CC05) VALUES (N'業務經理', 1)")
            執行("INSERT INTO 系統權限預設表 (職稱) VALUES (N'門市專員')")
            執行("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 部門, 處別, 課別, 組別, 職稱, 密碼日期, 級別, NAS帳號, NAS密碼, ID卡號, CC05, CC88) VALUES " &
                 "(N'陳一', N'a001', N'pw1', N'1總部', N'11管理處', N'111人事課', N'1111招募組', N'人事專員', N'2030/01/01', N'03', N'', N'', N'', 1, 1), " &
                 "(N'林二', N'a002', N'pw2', N'2業務部', N'21業務處', N'211銷售課', N'NA', N'業務經理', N'2030/01/01', N'02', N'', N'', N'', 0, 1)")
        End Sub

        Private Function 使用者() As 系統使用者管理
            ' Takes the user screen from 表單, shows it inside the main window and handles pending
            ' messages before the test reads its controls.
            Dim f As 系統使用者管理 = 表單.系統使用者管理
            f.MdiParent = 表單.RALSATEC : f.Show()
            Application.DoEvents()
            Return f
        End Function

        Private Function 列(dgv As DataGridView, 欄 As String, 值 As String) As Integer
            ' Index of the first row whose 欄 cell text equals 值. First throws when no row matches,
            ' which fails the test.
            Return dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(欄).Value.ToString = 值).Index
        End Function

        Private Sub 選單(名稱 As String)
            ' Clicks the item 名稱 under the main window's 使用者 menu, as a user would. First throws
            ' if either menu text is missing.
            Dim 主 As RALSATEC.RALSATEC = 表單.RALSATEC
            主.MenuStrip1.Items.OfType(Of ToolStripMenuItem).First(Function(x) x.Text = "使用者").DropDownItems.OfType(Of ToolStripMenuItem).First(Function(x) x.Text = 名稱).PerformClick()
        End Sub

        <Test>
        Public Sub Menu_opens_the_three_list_screens_inside_the_main_window()
            For Each 名稱 In {"系統使用者管理", "系統權限預設表", "部門權限設定"}
                選單(名稱)
                Application.DoEvents()
                ' Screens are found by type name and visibility, and each must open as an MDI
                ' child of the main window.
                Dim f = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(x) x.GetType().Name = 名稱 AndAlso x.Visible)
                Assert.IsNotNull(f, 名稱)
                Assert.AreSame(表單.RALSATEC, f.MdiParent)
                f.Close()
                Application.DoEvents()
            Next
        End Sub

        <Test>
        Public Sub Menu_opens_the_two_dialogs()
            For Each 名稱 In {"系統編碼規則", "簽名檔管理"}
                Dim 開了 = False
                回應(Of Form)(Sub() 選單(名稱), Sub(f)
                                                  If f.GetType().Name <> 名稱 Then Return
                                                  開了 = True
                                                  f.Close()
                                              End Sub)
                Assert.IsTrue(開了, 名稱)
                ' CallByName reads the property of 表單 that has the screen's name and disposes the
                ' instance it returns.
                CType(CallByName(表單, 名稱, CallType.Get), Form).Dispose()
            Next
        End Sub
        <Test>
        Public Sub 使用者_list_shows_every_user_with_the_passwords_masked()
            組織("90")
            Dim f = 使用者()
            ' Both sides are sorted, so the grid's row order does not matter.
            Assert.AreEqual({"系統管理員", "陳一", "林二"}.OrderBy(Function(x) x), f.清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("姓名").Value.ToString).OrderBy(Function(x) x))
            ' 陳一's stored password pw1 shows as ten asterisks.
            Assert.AreEqual("**********", f.清單_dgv.Rows(列(f.清單_dgv, "姓名", "陳一")).Cells("密碼").Value)
            Assert.AreEqual({"1總部", "2業務部", "NA"}, f.部門_cb.Items.Cast(Of Object).Select(Function(x) x.ToString))
        End Sub

        <Test>
        Public Sub 使用者_organisation_cascades_by_prefix_keeping_the_0_units()
            組織("90")
            Dim f = 使用者()
            f.部門_cb.SelectedItem = "1總部"
            ' Divisions are filtered by the department's leading code: 1總部 keeps 11管理處 and drops
            ' 21業務處, while 00.NA stays for every department and sorts first. The same holds one
            ' level down with the codes 111 and 1111.
            Assert.AreEqual({"00.NA", "11管理處"}, f.處別_cb.Items.Cast(Of Object).Select(Function(x) x.ToString))
            f.處別_cb.SelectedItem = "11管理處"
            Assert.AreEqual({"000.NA", "111人事課"}, f.課別_cb.Items.Cast(Of Object).Select(Function(x) x.ToString))
            f.課別_cb.SelectedItem = "111人事課"
            Assert.AreEqual({"0000.NA", "1111招募組"}, f.組別_cb.Items.Cast(Of Object).Select(Function(x) x.ToString))
            f.部門_cb.SelectedItem = "2業務部"
            Assert.AreEqual({"00.NA", "21業務處"}, f.處別_cb.Items.Cast(Of Object).Select(Function(x) x.ToString))
        End Sub

        <Test>
        Public Sub 使用者_title_brings_its_level_organisation_and_defaults_which_apply_to_the_boxes()
            組織("90")
            Dim f = 使用者()
            ' CheckBox5 is ticked first so the defaults can be seen clearing it. 人事專員's default
            ' row sets only CC03 and CC88.
            f.CheckBox5.Checked = True
            f.職稱_cb.SelectedItem = "人事專員"
            ' The level 03 and the four units come from the title's row in GCM職稱清單.
            Assert.AreEqual("03", f.級別_cb.Text)
            Assert.AreEqual({"1總部", "11管理處", "111人事課", "1111招募組"}, {f.部門_cb.Text, f.處別_cb.Text, f.課別_cb.Text, f.組別_cb.Text})
            f.指定預設權限_bt.PerformClick()
            Assert.AreEqual({True, True, False}, {f.CheckBox3.Checked, f.CheckBox88.Checked, f.CheckBox5.Checked})
        End Sub

        <Test>
        Public Sub 使用者_row_click_shows_the_user_and_the_password_only_on_request()
            組織("90")
            Dim f = 使用者()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "陳一"))
            Assert.AreEqual({"陳一", "a001", "**********", "人事專員"}, {f.姓名_tb.Text, f.帳號_tb.Text, f.密碼_tb.Text, f.職稱_cb.Text})
            ' The boxes follow the user's own row, not the title defaults: 陳一 holds CC05 and CC88
            ' but not CC03.
            Assert.AreEqual({False, True, True}, {f.CheckBox3.Checked, f.CheckBox5.Checked, f.CheckBox88.Checked})
            f.顯示密碼_bt.PerformClick()
            Assert.AreEqual("pw1", f.密碼_tb.Text)
            f.隱藏密碼_bt.PerformClick()
            Assert.AreEqual("**********", f.密碼_tb.Text)
        End Sub

        <Test>
        Public Sub 使用者_edit_keeps_a_masked_password_and_later_adds_keep_their_own_and_their_titles_units()
            組織("90")
            Dim f = 使用者()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            f.修改1_bt.PerformClick()
            ' The password box still shows asterisks, so saving must keep pw2. The database then
            ' shows CC05 cleared and CC09 set.
            f.CheckBox5.Checked = False : f.CheckBox9.Checked = True : f.NAS帳號_tb.Text = "nas2"
            答(Sub() f.修改_bt.PerformClick())
            Assert.AreEqual({"修改完成!!"}, 訊息)
            Dim 列2 = 查("SELECT 密碼, NAS帳號, CC05, CC09 FROM 使用者權限管理表 WHERE 帳號 = N'a002'").Rows(0)
            Assert.AreEqual({"pw2", "nas2", False, True}, 列2.ItemArray)
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "陳一"))
            f.修改1_bt.PerformClick()
            ' A password containing an apostrophe must be stored exactly as typed.
            f.密碼_tb.Text = "new'1"
            答(Sub() f.修改_bt.PerformClick())
            Assert.AreEqual("new'1", 值("SELECT 密碼 FROM 使用者權限管理表 WHERE 帳號 = N'a001'"))
            f.新增_bt.PerformClick()
            f.姓名_tb.Text = "王三" : f.帳號_tb.Text = "a003" : f.密碼_tb.Text = "pw3"
            f.職稱_cb.SelectedItem = "業務經理"
            ' The defaults of 業務經理 give CC05 set and CC88 clear. The new account's password date
            ' is today plus two months, formatted yyyy/MM/dd.
            f.指定預設權限_bt.PerformClick()
            答(Sub() f.確認新增_bt.PerformClick())
            Dim 新 = 查("SELECT 密碼, 部門, 組別, 職稱, 級別, 密碼日期, CC05, CC88 FROM 使用者權限管理表 WHERE 帳號 = N'a003'").Rows(0)
            Assert.AreEqual({"pw3", "2業務部", "NA", "業務經理", "02", Format(Today.AddMonths(2), "yyyy/MM/dd"), True, False}, 新.ItemArray)
            ' The grid reloads with four users, and the title column stays about 150/40 = 3.75
            ' times as wide as the level column, within 0.2.
            Assert.AreEqual(4, f.清單_dgv.Rows.Count)
            Assert.AreEqual(150 / 40, f.清單_dgv.Columns("職稱").Width / f.清單_dgv.Columns("級別").Width, 0.2)
            ' 趙四 is added without pressing 指定預設權限, yet both new accounts must store the same units
            ' as their title's row.
            f.新增_bt.PerformClick()
            f.姓名_tb.Text = "趙四" : f.帳號_tb.Text = "a004" : f.密碼_tb.Text = "pw4"
            f.職稱_cb.SelectedItem = "業務經理"
            答(Sub() f.確認新增_bt.PerformClick())
            Assert.AreEqual({"2業務部:21業務處:211銷售課:NA:業務經理", "2業務部:21業務處:211銷售課:NA:業務經理"}, 查("SELECT 部門, 處別, 課別, 組別, 職稱 FROM 使用者權限管理表 WHERE 帳號 IN (N'a003', N'a004')").Rows.Cast(Of DataRow).Select(Function(x) String.Join(":", x.ItemArray)))
        End Sub

        <Test>
        Public Sub 使用者_delete_removes_the_picked_account()
            組織("90")
            Dim f = 使用者()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            答(Sub() f.刪除_bt.PerformClick())
            ' Deletion asks first and then confirms, and 答 answers both boxes with OK. The name,
            ' account and password boxes end empty.
            Assert.AreEqual({"確定要刪除該筆資料?", "刪除完成!!"}, 訊息)
            Assert.AreEqual(0, 值("SELECT COUNT(*) FROM 使用者權限管理表 WHERE 帳號 = N'a002'"))
            Assert.AreEqual({"", "", ""}, {f.姓名_tb.Text, f.帳號_tb.Text, f.密碼_tb.Text})
        End Sub
        <Test>
        Public Sub 使用者_search_lists_the_users_matching_the_keyword()
            組織("90")
            Dim f = 使用者()
            回應(Of Form)(Sub() f.查詢_bt.PerformClick(), Sub(w)
                                                             ' The keyword prompt is recognised as the only form
                                                             ' with exactly one text box. It receives 業務 and is
                                                             ' confirmed, leaving only 林二 in the grid.
                                                             If w.Controls.OfType(Of TextBox).Count <> 1 Then Return
                                                             w.Controls.OfType(Of TextBox).First().Text = "業務"
                                                             w.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                         End Sub)
            Assert.AreEqual({"林二"}, f.清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("姓名").Value.ToString))
        End Sub

        <Test>
        Public Sub 使用者_permissions_go_to_the_shipped_Excel_template()
            組織("90")
            Dim f = 使用者()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "陳一"))
            ' The unit boxes are set directly so the export has known values to write.
            f.部門_cb.Text = "1總部" : f.課別_cb.Text = "111人事課" : f.組別_cb.Text = "1111招募組"
            回應(Of Form)(Sub() 答(Sub() f.導出_bt.PerformClick()), Sub(w)
                                                                       ' The outer handler answers the file dialog titled
                                                                       ' Open with its Open button, while the inner 答
                                                                       ' answers the message boxes shown during export.
                                                                       If w.Text = "Open" Then w.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                                   End Sub)
            Assert.AreEqual({"資料導出完成!!"}, 訊息)
            ' The worksheet that was written to is read from the screen's private xlSheet field.
            Dim 表 = CType(GetType(系統使用者管理).GetField("xlSheet", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Microsoft.Office.Interop.Excel.Worksheet)
            Assert.AreEqual({"1總部", "111人事課", "1111招募組", "陳一", "人事專員"}, {表.Cells(2, 4).Value, 表.Cells(2, 11).Value, 表.Cells(2, 18).Value, 表.Cells(3, 4).Value, 表.Cells(3, 11).Value})
            ' Permission codes sit in column 5, with a V in column 8 when held: 陳一 holds CC05 but
            ' not CC06.
            Assert.AreEqual({"CC05", "V", "CC06", Nothing}, {表.Cells(9, 5).Value, 表.Cells(9, 8).Value, 表.Cells(10, 5).Value, 表.Cells(10, 8).Value})
            ' A second block in columns 19 and 22 runs from CC88 at row 6 to CC128 at row 46, one
            ' row per code, 41 rows in all.
            Assert.AreEqual({"CC88", "V", "CC128"}, {表.Cells(6, 19).Value, 表.Cells(6, 22).Value, 表.Cells(46, 19).Value})
            ' Cancelling the file dialog exports nothing, not even into the workbook picked last time.
            訊息.Clear()
            回應(Of Form)(Sub() 答(Sub() f.導出_bt.PerformClick()), Sub(w)
                                                                       If w.Text = "Open" Then w.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
                                                                   End Sub)
            Assert.IsEmpty(訊息)
        End Sub

        <Test>
        Public Sub 使用者_row_spacing_is_kept_for_this_computer_and_sets_the_row_height()
            組織("90")
            Dim f = 使用者()
            勾(f.大間距1_ch)
            ' Ticking the large spacing sets row height 75 and clears the other two boxes.
            Assert.AreEqual(75, f.清單_dgv.RowTemplate.Height)
            Assert.AreEqual({False, False, True}, {f.小間距1_ch.Checked, f.中間距1_ch.Checked, f.大間距1_ch.Checked})
            ' The choice is read back from this computer's saved settings, and the three stored
            ' flags must match the three boxes. Access1 is closed afterwards.
            SQL_電腦預設值.SQL_清單欄位查詢()
            Acdr.Read()
            Assert.AreEqual({False, False, True}, {CBool(Acdr("L_1_1")), CBool(Acdr("L_2_1")), CBool(Acdr("L_3_1"))})
            Access1.Close()
        End Sub
        <Test>
        Public Sub 權限預設表_row_click_shows_the_titles_defaults_under_the_user_screens_captions()
            組織("91")
            ' Catalog 91 is prepared by 組織 before the screen is taken from 表單 and shown inside the
            ' main window.
            Dim f As 系統權限預設表 = 表單.系統權限預設表
            f.MdiParent = 表單.RALSATEC : f.Show()
            Application.DoEvents()
            Assert.AreEqual({"人事專員", "業務經理", "門市專員"}.OrderBy(Function(x) x), f.清單1_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("職稱").Value.ToString).OrderBy(Function(x) x))
            ' CheckBox88 must carry the same caption as on the user screen.
            Assert.AreEqual(DirectCast(表單.系統使用者管理, 系統使用者管理).CheckBox88.Text, f.CheckBox88.Text)
            點選(f.清單1_dgv, 列(f.清單1_dgv, "職稱", "人事專員"))
            ' 人事專員's defaults: CC03 and CC88 set, CC05 clear.
            Assert.AreEqual({True, True, False}, {f.CheckBox3.Checked, f.CheckBox88.Checked, f.CheckBox5.Checked})
            ' After a sort by header the click still shows the clicked title's defaults.
            f.清單1_dgv.Sort(f.清單1_dgv.Columns("職稱"), System.ComponentModel.ListSortDirection.Descending)
            點選(f.清單1_dgv, 列(f.清單1_dgv, "職稱", "人事專員"))
            ' Sorting descending moves 人事專員 to another row index. 列 finds the new index, and the
            ' boxes must still show that title's defaults.
            Assert.AreEqual({True, True, False}, {f.CheckBox3.Checked, f.CheckBox88.Checked, f.CheckBox5.Checked})
        End Sub

        <Test>
        Public Sub 權限預設表_save_sets_the_titles_defaults_and_every_user_holding_that_title()
            組織("91")
            Dim f As 系統權限預設表 = 表單.系統權限預設表
            f.MdiParent = 表單.RALSATEC : f.Show()
            Application.DoEvents()
            點選(f.清單1_dgv, 列(f.清單1_dgv, "職稱", "人事專員"))
            f.CheckBox3.Checked = False : f.CheckBox7.Checked = True
            答(Sub() f.修改_bt.PerformClick())
            Assert.AreEqual({"存檔完成!!"}, 訊息)
            ' Saving writes the new defaults and applies them to 陳一, who holds 人事專員: CC03 is now
            ' clear and CC07 set, while the CC05 that 陳一 already held stays set.
            Assert.AreEqual({False, True, True}, 查("SELECT CC03, CC07, CC88 FROM 系統權限預設表 WHERE 職稱 = N'人事專員'").Rows(0).ItemArray)
            Assert.AreEqual({False, True, False, True}, 查("SELECT CC03, CC07, CC05, CC88 FROM 使用者權限管理表 WHERE 帳號 = N'a001'").Rows(0).ItemArray)
            ' 林二 holds 業務經理, so his row is untouched.
            Assert.AreEqual({False, True}, 查("SELECT CC07, CC88 FROM 使用者權限管理表 WHERE 帳號 = N'a002'").Rows(0).ItemArray)
        End Sub

        ''' <summary>
        ''' Prepares catalog 92 and opens the department permission screen inside the main window.
        ''' </summary>
        Private Function 部門權限() As 部門權限設定
            組織("92")
            Dim f As 部門權限設定 = 表單.部門權限設定
            f.MdiParent = 表單.RALSATEC : f.Show()
            Application.DoEvents()
            Return f
        End Function

        Private Function 授權(f As 部門權限設定) As String()
            ' Titles whose 授權 cell is ticked, sorted so comparisons ignore grid order.
            Return f.設定_dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells("授權").Value)).Select(Function(r) r.Cells("職稱").Value.ToString).OrderBy(Function(x) x).ToArray()
        End Function

        <Test>
        Public Sub 部門權限_lists_the_supervisors_and_pre_ticks_their_own_unit_below_their_level()
            Dim f = 部門權限()
            ' Only 陳一 and 林二 appear. They are the two accounts 組織 gives CC88, after clearing the
            ' administrator's.
            Assert.AreEqual({"林二", "陳一"}, f.清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("姓名").Value.ToString).OrderBy(Function(x) x))
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            ' No Files shows that no rows are saved yet for 林二; after a save the label reads Have
            ' Files.
            Assert.AreEqual("No Files", f.Label2.Text)
            Assert.AreEqual({"人事專員", "業務經理", "門市專員"}, f.設定_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("職稱").Value.ToString).OrderBy(Function(x) x))
            ' 林二 (業務經理, level 02, 2業務部) sees all three titles, with 業務經理 and 門市專員 ticked, both of
            ' them in 2業務部.
            Assert.AreEqual({"業務經理", "門市專員"}, 授權(f))
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "陳一"))
            ' 陳一 (level 03, 1總部) sees only two titles, and only 人事專員 is ticked.
            Assert.AreEqual({"人事專員", "門市專員"}, f.設定_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("職稱").Value.ToString).OrderBy(Function(x) x))
            Assert.AreEqual({"人事專員"}, 授權(f))
        End Sub

        <Test>
        Public Sub 部門權限_grants_and_revokes_a_whole_unit_and_rewrites_the_expiry_date()
            Dim f = 部門權限()
            Dim 主管 = 列(f.清單_dgv, "姓名", "林二")
            點選(f.清單_dgv, 主管)
            點選(f.設定_dgv, 列(f.設定_dgv, "職稱", "業務經理"))
            ' Clicking a title row shows that title's units from GCM職稱清單 in the four boxes.
            Assert.AreEqual({"2業務部", "21業務處", "211銷售課", "NA"}, {f.部門1_tb.Text, f.處別1_tb.Text, f.課別1_tb.Text, f.組別1_tb.Text})
            ' Cancelling clears every tick, and assigning the unit ticks 業務經理 and 門市專員 again.
            f.選定權限取消_bt.PerformClick()
            Assert.IsEmpty(授權(f))
            f.部門權限指定_bt.PerformClick()
            Assert.AreEqual({"業務經理", "門市專員"}, 授權(f))
            Dim r = 列(f.設定_dgv, "職稱", "門市專員")
            f.設定_dgv.Rows(r).Cells("時效").Value = "2031-2-3"
            ' OnCellEndEdit is raised by reflection for column 5, the 時效 column, so the typed date
            ' 2031-2-3 is rewritten as 2031/02/03.
            GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.設定_dgv, {New DataGridViewCellEventArgs(5, r)})
            Assert.AreEqual("2031/02/03", f.設定_dgv.Rows(r).Cells("時效").Value)
        End Sub

        <Test>
        Public Sub 部門權限_save_inserts_then_updates_one_row_per_title_and_delete_removes_them()
            Dim f = 部門權限()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            答(Sub() f.存檔_bt.PerformClick())
            ' The first save inserts a002's rows and leaves the main window's progress bar at 0.
            Assert.AreEqual({"存檔完成。"}, 訊息)
            Assert.AreEqual(0, DirectCast(表單.RALSATEC, RALSATEC.RALSATEC).ToolStripProgressBar1.Value)
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            Assert.AreEqual("Have Files", f.Label2.Text)
            f.設定_dgv.Rows(列(f.設定_dgv, "職稱", "業務經理")).Cells("授權").Value = False
            答(Sub() f.存檔_bt.PerformClick())
            ' After unticking 業務經理 and saving again, a002 still has three rows, updated rather
            ' than added.
            Assert.AreEqual({"人事專員:False", "業務經理:False", "門市專員:True"}, 查("SELECT 職稱, 授權 FROM 系統跨部門權限表 WHERE 帳號 = N'a002' ORDER BY 職稱").Rows.Cast(Of DataRow).Select(Function(x) x(0) & ":" & x(1)).OrderBy(Function(x) x))
            訊息.Clear()
            答(Sub() f.刪除_bt.PerformClick())
            Assert.AreEqual({"確定要重置權限?", "權限重置完成。"}, 訊息)
            ' Deletion is confirmed through 答 and leaves the table empty, since only a002's rows
            ' were saved.
            Assert.AreEqual(0, 值("SELECT COUNT(*) FROM 系統跨部門權限表"))
        End Sub

        <Test>
        Public Sub 部門權限_batch_refresh_saves_every_supervisor()
            Dim f = 部門權限()
            答(Sub() f.批量刷新_bt.PerformClick())
            Assert.AreEqual({"存檔完成。"}, 訊息)
            ' Both supervisors are saved as their grids showed when clicked: two rows for a001 and
            ' three for a002.
            Assert.AreEqual({"a001:人事專員:True", "a001:門市專員:False", "a002:人事專員:False", "a002:業務經理:True", "a002:門市專員:True"}, 查("SELECT 帳號, 職稱, 授權 FROM 系統跨部門權限表").Rows.Cast(Of DataRow).Select(Function(x) x(0) & ":" & x(1) & ":" & x(2)).OrderBy(Function(x) x))
        End Sub

        <Test>
        Public Sub 部門權限_row_spacing_is_restored_when_the_screen_opens()
            Dim f = 部門權限()
            點選(f.清單_dgv, 列(f.清單_dgv, "姓名", "林二"))
            勾(f.中間距1_ch)
            ' Medium spacing sets the settings grid's row height to 45.
            Assert.AreEqual(45, f.設定_dgv.RowTemplate.Height)
            f.Close()
            Application.DoEvents()
            f = 表單.部門權限設定
            f.Show()
            Application.DoEvents()
            ' The screen is closed and taken again from 表單, and the medium box must be ticked when
            ' it reopens.
            Assert.AreEqual({False, True, False}, {f.小間距1_ch.Checked, f.中間距1_ch.Checked, f.大間距1_ch.Checked})
        End Sub
        Private Function 編碼規則() As 系統編碼規則
            連線("93")
            ' Catalog 93 with its year, company and title lists emptied, so serials and duplicate
            ' checks start from nothing.
            For Each t In {"年份清單", "公司清單", "公司稱謂清單"}
                執行("DELETE FROM " & t)
            Next
            Dim f As 系統編碼規則 = 表單.系統編碼規則
            f.MdiParent = 表單.RALSATEC : f.Show()
            Application.DoEvents()
            Return f
        End Function

        <Test>
        Public Sub 編碼規則_years_are_added_once_renamed_and_deleted()
            Dim f = 編碼規則()
            ' Adding 2031 twice gives a duplicate notice the second time. The rename then types
            ' 2032 into the input window after row 0 is clicked.
            f.年份_tb.Text = "2031"
            通知(Sub() f.年份新增_bt.PerformClick())
            通知(Sub() f.年份新增_bt.PerformClick())
            f.年份_tb.Text = ""
            點選(f.年份_dgv, 0)
            通知(Sub() f.年份修改_bt.PerformClick(), "2032")
            Assert.AreEqual("2032", f.年份_dgv(0, 0).Value)
            點選(f.年份_dgv, 0)
            通知(Sub() f.年份刪除_bt.PerformClick())
            ' Five notices in order: added, duplicate, saved, delete question, deleted.
            Assert.AreEqual({"新增完成!!", "資料重複，請重新輸入或檢查!!", "存檔完成!!", "確定要刪除該筆資料?", "刪除完成!!"}, 訊息)
            Assert.AreEqual(0, f.年份_dgv.Rows.Count)
        End Sub

        <Test>
        Public Sub 編碼規則_company_codes_show_on_a_multi_company_site_and_are_added_renamed_and_deleted()
            公司 = True
            ' 公司 is true only while the screen is built and is then reset, so later tests see a
            ' single-company site; the group box stays visible.
            Dim f = 編碼規則()
            公司 = False
            Assert.IsTrue(f.GroupBox1.Visible)
            f.公司編號_tb.Text = "C01"
            通知(Sub() f.公司新增_bt.PerformClick())
            通知(Sub() f.公司修改_bt.PerformClick(), "C02")
            ' The rename typed C02 into the input window, replacing C01.
            Assert.AreEqual("C02", 值("SELECT 公司編號 FROM 公司清單"))
            f.公司編號_tb.Text = "C02"
            通知(Sub() f.公司刪除_bt.PerformClick())
            Assert.AreEqual({"新增完成!!", "存檔完成!!", "確定要刪除該筆資料?", "刪除完成!!"}, 訊息)
            Assert.AreEqual(0, 值("SELECT COUNT(*) FROM 公司清單"))
        End Sub

        <Test>
        Public Sub 編碼規則_renames_the_company_and_saves_both_title_rows()
            Dim f = 編碼規則()
            f.公司名稱_tb.Text = "甲公司"
            答(Sub() f.公司名稱修改_tb.PerformClick())
            f.編號1_tb.Text = "經辦" : f.編號2_tb.Text = "主管"
            答(Sub() f.Button1.PerformClick())
            f.編號2_tb.Text = "經理"
            答(Sub() f.Button1.PerformClick())
            f.編號11_tb.Text = "承辦"
            答(Sub() f.Button2.PerformClick())
            ' Button1 inserts its row on the first save and updates it on the second, hence 新增成功!!
            ' then 儲存成功!!. Button2 then inserts the 簽呈 row.
            Assert.AreEqual({"修改完成", "新增成功!!", "儲存成功!!", "新增成功!!"}, 訊息)
            Assert.AreEqual("甲公司", 值("SELECT 公司名稱 FROM 系統預設值"))
            ' The 收支一覽表 row holds 經辦 and the later 經理, and the 簽呈 row holds 承辦 with no second
            ' title.
            Assert.AreEqual({"收支一覽表:經辦:經理", "簽呈:承辦:"}, 查("SELECT 使用位置, 編號一, 編號二 FROM 公司稱謂清單 ORDER BY 使用位置").Rows.Cast(Of DataRow).Select(Function(x) x(0) & ":" & x(1) & ":" & x(2)))
        End Sub

        <Test>
        Public Sub 簽名檔_images_are_stored_numbered_shown_and_deleted()
            連線("94")
            執行("DELETE FROM GCM主管簽名檔管理")
            ' A 4×3 PNG in the temporary folder serves as the signature image, and it is deleted
            ' at the end of the test.
            Dim 圖 = Path.Combine(Path.GetTempPath(), "簽名檔測試.png")
            Using b As New Bitmap(4, 3)
                b.Save(圖, Imaging.ImageFormat.Png)
            End Using
            Dim f As 簽名檔管理 = 表單.簽名檔管理
            f.Show()
            Application.DoEvents()
            CollectionAssert.Contains(f.簽名檔持有人_cb.Items, "系統管理員") ' the holders are the users
            ' Storing the same file twice after the table was emptied numbers the images
            ' PG00000001 and PG00000002, and the stored bytes equal the file's.
            For i = 1 To 2
                f.TextBox4.Text = 圖 : f.簽名檔持有人_cb.SelectedItem = "系統管理員"
                f.簽名檔入系統_bt.PerformClick()
            Next
            Assert.AreEqual(File.ReadAllBytes(圖), 值("SELECT 簽名檔圖片 FROM GCM主管簽名檔管理 WHERE 圖片流水號 = N'PG00000002'"))
            Assert.AreEqual({"PG00000001", "PG00000002"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
            ' The picture box is cleared so the row click must load the image back, which is
            ' checked by its 4×3 size.
            f.PictureBox1.Image = Nothing
            點選(f.DataGridView1, 0)
            Assert.AreEqual({"PG00000001", "系統管理員"}, {f.圖檔編號_tb.Text, f.簽名檔持有人_cb.Text})
            Assert.AreEqual(New Size(4, 3), f.PictureBox1.Image.Size)
            答(Sub() f.刪除簽名檔_bt.PerformClick())
            ' Deleting removes the clicked PG00000001, leaving PG00000002.
            Assert.AreEqual({"PG00000002"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
            File.Delete(圖)
        End Sub
    End Class
End Namespace
