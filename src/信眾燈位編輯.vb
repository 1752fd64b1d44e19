Namespace RALSATEC
''' <summary>
''' Opened by 燈位基本資料.燈位編輯_bt. A click on the lamp map puts the position in PA20 to PA28
''' and clicks 查詢物_bt; the believer is picked through 連動模組, which calls ReceiveDataFromPageB.
''' </summary>
Public Class 信眾燈位編輯
    Private Sub 查詢物_bt_Click(sender As Object, e As EventArgs) Handles 查詢物_bt.Click
        ' PA20 = 點燈明細表.流水號 ("" for a free position), PA21 = 燈位 編號, PA22 = 年度, PA23 = 殿,
        ' PA24 = 區編, PA25 = 牆柱位, PA26 = 燈種, PA27 = 姓名, PA28 = 價格
        流水號_tb.Text = PA20
        編號_tb.Text = PA21
        年度_tb.Text = PA22
        位置_tb.Text = PA23 & " (殿) - " & PA25 & " 區"
        燈種_tb.Text = PA26
        姓名_tb.Text = PA27
        金額_tb.Text = PA28
        單號_tb.Text = ""
        性別_tb.Text = ""
        生肖_tb.Text = ""
        群組編號_tb.Text = ""
        If 流水號_tb.Text = "" Then Exit Sub

        Call SQL_業務管理系統.SQL_點燈明細查詢()
        If dr.Read Then
            單號_tb.Text = dr("控制表單號").ToString
            姓名_tb.Text = dr("姓名").ToString
            燈種_tb.Text = dr("燈種").ToString
            金額_tb.Text = dr("金額").ToString
            性別_tb.Text = dr("負責人").ToString
            生肖_tb.Text = dr("負責人電話").ToString
        End If
        conn.Close()
    End Sub

    Private Sub 選擇_bt_Click(sender As Object, e As EventArgs) Handles 選擇_bt.Click
        連動模組.SetCallingPage("信眾燈位編輯")
        連動模組.ShowDialog()
    End Sub

    ' 連動模組 sends 姓名, 性別 (客戶資料表.負責人), 生肖 (客戶資料表.負責人電話) and 群組編號 (簡稱).
    Public Sub ReceiveDataFromPageB(ByVal data As String, ByVal data1 As String, data2 As String, data3 As String)
        姓名_tb.Text = data
        性別_tb.Text = data1
        生肖_tb.Text = data2
        群組編號_tb.Text = data3
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        If 編號_tb.Text = "" Then Exit Sub
        PA2 = 姓名_tb.Text
        PA3 = 燈種_tb.Text
        PA4 = 金額_tb.Text
        PA5 = 編號_tb.Text
        PA6 = 年度_tb.Text
        If 流水號_tb.Text = "" Then
            ' A free position gets a new 點燈明細表 row with the next "D########" serial, on an order of
            ' that number with the picked 群組編號, through which SQL_個人燈位查詢 finds the lamp.
            Call SQL_業務管理系統.SQL_點燈流水號()
            If dr.Read Then
                PA7 = "D" & (Integer.Parse(dr("流水號").ToString.Substring(1)) + 1).ToString.PadLeft(8, "0"c)
            Else
                PA7 = "D00000000"
            End If
            conn.Close()
            PA = PA7 : PA1 = Format(Today, "yyyy/MM/dd")
            Call SQL_業務管理系統.SQL_點燈_新增一筆點燈控制表()
            Call SQL_業務管理系統.SQL_點燈_控制表群組編號修改()
            Call SQL_業務管理系統.SQL_點燈明細新增()
            流水號_tb.Text = PA7
        Else
            PA = 流水號_tb.Text
            Call SQL_業務管理系統.SQL_點燈明細修改()
        End If
        conn.Close()
        ' The map of the wall shown is read again.
        燈位基本資料.執行1_bt.PerformClick()
        MsgBox("存檔完成!!")
    End Sub

    ' 燈位基本資料.燈位編輯_bt locks its year while this form is open.
    Private Sub 信眾燈位編輯_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        燈位基本資料.年度_cb.Enabled = True
    End Sub
End Class
End Namespace
