' Collects a password into the shared variable PA: confirming by button or Enter stores the typed
' text, cancelling stores an empty string, and every path clears the box and closes the form.
Namespace RALSATEC
Public Class 輸入密碼

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 確認_bt.Click

        PA = 密碼_tb.Text
        密碼_tb.Text = ""
        Me.Close()
    End Sub

    Private Sub 密碼_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 密碼_tb.KeyPress
        ' Chr(13) is the Enter key, so pressing it acts like the confirm button.
        If e.KeyChar = Chr(13) Then
            PA = 密碼_tb.Text
            密碼_tb.Text = ""
            Me.Close()
        End If
    End Sub

    Private Sub 取消_bt_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click
        PA = ""
        密碼_tb.Text = ""
        Me.Close()
    End Sub

    Private Sub 輸入密碼_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If 系統語言 = "中文" Then
            Me.Text = "輸入管理密碼"
            Label1.Text = "管理密碼!!"
        Else
            Me.Text = "Enter Manage Password"
            Label1.Text = "Manage Password!!"
        End If
    End Sub
End Class
End Namespace
