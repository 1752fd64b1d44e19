' Message dialog. Load reads the shared 通知訊息 and 訊息類型, so they must be set before the form loads.
' The clicked button sets 訊息回應 to "YES" or "NO", and the caller reads it after the form closes.
Namespace RALSATEC
Public Class 通知視窗

    Private Sub 通知視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "GARLATO-ERP-SYS  訊息通知"
        ' Type "1" hides Cancel and moves OK into Cancel's position. Any other value shows both
        ' buttons.
        If 訊息類型 = "1" Then
            確定_rbt.Location = New Point(352, 123)
            取消_rbt.Visible = False
        Else
            確定_rbt.Location = New Point(279, 123)
            取消_rbt.Visible = True
        End If
        通知內容_lb.Text = 通知訊息
        首次開啟 = False
    End Sub

    Private Sub 確定_rbt_Click(sender As Object, e As EventArgs) Handles 確定_rbt.Click
        ' Load clears 首次開啟 and the first click sets it, so only one response is recorded each time
        ' the form opens.
        If Not 首次開啟 Then
            訊息回應 = "YES"
            首次開啟 = True
            Me.Close()
        End If
    End Sub

    Private Sub 取消_rbt_Click(sender As Object, e As EventArgs) Handles 取消_rbt.Click
        If Not 首次開啟 Then
            訊息回應 = "NO"
            首次開啟 = True
            Me.Close()
        End If
    End Sub

End Class
End Namespace
