Imports System.Net

Namespace Tests
    ' The login's jobs, behind the TEST.txt activation: each test writes the TEST.txt of an activated
    ' site for its own catalog (GF{編號}-ERP-SYS) and opens the program's login window.
    <TestFixture>
    Public Class LoginTests
        ''' <summary>
        ''' Collects notification texts in the order they appear; 記下 fills it and the teardown
        ''' clears it.
        ''' </summary>
        Private 訊息 As New List(Of String)

        Private Function 開啟登入(編號 As String, Optional 設定 As String = Nothing) As 登入畫面
            ' The activation file interleaves the catalog's two digits: for "40" it holds
            ' ABGC4DE0GF.
            File.WriteAllText(Path.Combine(Application.StartupPath, "TEST.txt"), "ABGC" & 編號(0) & "DE" & 編號(1) & "GF")
            連線(編號)
            ' The optional statement runs on the catalog before the login window opens, so its
            ' load logic sees the change.
            If 設定 IsNot Nothing Then 執行(設定)
            Dim f As 登入畫面 = 表單.登入畫面
            回應(Of 通知視窗)(Sub() f.Show(), AddressOf 記下)
            Return f
        End Function

        ''' <summary>
        ''' The notification's text is read from the global 通知訊息; the window is then closed with its
        ''' OK button so the login can continue.
        ''' </summary>
        Private Sub 記下(f As 通知視窗)
            訊息.Add(通知訊息)
            f.確定_rbt.PerformClick()
        End Sub

        Private Sub 登入(f As 登入畫面, 帳號 As String, 密碼 As String)
            f.帳號_rtb.Text = 帳號
            f.密碼_rtb.Text = 密碼
            回應(Of 通知視窗)(Sub() f.確定_rbt.PerformClick(), AddressOf 記下)
        End Sub

        <TearDown>
        Public Sub 關閉()
            關閉全部()
            File.Delete(Path.Combine(Application.StartupPath, "TEST.txt"))
            ' NOTAUTO.txt is written only by the update test, and is removed so later logins go
            ' back to updating automatically.
            File.Delete(Path.Combine(Application.StartupPath, "NOTAUTO.txt"))
            訊息.Clear()
        End Sub

        <Test>
        Public Sub Account_and_password_open_the_main_window()
            Dim f = 開啟登入("40")
            Assert.AreEqual("BRIRETO40-ERP-SYS  Line : M", f.Text)
            登入(f, "u00001", "0000")
            Assert.IsEmpty(訊息)
            Assert.IsFalse(f.Visible)
            Assert.IsTrue(DirectCast(表單.RALSATEC, Form).Visible)
            Assert.AreEqual("系統管理員", gUserName)
            Assert.IsTrue(CC(1))
        End Sub

        <Test>
        Public Sub Empty_unknown_account_and_wrong_password_get_their_messages()
            Dim f = 開啟登入("40")
            登入(f, "", "")
            登入(f, "nobody", "0000")
            登入(f, "u00001", "9999")
            ' One message for each bad attempt, in order, and the window stays open after each.
            Assert.AreEqual({"請輸入帳號! 如使用刷登入，請確定該卡片有合法註冊!", "帳號錯誤，請重新輸入!!", "帳號或密碼錯誤，請重新輸入!"}, 訊息)
            Assert.IsTrue(f.Visible)
        End Sub

        <Test>
        Public Sub Ten_digits_of_an_ID_card_log_in()
            Dim f = 開啟登入("41", "UPDATE 使用者權限管理表 SET ID卡號 = N'0012345678' WHERE 帳號 = N'u00001'")
            回應(Of 通知視窗)(Sub() f.帳號_rtb.Text = "0012345678", AddressOf 記下)
            Assert.IsEmpty(訊息)
            Assert.IsFalse(f.Visible)
            Assert.AreEqual("系統管理員", gUserName)
        End Sub

        <Test>
        Public Sub The_test_line_uses_catalog_GF99()
            連線("99")
            執行("UPDATE 版本號管理 SET 小更新1 = N'GF99'")
            ' Catalog 99's version row is changed first. Choosing the 測試 region then switches the
            ' open login to catalog GF99 and the title to Line : T.
            Dim f = 開啟登入("40")
            f.伺服器區域_cb.Text = "測試"
            Assert.AreEqual("BRIRETO99-ERP-SYS  Line : T", f.Text)
            SQL_系統認證版本號查詢()
            Assert.IsTrue(dr.Read)
            Assert.AreEqual("GF99", dr("小更新1"))
            ' The version query leaves the shared connection open, so it is closed here.
            conn.Close()
        End Sub

        <Test>
        Public Sub Locking_the_system_ends_the_program_and_the_next_login_shows_退出()
            開啟登入("42")
            Dim 鎖定 As 鎖定視窗 = 表單.鎖定視窗
            鎖定.Show()
            鎖定.Button1.PerformClick()
            ' Locking leaves no visible window.
            Assert.IsEmpty(Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible))
            關閉全部()
            ' The program is relaunched on the same catalog, which shows 退出 once; its button is
            ' pressed to answer it.
            Dim 退出次數 = 回應(Of 退出)(Sub() 開啟登入("42"), Sub(x) x.Button1.PerformClick())
            Assert.AreEqual(1, 退出次數)
        End Sub

        <Test>
        Public Sub A_new_version_downloads_and_runs_the_updater_and_refuses_other_accounts()
            Dim 更新檔 = File.ReadAllBytes(Path.Combine(Application.StartupPath, "../../../../stubs/SqlServer/bin/Debug/net48/SqlServer.exe"))
            Dim 服務 As New HttpListener
            ' The update server is an HttpListener on a free loopback port. It answers one request
            ' only: the updater's path gets the bytes of another built executable, and any other
            ' path gets an empty reply.
            Dim 位址 = "http://127.0.0.1:" & 空埠() & "/ERP/"
            服務.Prefixes.Add(位址)
            服務.Start()
            服務.BeginGetContext(Sub(ar)
                                   Dim c = 服務.EndGetContext(ar)
                                   If c.Request.Url.AbsolutePath = "/ERP/GF00-ERP-UPDATE.exe" Then c.Response.OutputStream.Write(更新檔, 0, 更新檔.Length)
                                   c.Response.Close()
                               End Sub, Nothing)
            Global.My.MySettings.Default("更新位址") = 位址
            Dim 下載 = Path.Combine(Application.StartupPath, "GF00-ERP-UPDATE.exe")
            ' The old download is deleted so the comparison below reads only what this login
            ' fetched.
            File.Delete(下載)
            Try
                ' This build's version is listed as a medium update, so the updater is asked for level 2.
                Dim f = 開啟登入("43", "UPDATE 版本號管理 SET 系統認證版本號 = N'2099010101', 中更新1 = N'" & Microsoft.VisualBasic.Right(版本, 10) & "'")
                Assert.AreEqual(更新檔, File.ReadAllBytes(下載))
                ' The level requested from the updater is written to GF00UPDATE.txt.
                Assert.AreEqual("2", File.ReadAllText(Path.Combine(Application.StartupPath, "GF00UPDATE.txt")).Trim())
                Assert.IsFalse(f.Visible)
            Finally
                服務.Stop()
            End Try
            ' With NOTAUTO.txt present, the login skips the download and stays open. Account
            ' u00002 is then refused with the version-mismatch message.
            File.WriteAllText(Path.Combine(Application.StartupPath, "NOTAUTO.txt"), "")
            Dim g = 開啟登入("43")
            Assert.IsTrue(g.Visible)
            登入(g, "u00002", "0000")
            Assert.AreEqual({"系統版本號 與 資料庫版本號 對應不上，請下載最新的執行檔。"}, 訊息)
        End Sub

        <Test>
        Public Sub An_expired_password_is_changed_in_個人帳號管理_and_the_new_one_logs_in()
            ' CC45 = 1 with an old password date makes the password count as expired at the next
            ' login.
            Dim f = 開啟登入("44", "UPDATE 使用者權限管理表 SET CC45 = 1, 密碼日期 = N'2020/01/01'")
            Dim 帳號 = ""
            ' The window stays open while its messages show, so only its first answer types and saves.
            回應(Of 個人帳號管理)(Sub() 登入(f, "u00001", "0000"), Sub(x)
                                                                 If 帳號 <> "" Then Return
                                                                 帳號 = x.姓名_lb.Text & " " & x.帳號_lb.Text
                                                                 ' A mismatched confirmation is saved first, and only
                                                                 ' the second save, with matching passwords,
                                                                 ' completes the change, which gives the three
                                                                 ' messages in order.
                                                                 x.新密碼_tb.Text = "1234" : x.確認密碼_tb.Text = "4321"
                                                                 x.存檔_bt.PerformClick()
                                                                 x.確認密碼_tb.Text = "1234"
                                                                 x.存檔_bt.PerformClick()
                                                             End Sub)
            Assert.AreEqual({"密碼過期!", "兩次輸入的新密碼不一致或空白，請重新輸入!", "密碼修改完成!!"}, 訊息)
            Assert.AreEqual("系統管理員 u00001", 帳號)
            Assert.AreEqual(90, 密碼時限)
            訊息.Clear()
            登入(f, "u00001", "0000")
            ' After the change, the old password is refused and only the new one logs in.
            Assert.AreEqual({"帳號或密碼錯誤，請重新輸入!"}, 訊息)
            登入(f, "u00001", "1234")
            Assert.IsFalse(f.Visible)
        End Sub

        Private Shared Function 空埠() As Integer
            ' Port 0 makes the system pick a free port, which is read back and released for the
            ' caller to bind.
            Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
            l.Start()
            空埠 = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
        End Function
    End Class
End Namespace
