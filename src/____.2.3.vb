' Shows the shared 通知訊息 text as a prompt and, on confirm, passes the typed input back to the
' caller through the shared 訊息回應, then closes.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Namespace RALSATEC
Public Class 查詢視窗

    Private Sub 查詢視窗_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        通知內容_lb.Text = 通知訊息
        首次開啟 = False
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

    Private Sub 確定_rbt_Click(sender As Object, e As EventArgs) Handles 確定_rbt.Click
        ' 首次開啟 is reset on each load, so input is stored at most once per opening.
        If 首次開啟 = False Then
            訊息回應 = 輸入_rtb.Text '或您可處理來自通知窗體的結果的任何其他邏輯
            首次開啟 = True
            輸入_rtb.Text = ""
            Me.Close()
        End If
    End Sub


End Class
End Namespace
