Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Namespace RALSATEC
''' <summary>
''' Opened by the login when the password has expired: shows whose account it is and stores a new
''' password, typed twice, with today as its 密碼日期.
''' </summary>
Public Class 個人帳號管理

    Private Sub 個人帳號管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SQL_使用者資料()
        If dr.Read = True Then
            姓名_lb.Text = dr("姓名").ToString
            帳號_lb.Text = dr("帳號").ToString
        End If
        dr.Close()
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        If 新密碼_tb.Text = "" Or 新密碼_tb.Text <> 確認密碼_tb.Text Then
            TorridorProc.MGB("兩次輸入的新密碼不一致或空白，請重新輸入!", 1)
        Else
            PA = 新密碼_tb.Text
            SQL_密碼修改()
            dr.Close()
            新密碼_tb.Text = "" : 確認密碼_tb.Text = ""
            TorridorProc.MGB("密碼修改完成!!", 1)
            Me.Close()
        End If
    End Sub
End Class
End Namespace
