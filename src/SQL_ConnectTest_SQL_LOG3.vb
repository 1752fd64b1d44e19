' Tests whether a SQL Server at a given address answers within a time limit, always against one
' fixed catalog. ConnectTest3 starts a BackgroundWorker that opens and closes a connection, then
' polls the shared bConnect flag every 100 ms. It returns True once the worker sets the flag, or
' False when the polling window runs out.
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace RALSATEC
Module SQL_連線狀態模組3
    Private BgWorker3 As New BackgroundWorker
    Private bConnect As Boolean
    Private ServerIP As String
    Private connTimeout As Integer
    Private bClosingForm As Boolean = False

    Public Function ConnectTest3(ByVal varServerIP As String, Optional ByVal varTimeout As Decimal = 1) As Boolean
        RemoveHandler BgWorker3.DoWork, AddressOf BgWorker3_DoWork
        AddHandler BgWorker3.DoWork, AddressOf BgWorker3_DoWork

        If BgWorker3.CancellationPending Then BgWorker3.CancelAsync()

        Try
            ' An empty address returns False without starting the worker.
            If varServerIP = "" Then Exit Function
            ServerIP = varServerIP
            ' The default here is 2, so a non-positive timeout gives 20 polls and a 2-second
            ' connection timeout, while 0.5 gives 5 polls and rounds up to 1 second.
            If varTimeout <= 0 Then varTimeout = 2
            connTimeout = CInt(Math.Ceiling(varTimeout))
            Dim iTimeout As Integer = CInt(Int(varTimeout * 10))
            Dim iLoop As Integer
            ' Reset before each run so that a success left by an earlier, late-finishing worker is
            ' not read as this run's.
            bConnect = False
            BgWorker3.WorkerSupportsCancellation = True
            BgWorker3.RunWorkerAsync()

            For iLoop = 1 To iTimeout
                System.Threading.Thread.Sleep(100)
                If bConnect Then
                    ConnectTest3 = True
                    Exit Function
                End If
            Next

            ConnectTest3 = False
            BgWorker3.CancelAsync()
        Catch ex As Exception
            MGB(ex.Message, MsgBoxResult.Ok)
        End Try
    End Function

    Private Sub BgWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub

    Private Function ConnectMSSQLServer() As Boolean
        Dim SqlConn3 As SqlConnection = New SqlConnection
        SqlConn3.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=" & "SOLDAFEN-ERP-SYS" & ";Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200;Connection Timeout=" & connTimeout
        Try
            SqlConn3.Open()
            SqlConn3.Close()
            bConnect = True
        Catch MsqlEx2 As Exception

        End Try
    End Function
End Module
End Namespace
