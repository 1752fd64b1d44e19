Imports System.Reflection

Namespace Tests
    ' Official documents (issue 5): 公告, 文件, 疏文, 簽呈 and 公函 — keep, void, print to PDF.
    <TestFixture>
    Public Class DocumentsTests
        <SetUp>
        Public Sub 準備()
            連線("50")
            執行("DELETE FROM 簽呈控制表")
            執行("DELETE FROM 公函控制表")
            gUserName = "王小明" : 登入人級別 = "01"
            CType(表單.RALSATEC, Form).Show()
        End Sub

        <TearDown>
        Public Sub 清除()
            ' Under Mono a closed MDI child may still get a paint message; it is let go here.
            Dim 略過 As Threading.ThreadExceptionEventHandler = Sub(o, e) If Not TypeOf e.Exception Is ObjectDisposedException Then Throw e.Exception
            AddHandler Application.ThreadException, 略過
            For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) TypeOf x Is 公告 OrElse TypeOf x Is 文件 OrElse TypeOf x Is 疏文 OrElse TypeOf x Is 簽呈 OrElse TypeOf x Is 公函).ToList()
                f.Close()
            Next
            Application.DoEvents()
            RemoveHandler Application.ThreadException, 略過
        End Sub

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
                              If f.GetType().Name <> "MessageBoxForm" Then Return
                              訊息.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                              視窗.Add(f)
                              f.Close()
                          End Sub)
            視窗.ForEach(Sub(f) f.Dispose())
            Return 訊息
        End Function

        ' Clicks row r of the list, as the user does.
        Private Sub 點選(dgv As DataGridView, r As Integer)
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(0, r)})
        End Sub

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
            Return File.ReadAllLines(Path.Combine(Application.StartupPath, "pdf", 名稱 & ".pdf"))
        End Function

        <Test>
        Public Sub 公告_new_save_void_and_search_keep_the_notice()
            Dim f As 公告 = 表單.公告
            f.Show()
            f.選擇日期_dtp.Value = New Date(2024, 5, 7)
            按(f.新增_bt)
            Assert.AreEqual("113050701", f.單號_tb.Text)
            f.檔案名稱_tb.Text = "notice1" : f.主旨_tb.Text = "停水通知" : f.說明_rtb.Text = "明日停水"
            Assert.AreEqual({"儲存成功!!"}, 按(f.儲存_bt))
            Dim 列 = 查("SELECT 文件類型, 開單人, 主旨, 選擇日期, 已作廢 FROM 簽呈控制表").Rows(0)
            Assert.AreEqual({"公告", "王小明", "停水通知", "113/05/07", False}, 列.ItemArray)
            Assert.AreEqual(1, f.控制表_dgv.Rows.Count)
            按(f.作廢_bt)
            Assert.AreEqual(0, f.控制表_dgv.Rows.Count)
            按(f.作廢的營運成本收支單_rb)
            Assert.AreEqual("notice1", f.控制表_dgv(1, 0).Value)
        End Sub

        <Test>
        Public Sub 公告_print_locks_it_and_writes_title_subject_and_body()
            Dim f As 公告 = 表單.公告
            f.Show()
            按(f.新增_bt)
            f.檔案名稱_tb.Text = "notice2" : f.主旨_tb.Text = "停水通知" : f.說明_rtb.Text = "明日停水" & vbLf & "請儲水"
            按(f.儲存_bt)
            Dim m = 按(f.列印_bt)
            Assert.AreEqual(True, 查("SELECT 已儲存 FROM 簽呈控制表").Rows(0)(0))
            Assert.AreEqual({"公告", "主旨：" & vbTab & "停水通知", "說明：" & vbTab & "明日停水", vbTab & "請儲水"}, 印出("notice2"))
            Assert.IsFalse(f.儲存_bt.Enabled)
        End Sub
    End Class
End Namespace
