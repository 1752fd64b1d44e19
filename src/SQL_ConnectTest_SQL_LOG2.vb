' Tests whether a SQL Server at a given address answers within a time limit, without blocking
' longer than that limit. ConnectTest2 stores the address and timeout in module fields and starts
' a BackgroundWorker that opens and closes a connection. Meanwhile it polls the shared bConnect
' flag every 100 ms, returning True as soon as the worker sets it, or False when the window ends.
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace RALSATEC
Module SQL_連線狀態模組2
    Private BgWorker2 As New BackgroundWorker
    Private bConnect As Boolean
    Private ServerIP As String
    Private connTimeout As Integer

    Public Function ConnectTest2(ByVal varServerIP As String, Optional ByVal varTimeout As Decimal = 1) As Boolean
        ' Removing before adding keeps a single DoWork subscription however many times the
        ' function is called.
        RemoveHandler BgWorker2.DoWork, AddressOf BgWorker2_DoWork
        AddHandler BgWorker2.DoWork, AddressOf BgWorker2_DoWork

        If BgWorker2.CancellationPending Then BgWorker2.CancelAsync()

        Try
            If varServerIP = "" Then Exit Function
            ServerIP = varServerIP
            If varTimeout <= 0 Then varTimeout = 3
            connTimeout = CInt(Math.Ceiling(varTimeout))
            ' Polls run in 100 ms steps. A timeout of 1.5 gives 15 polls (about 1.5 s) and a
            ' 2-second connection timeout, while a zero or negative timeout becomes 3, giving 30
            ' polls.
            Dim iTimeout As Integer = CInt(Int(varTimeout * 10))
            Dim iLoop As Integer
            bConnect = False
            BgWorker2.WorkerSupportsCancellation = True
            BgWorker2.RunWorkerAsync()

            For iLoop = 1 To iTimeout
                System.Threading.Thread.Sleep(100)
                If bConnect Then
                    ConnectTest2 = True
                    Exit Function
                End If
            Next

            ConnectTest2 = False
            BgWorker2.CancelAsync()
        Catch ex As Exception
            MGB(ex.Message, MsgBoxResult.Ok)
        End Try
    End Function

    Private Sub BgWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub

    Private Function ConnectMSSQLServer() As Boolean
        Dim SqlConn2 As SqlConnection = New SqlConnection
        Dim DataBase = "GF" & 資料庫編號 & "-ERP-SYS"
        ' Addresses beginning with 106 use a fixed catalog; all others use one built from 資料庫編號.
        If Left(ServerIP, 3) = "106" Then
            ' Open gives up after the caller's timeout, rounded up to whole seconds.
            SqlConn2.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=" & "GARLATO-ERP-SYS" & ";Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200;Connection Timeout=" & connTimeout
        Else
            SqlConn2.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=" & DataBase & ";Persist Security Info=True;User ID=<db-user>;Password=<db-password-2>;Max pool size = 200;Connection Timeout=" & connTimeout
        End If
        ' Any failure to open leaves bConnect False, so the caller sees it only as a timeout.
        Try
            SqlConn2.Open()
            SqlConn2.Close()
            bConnect = True
        Catch MsqlEx2 As Exception

        End Try
    End Function
End Module
End Namespace
