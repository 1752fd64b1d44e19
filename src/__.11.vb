' Borderless form whose only button ends the whole application instead of just closing the form.
Namespace RALSATEC
Public Class 退出
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Application.Exit()
    End Sub

    Private Sub 退出_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None ' 設置為無邊框
    End Sub

End Class
End Namespace
