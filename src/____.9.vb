' Input prompt that shows 通知訊息. On OK, non-empty text is stored in 訊息回應, the box is cleared and
' the form closes. Empty text shows an error line and keeps the form open.
Namespace RALSATEC
Public Class 輸入視窗
    Dim EER As String
    Private Sub 輸入視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        通知內容2_lb.Text = ""
        Me.Text = "GARLATO-ERP-SYS  訊息通知"
        EER = "沒有輸入任何內容!!"
        通知內容_lb.Text = 通知訊息
        首次開啟 = False
    End Sub

    Private Sub 確定_rbt_Click(sender As Object, e As EventArgs) Handles 確定_rbt.Click
        ' The empty check runs before the 首次開啟 guard, so a rejected submit does not use up the
        ' single allowed response.
        If 輸入_rtb.Text = "" Then
            通知內容2_lb.Text = EER
            Exit Sub
        End If
        If Not 首次開啟 Then
            訊息回應 = 輸入_rtb.Text
            首次開啟 = True
            輸入_rtb.Text = ""
            Me.Close()
        End If
    End Sub

    Private Sub 輸入_rtb_TextChanged(sender As Object, e As EventArgs) Handles 輸入_rtb.TextChanged
        通知內容2_lb.Text = ""
    End Sub

End Class
End Namespace
