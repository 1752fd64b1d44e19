Imports System.Reflection

Namespace Tests
    <TestFixture>
    Public Class VehiclesTests
        Private f As 車輛銷售管理

        <SetUp>
        Public Sub 準備()
            連線("80")
            For Each 表 In {"車輛銷售控制表", "車輛銷售明細表", "倉儲明細表", "客戶資料表", "物料資料庫", "供應商資料表", "供應商類別"}
                執行("DELETE FROM " & 表)
            Next
            執行("INSERT INTO 供應商類別 (編碼, 類別) VALUES (N'A', N'零件')")
            執行("INSERT INTO 供應商資料表 (供應商編碼, 公司名, 供應商簡稱) VALUES (N'S01', N'大發零件行', N'A'), (N'S02', N'永豐輪胎', N'A')")
            執行("INSERT INTO 物料資料庫 (料號, 品名, 廠牌, 車種年份, 狀態, 成本, 供應商編號) VALUES (N'M01', N'機油濾芯', N'TOYOTA', N'2018', N'物料', 150, N'S01'), (N'M02', N'輪胎', N'MICHELIN', N'2020', N'物料', 2000, N'S02')")
            gUserName = "測試員" : 登入人級別 = "01" : CC(104) = True
        End Sub

        <TearDown>
        Public Sub 收尾()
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
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End Sub

        ' Runs 動作 answering the prompts (查詢視窗) with 輸入 in turn and closing message boxes; returns their texts.
        Private Shared Function 操作(動作 As Action, ParamArray 輸入() As String) As List(Of String)
            Dim 訊息 As New List(Of String), 答 As New Queue(Of String)(輸入)
            回應(Of Form)(動作, Sub(w)
                                  If TypeOf w Is 查詢視窗 Then
                                      Dim q = DirectCast(w, 查詢視窗)
                                      q.輸入_rtb.Text = 答.Dequeue()
                                      q.確定_rbt.PerformClick()
                                  ElseIf w.GetType().Name = "MessageBoxForm" Then
                                      訊息.Add(CStr(w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)))
                                      w.Close()
                                  End If
                              End Sub)
            Return 訊息
        End Function

        ' Opens the screen through the main window's default instance, picking the mode in 線路選擇.
        Private Function 開啟(買賣 As Boolean) As 車輛銷售管理
            表單.RALSATEC.Show()
            f = 表單.車輛銷售管理
            f.MdiParent = 表單.RALSATEC
            回應(Of 線路選擇)(Sub() f.Show(), Sub(d) 點(If(買賣, d.總部_rbt, d.測試_rbt)))
            Return f
        End Function

        <Test>
        Public Sub 開啟_chooses_the_mode_in_線路選擇_and_lists_suppliers_and_materials()
            開啟(True)
            Assert.AreEqual("車輛買賣", 狀態)
            Assert.AreEqual(3, f.選擇供應商_cb.Items.Count)
            Assert.AreEqual(2, f.物料_dgv.Rows.Count)
        End Sub
    End Class
End Namespace
