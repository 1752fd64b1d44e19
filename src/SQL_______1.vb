' Tests whether a SQL Server at a given address accepts a login within a time limit. ConnectTest1
' stores the address and timeout in module fields, starts ConnectMSSQLServer on BgWorker1, then
' blocks its own thread, polling bConnect every 100 ms. The worker sets bConnect only after a
' successful Open, so the result is True as soon as it appears and False once the polls run out.
' Example: the default 1.5 gives 15 polls of about 1.5 seconds and a connection timeout of 2
' seconds.
Imports System
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Threading

Namespace RALSATEC
Module SQL_連線狀態模組1
    Dim ServerIP As String
    Dim bConnect As Boolean
    Dim connTimeout As Integer

    Private BgWorker1 As New System.ComponentModel.BackgroundWorker

    Public Function ConnectTest1(ByVal varServerIP As String,
                                  Optional ByVal varTimeout As Decimal = 1.5) As Boolean

        ' Removing before adding keeps a single DoWork handler, so repeated calls do not start the
        ' connection test more than once per run.
        RemoveHandler BgWorker1.DoWork, AddressOf BgWorker1_DoWork
        AddHandler BgWorker1.DoWork, AddressOf BgWorker1_DoWork   ' 加入 BgWorker1 物件的背景進行函式
        If BgWorker1.CancellationPending Then BgWorker1.CancelAsync()   ' 取消執行緒
        Try
            ' An empty address returns the default False without starting the worker.
            If varServerIP = "" Then Exit Function
            ServerIP = varServerIP
            ' A zero or negative timeout becomes 5 seconds, or 50 polls.
            If varTimeout <= 0 Then varTimeout = 5
            connTimeout = CInt(Math.Ceiling(varTimeout))
            Dim maxCount As Integer
            Dim varCount As Integer

            '使用執行緒背景執行連線測試，當 BgWorker1 的執行緒運行時間超過最大等待時間，且 bConnect 沒有設定傳回 True 時
            '表示連線失敗
            maxCount = Int(varTimeout * 10)     '10 表示每 0.1 秒檢查一次
            bConnect = False                    ' 一開始設定 bConnect 為不能連線 
            BgWorker1.WorkerSupportsCancellation = True ' Indicates whether the System.ComponentModel.BackgroundWorker supports asynchronous cancellation.
            ' Throws InvalidOperationException if the worker is still busy from an earlier call;
            ' the Catch shows the message and the function returns False.
            BgWorker1.RunWorkerAsync()
            For varCount = 1 To maxCount
                System.Threading.Thread.Sleep(100)      ' 每 0.1 秒檢查一次
                If bConnect Then
                    ConnectTest1 = True
                    Exit Function
                End If
            Next
            ConnectTest1 = False
            ' CancelAsync only raises CancellationPending; ConnectMSSQLServer does not check it,
            ' so the open attempt runs on until its own timeout.
            BgWorker1.CancelAsync()                 ' 超過最大等待時間，則停止背景執行測試連線
        Catch ex As Exception
            MGB(ex.Message, 1)
        End Try
    End Function

    Private Sub BgWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub

    Private Function ConnectMSSQLServer() As Boolean

        Dim conn As New SqlConnection

        Dim SQLDBB001 As String = "GF" + 資料庫編號 + "-ERP-SYS"

        ' Chooses the connection string by address prefix and 廟; the branches differ only in
        ' credentials, and all use connTimeout.
        If Microsoft.VisualBasic.Left(ServerIP, 3) = "106" Then
            'SQL_正式
            conn.ConnectionString = "Data Source=" + ServerIP + ";Initial Catalog=" + SQLDBB001 + ";Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=" + CStr(connTimeout)
        Else
            If 廟 = True Then
                conn.ConnectionString = "Data Source=" + ServerIP + ";Initial Catalog=" + SQLDBB001 + ";Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=" + CStr(connTimeout)
            Else
                conn.ConnectionString = "Data Source=" + ServerIP + ";Initial Catalog=" + SQLDBB001 + ";Persist Security Info=True;User ID=erp_user;Password=<password2>;Max pool size = 200;Connection Timeout=" + CStr(connTimeout)
            End If
        End If

        Try
            conn.Open()
            conn.Close()
            ' Set only when Open succeeded.
            bConnect = True
        Catch ex As Exception
        End Try

    End Function

End Module
End Namespace
