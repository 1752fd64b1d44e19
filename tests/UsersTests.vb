Imports System.Reflection

Namespace Tests
    ' Users and permissions (issue 9): 系統使用者管理, 系統權限預設表, 部門權限設定, 系統編碼規則, 簽名檔管理.
    <TestFixture>
    Public Class UsersTests
        Private 訊息 As New List(Of String)
        Private 錯誤 As New List(Of Exception)

        ' Mono still paints a maximized MDI child after it is closed and disposed; with no handler that
        ' ObjectDisposedException ends the application. Any other exception of the message loop fails the test.
        Private Sub 記錯(sender As Object, e As Threading.ThreadExceptionEventArgs)
            If Not TypeOf e.Exception Is ObjectDisposedException Then 錯誤.Add(e.Exception)
        End Sub

        <SetUp>
        Public Sub 準備()
            連線("90") : SQL_連線字串_本機() : 電腦識別碼 = "使用者測試"
            系統語言 = "繁體中文"
            AddHandler Application.ThreadException, AddressOf 記錯
            CType(表單.RALSATEC, Form).Show()
        End Sub

        <TearDown>
        Public Sub 清除()
            For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) TypeOf x Is 系統使用者管理 OrElse TypeOf x Is 系統權限預設表 OrElse TypeOf x Is 部門權限設定).ToList()
                f.Close()
            Next
            Application.DoEvents()
            RemoveHandler Application.ThreadException, AddressOf 記錯
            訊息.Clear()
            Dim 有錯 = String.Join(vbLf, 錯誤)
            錯誤.Clear()
            Assert.IsEmpty(有錯)
        End Sub

        ' Runs 動作, closing the message boxes it shows (answering OK) and keeping their texts in 訊息.
        Private Sub 答(動作 As Action)
            回應(Of Form)(動作, Sub(f)
                                  If f.GetType().Name <> "MessageBoxForm" Then Return
                                  訊息.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                  f.AcceptButton.PerformClick()
                              End Sub)
        End Sub

        Private Sub 選單(名稱 As String)
            Dim 主 As RALSATEC.RALSATEC = 表單.RALSATEC
            主.MenuStrip1.Items.OfType(Of ToolStripMenuItem).First(Function(x) x.Text = "使用者").DropDownItems.OfType(Of ToolStripMenuItem).First(Function(x) x.Text = 名稱).PerformClick()
        End Sub

        <Test>
        Public Sub Menu_opens_the_three_list_screens_inside_the_main_window()
            For Each 名稱 In {"系統使用者管理", "系統權限預設表", "部門權限設定"}
                選單(名稱)
                Application.DoEvents()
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
            Next
        End Sub
    End Class
End Namespace
