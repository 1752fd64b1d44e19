' Checks, within a caller-given time limit, whether a SQL Server at a given address accepts a
' connection to a fixed catalog. ConnectTest4 hands the address and timeout to a BackgroundWorker
' through module fields and waits on the calling thread. It checks the shared bConnect flag every
' 100 ms and returns True when the worker sets it, or False when time runs out.
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace RALSATEC
Module SQL_連線狀態模組4
    Private BgWorker4 As New BackgroundWorker
    Private bConnect As Boolean
    Private ServerIP As String
    Private connTimeout As Integer

    Public Function ConnectTest4(ByVal varServerIP As String, Optional ByVal varTimeout As Decimal = 1) As Boolean
        ' Removing first keeps the handler attached once across repeated calls.
        RemoveHandler BgWorker4.DoWork, AddressOf BgWorker4_DoWork
        AddHandler BgWorker4.DoWork, AddressOf BgWorker4_DoWork

        If BgWorker4.CancellationPending Then BgWorker4.CancelAsync()

        Try
            If varServerIP = "" Then Exit Function
            ServerIP = varServerIP
            If varTimeout <= 0 Then varTimeout = 2
            connTimeout = CInt(Math.Ceiling(varTimeout))
            ' With the default of 1, this gives 10 polls of 100 ms and a 1-second connection
            ' timeout.
            Dim iTimeout As Integer = CInt(Int(varTimeout * 10))
            Dim iLoop As Integer
            bConnect = False
            BgWorker4.WorkerSupportsCancellation = True
            BgWorker4.RunWorkerAsync()

            For iLoop = 1 To iTimeout
                System.Threading.Thread.Sleep(100)
                If bConnect Then
                    ConnectTest4 = True
                    Exit Function
                End If
            Next

            ConnectTest4 = False
            BgWorker4.CancelAsync()
        Catch ex As Exception
            MGB(ex.Message, MsgBoxResult.Ok)
        End Try
    End Function

    Private Sub BgWorker4_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub

    Private Function ConnectMSSQLServer() As Boolean
        Dim SqlConn4 As SqlConnection = New SqlConnection
        SqlConn4.ConnectionString = "Data Source=" & ServerIP & ";Initial Catalog=" & "SOLDAFEN-ERP-SYS" & ";Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200;Connection Timeout=" & connTimeout
        Try
            SqlConn4.Open()
            SqlConn4.Close()
            ' The result reaches ConnectTest4 only through this flag, since DoWork discards the
            ' return value.
            bConnect = True
        Catch MsqlEx2 As Exception

        End Try
    End Function
End Module
End Namespace
