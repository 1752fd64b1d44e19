Imports System.Reflection

Namespace Tests
    <TestFixture>
    Public Class OrgAdminTests
        <SetUp>
        Public Sub 準備()
            連線("70")
            SQL_連線字串_本機()
            電腦識別碼 = "組織_" & Guid.NewGuid().ToString("N")
            系統語言 = "繁體中文"
        End Sub

        ' Closes the screen and lets Mono deliver the closed window's last messages now, not inside the
        ' next test's message boxes.
        <TearDown>
        Public Sub 關閉()
            For Each f In Application.OpenForms.OfType(Of 系統組織架構設定).ToList()
                f.Close()
            Next
            For i = 1 To 5
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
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
                                  Dim ok = m.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                                  If ok Is Nothing Then Return
                                  For Each t In m.Controls.OfType(Of TextBox)
                                      t.Text = 輸入
                                  Next
                                  ok.PerformClick()
                              End Sub)
        End Sub

        ' A user's click on a check box (checks it, then raises Click).
        Private Sub 點(c As CheckBox)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End Sub

        Private Function 開啟() As 系統組織架構設定
            表單.RALSATEC.Show()
            Dim f As 系統組織架構設定 = 表單.系統組織架構設定
            f.Show()
            Return f
        End Function

        Private Function 有職稱(f As 系統組織架構設定, 職稱 As String) As Boolean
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
            Dim 按 = Sub(動作 As String, 輸入 As String) 確定(Sub() CType(f.Controls.Find(種類 & 動作 & "_bt", True)(0), Button).PerformClick(), 輸入)
            Dim 數量 = Function(名 As String) 值("SELECT COUNT(*) FROM " & 表 & " WHERE " & 欄 & " = N'" & 名 & "'")
            tb.Text = "甲" & 種類
            按("新增", Nothing) : tb.Text = "甲" & 種類 : 按("新增", Nothing)
            Assert.AreEqual("1", 數量("甲" & 種類))
            tb.Text = "甲" & 種類
            按("修改", "乙" & 種類)
            Assert.AreEqual("0", 數量("甲" & 種類))
            Assert.AreEqual("1", 數量("乙" & 種類))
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
            Assert.AreEqual("", 值("SELECT 部 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            f.組織指定_ch.Checked = True
            確定(Sub() f.批量存檔_bt.PerformClick())
            Assert.AreEqual("批量部", 值("SELECT 部 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            Assert.AreEqual("批量組", 值("SELECT 組 FROM GCM職稱清單 WHERE 職稱 = N'批量職稱'"))
            Dim 主視窗 As RALSATEC.RALSATEC = 表單.RALSATEC
            Assert.AreEqual(0, 主視窗.ToolStripProgressBar1.Value)
            Assert.IsFalse(f.組織指定_ch.Checked)
        End Sub

        <Test>
        Public Sub 間距_chosen_on_a_computer_without_a_row_applies_and_comes_back_when_reopened()
            Dim f = 開啟()
            Assert.IsFalse(f.小間距1_ch.Checked Or f.中間距1_ch.Checked Or f.大間距1_ch.Checked)
            點(f.大間距1_ch)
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
            Assert.AreEqual("100001", 間距列())
        End Sub

        <Test>
        Public Sub 電腦預設值查詢_creates_this_computers_row_once()
            SQL_電腦預設值.SQL_電腦預設值查詢()
            SQL_電腦預設值.SQL_電腦預設值查詢()
            Assert.AreEqual("000000", 間距列())
            Assert.AreEqual(ConnectionState.Closed, Access1.State)
        End Sub
    End Class
End Namespace
