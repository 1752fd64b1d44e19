' Stand-in for Microsoft SQL Server used for runs and tests: listener, sessions and SQLite execution.
' Usage: mono SqlServer.exe PORT DATADIR DBDIR
'   PORT    TCP port on 127.0.0.1
'   DATADIR folder holding one SQLite file per catalog (CATALOG.sqlite), created on first use
'   DBDIR   folder whose *.sql files are applied to every new catalog, in name order
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Mono.Data.Sqlite

Public Module Server
    Public DataDir As String, DbDir As String
    Private ReadOnly CatalogLock As New Object()

    Public Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: SqlServer.exe PORT DATADIR DBDIR")
            Return 2
        End If
        DataDir = Path.GetFullPath(args(1)) : DbDir = Path.GetFullPath(args(2))
        Directory.CreateDirectory(DataDir)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & args(0))
        Do
            Dim client = listener.AcceptTcpClient()
            Dim th As New Thread(Sub() RunSession(client)) With {.IsBackground = True}
            th.Start()
        Loop
    End Function

    Private Sub RunSession(client As TcpClient)
        Try
            client.NoDelay = True
            Using s As New Session(client.GetStream())
                s.Run()
            End Using
            client.Close()
        Catch ex As Exception
            Console.Error.WriteLine("session ended: " & ex.Message)
        End Try
    End Sub

    ' Path of a catalog's SQLite file; a new file gets every db/*.sql file, in name order.
    Public Function CatalogFile(name As String) As String
        ' Any catalog name that has no file yet is created and filled from the schema scripts. SQL
        ' Server instead refuses a login naming an unknown database with error 4060, and a USE
        ' with error 911.
        Dim safe = String.Join("_", name.Split(Path.GetInvalidFileNameChars()))
        SyncLock CatalogLock
            For Each f In Directory.GetFiles(DataDir, "*.sqlite")
                If String.Equals(Path.GetFileNameWithoutExtension(f), safe, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Dim file = Path.Combine(DataDir, safe & ".sqlite")
            Dim tmp = file & ".new"
            If IO.File.Exists(tmp) Then IO.File.Delete(tmp)
            Using c = OpenSqlite(tmp)
                Dim parts = Directory.GetFiles(DbDir, "*.sql")
                Array.Sort(parts, StringComparer.Ordinal)
                For Each p In parts
                    Dim part = Path.GetFileName(p)
                    For Each stmt In SplitStatements(IO.File.ReadAllText(p))
                        If Session.IsIgnored(stmt) Then Continue For
                        Try
                            Dim sql = ToSqlite(stmt, name, New HashSet(Of String))
                            Session.ExecSqlite(c, sql, Nothing, Nothing)
                        Catch ex As Exception
                            Throw New Exception(part & ": " & ex.Message.Replace(vbCrLf, " ") & " in: " & stmt)
                        End Try
                    Next
                Next
            End Using
            IO.File.Move(tmp, file)
            Console.WriteLine("created catalog " & name)
            Return file
        End SyncLock
    End Function

    Public Function OpenSqlite(file As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & file & ";Version=3")
        c.Open()
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout=30000"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function
End Module

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(number As Integer, msg As String)
        MyBase.New(msg)
        Me.Number = number
    End Sub
End Class

' One client connection.
Public Class Session
    Implements IDisposable
    Private ReadOnly ch As TdsChannel
    Private db As SqliteConnection
    Private catalog As String, loginCatalog As String
    Private ReadOnly attached As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(stream As Stream)
        ch = New TdsChannel(stream)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If db IsNot Nothing Then db.Dispose()
    End Sub

    Public Sub Run()
        Dim type As Byte, status As Byte
        Do
            Dim msg = ch.ReadMessage(type, status)
            If msg Is Nothing Then Return
            Select Case type
                Case TdsChannel.PktPrelogin
                    ch.Send(TdsWriter.PreloginReply())
                Case TdsChannel.PktLogin7
                    Dim size As Integer
                    Dim name = ParseLogin(msg, size)
                    If name = "" Then name = "master"
                    Dim w As New TdsWriter()
                    Try
                        UseCatalog(name)
                        loginCatalog = name
                        w.LoginReply(name, size)
                    Catch ex As Exception
                        w.Error(4060, 11, "Cannot open database """ & name & """ requested by the login. " & ex.Message)
                        w.Done(TdsWriter.TokDone, TdsWriter.DoneError, 0, 0)
                    End Try
                    ch.Send(w.ToArray())
                    ch.PacketSize = Math.Max(512, Math.Min(32767, size))
                Case TdsChannel.PktAttention
                    Dim w As New TdsWriter()
                    ' Each request is answered before the next message is read, so no request is
                    ' running when an attention arrives and this only acknowledges it. SQL Server
                    ' would cancel the running request.
                    w.Done(TdsWriter.TokDone, TdsWriter.DoneAttn, 0, 0)
                    ch.Send(w.ToArray())
                Case TdsChannel.PktSqlBatch, TdsChannel.PktRpc
                    ' On a reset-connection request only the catalog goes back to the login's one,
                    ' whereas SQL Server also clears temporary tables and resets SET options.
                    If (status And &H18) <> 0 AndAlso catalog <> loginCatalog Then UseCatalog(loginCatalog) ' reset connection
                    Dim w As New TdsWriter()
                    If type = TdsChannel.PktSqlBatch Then
                        RunBatch(w, ParseBatch(msg), Nothing, False)
                    Else
                        RunRpc(w, msg)
                    End If
                    ch.Send(w.ToArray())
                Case Else
                    Dim w As New TdsWriter()
                    w.Error(40000, 16, "Unsupported TDS message type " & type)
                    w.Done(TdsWriter.TokDone, TdsWriter.DoneError, 0, 0)
                    ch.Send(w.ToArray())
            End Select
        Loop
    End Sub

    Private Sub UseCatalog(name As String)
        Dim file = CatalogFile(name)
        If db IsNot Nothing Then db.Dispose()
        attached.Clear()
        db = OpenSqlite(file)
        catalog = name
    End Sub

    Private Sub RunRpc(w As TdsWriter, msg As Byte())
        Dim proc As String = Nothing
        Dim ps As List(Of RpcParam)
        Try
            ps = ParseRpc(msg, proc)
        Catch ex As Exception
            w.Error(8009, 16, "Bad RPC request: " & ex.Message)
            w.Done(TdsWriter.TokDoneProc, TdsWriter.DoneError, 0, 0)
            Return
        End Try
        ' Only sp_executesql is run, and every other procedure name gets error 2812, whereas SQL
        ' Server runs any stored procedure the catalog defines.
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse ps.Count = 0 Then
            w.Error(2812, 16, "Could not find stored procedure '" & proc & "'.")
            w.Done(TdsWriter.TokDoneProc, TdsWriter.DoneError, 0, 0)
            Return
        End If
        ' The second RPC parameter, the declaration list of sp_executesql, is skipped unparsed.
        ' The values therefore bind with the types they arrived in, not with the declared types
        ' SQL Server would apply.
        Dim ok = RunBatch(w, CStr(ps(0).Value), ps.Skip(2).ToList(), True)
        w.ReturnStatus(If(ok, 0, 1))
        w.Done(TdsWriter.TokDoneProc, If(ok, 0, TdsWriter.DoneError), 0, 0)
    End Sub

    ' SET options, USE in schema files, and constraints added by ALTER TABLE (SQLite cannot add them later).
    Public Shared Function IsIgnored(stmt As String) As Boolean
        Dim u = stmt.TrimStart().ToUpperInvariant()
        If Regex.IsMatch(u, "^ALTER\s+TABLE\s+\S+\s+(WITH\s+\w+\s+)?(ADD|CHECK)\s+CONSTRAINT\b") Then
            Console.Error.WriteLine("ignored: " & stmt)
            Return True
        End If
        Return u.StartsWith("SET ") OrElse u.StartsWith("USE ")
    End Function

    ' Runs the statements of a batch; returns False after an error (the rest of the batch is skipped).
    Private Function RunBatch(w As TdsWriter, sql As String, ps As List(Of RpcParam), inProc As Boolean) As Boolean
        Dim stmts = SplitStatements(sql)
        Dim tok = If(inProc, TdsWriter.TokDoneInProc, TdsWriter.TokDone)
        If stmts.Count = 0 AndAlso Not inProc Then w.Done(tok, 0, 0, 0)
        For i = 0 To stmts.Count - 1
            Dim more = If(i < stmts.Count - 1 OrElse inProc, TdsWriter.DoneMore, 0)
            Try
                Dim st = stmts(i)
                Dim m = Regex.Match(st, "^\s*USE\s+(\[[^\]]+\]|\S+)\s*$", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim old = catalog
                    UseCatalog(Unquote(m.Groups(1).Value))
                    w.EnvChange(1, catalog, old)
                    w.Done(tok, more, 0, 0)
                ElseIf IsIgnored(st) Then
                    w.Done(tok, more, 0, 0)
                Else
                    Dim cats As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    Dim lite = ToSqlite(st, catalog, cats)
                    For Each c In cats
                        If attached.Contains(c) Then Continue For
                        Using cmd = db.CreateCommand()
                            cmd.CommandText = "ATTACH DATABASE @f AS [" & c & "]"
                            cmd.Parameters.AddWithValue("@f", CatalogFile(c))
                            cmd.ExecuteNonQuery()
                        End Using
                        attached.Add(c)
                    Next
                    Dim rows = ExecSqlite(db, lite, ps, w)
                    Dim verb = st.TrimStart().Split({" "c, CChar(vbTab), CChar(vbCr), CChar(vbLf)}, 2)(0).ToUpperInvariant()
                    Dim cur = If(verb = "SELECT", &HC1, If(verb = "INSERT", &HC3, If(verb = "DELETE", &HC4, If(verb = "UPDATE", &HC5, 0))))
                    w.Done(tok, more Or If(rows >= 0, TdsWriter.DoneCount, 0), cur, Math.Max(rows, 0))
                End If
            Catch ex As Exception
                Dim num = If(TypeOf ex Is SqlError, DirectCast(ex, SqlError).Number, 50000)
                Dim text = ex.Message
                If TypeOf ex Is SqliteException Then
                    ' Mono puts "SQLite error" on the first line; keep SQLite's own message, worded as SQL Server would
                    text = text.Substring(text.IndexOf(vbLf) + 1).Trim()
                    Dim m = Regex.Match(text, "^no such table: (?:[^.]+\.)?(.+)$")
                    If m.Success Then num = 208 : text = "Invalid object name '" & m.Groups(1).Value & "'."
                    If text.Contains("syntax error") Then num = 102 : text = "Incorrect syntax: " & text
                End If
                Console.Error.WriteLine("error " & num & " in: " & stmts(i) & vbLf & "  " & text)
                w.Error(num, 16, text)
                w.Done(tok, TdsWriter.DoneError Or If(inProc, TdsWriter.DoneMore, 0), 0, 0)
                ' Any error ends the batch here, whereas SQL Server goes on with the next
                ' statement after statement-level errors such as a constraint violation.
                Return False
            End Try
        Next
        Return True
    End Function

    ' Executes one translated statement. Writes a result set to w when it has columns (w may be Nothing)
    ' and returns the row count (selected rows or affected rows; -1 when neither applies).
    Public Shared Function ExecSqlite(c As SqliteConnection, sql As String, ps As List(Of RpcParam), w As TdsWriter) As Integer
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            If ps IsNot Nothing Then
                For Each p In ps
                    Dim v = p.Value
                    If TypeOf v Is Boolean Then v = If(CBool(v), 1, 0)
                    If TypeOf v Is DateTime Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
                    ' Decimal values are bound as Double, so digits beyond a Double's precision
                    ' are lost, unlike SQL Server's exact decimal parameters.
                    If TypeOf v Is Decimal Then v = CDbl(v)
                    If sql.IndexOf(p.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.AddWithValue(p.Name, v)
                Next
            End If
            Dim rows As Integer
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    r.Close()
                    rows = r.RecordsAffected
                    Dim m = Regex.Match(sql, "^\s*(CREATE|ALTER)\s+TABLE\s+(?:IF\s+NOT\s+EXISTS\s+)?(\[[^\]]+\]|""[^""]+""|[^\s(]+)", RegexOptions.IgnoreCase)
                    If m.Success Then BitTriggers(c, Unquote(m.Groups(2).Value)) : rows = -1
                    Return If(rows < 0, -1, rows)
                End If
                Dim rs = ResultSet.Read(r)
                If w IsNot Nothing Then
                    w.ColMetadata(rs.Cols)
                    For Each row In rs.Rows : w.Row(rs.Cols, row) : Next
                End If
                Return rs.Rows.Count
            End Using
        End Using
    End Function

    ' SQLite keeps whatever text a bit or money column is given; these triggers store 'True'/'False'
    ' as 1/0 and money text as SQL Server converts it ('1,234' as 1234, '' as 0).
    Private Shared Sub BitTriggers(c As SqliteConnection, table As String)
        Dim bits As New List(Of String), monies As New List(Of String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA table_info([" & table & "])"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim ty = CStr(r("type")).Trim().ToLowerInvariant()
                    If ty = "bit" Then bits.Add(CStr(r("name")))
                    If ty.EndsWith("money") Then monies.Add(CStr(r("name")))
                End While
            End Using
        End Using
        Dim sets = String.Join(", ", bits.Select(Function(b) "[" & b & "] = CASE lower(NEW.[" & b & "]) WHEN 'true' THEN 1 WHEN 'false' THEN 0 ELSE NEW.[" & b & "] END").
            Concat(monies.Select(Function(m) "[" & m & "] = CASE typeof(NEW.[" & m & "]) WHEN 'text' THEN CAST(replace(NEW.[" & m & "], ',', '') AS REAL) ELSE NEW.[" & m & "] END")))
        Dim cond = String.Join(" OR ", bits.Concat(monies).Select(Function(b) "typeof(NEW.[" & b & "]) = 'text'"))
        For Each ev In {"INSERT", "UPDATE"}
            Dim name = "[" & table & "__bit_" & ev & "]"
            Dim sql = "DROP TRIGGER IF EXISTS " & name
            If bits.Count + monies.Count > 0 Then sql &= "; CREATE TRIGGER " & name & " AFTER " & ev & " ON [" & table & "] WHEN " & cond &
                " BEGIN UPDATE [" & table & "] SET " & sets & " WHERE rowid = NEW.rowid; END"
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class

' A whole result set read from SQLite, with each column typed as SQL Server would type it.
Public Class ResultSet
    Public Cols As New List(Of ColInfo)
    Public Rows As New List(Of Object())

    Private Shared Function KindOfDeclared(decl As String, c As ColInfo) As Boolean
        Dim d = decl.ToLowerInvariant()
        If d = "" Then Return False
        ' xml and uniqueidentifier columns go out as nvarchar text, whereas SQL Server sends them
        ' with their own TDS types.
        If d.Contains("char") OrElse d.Contains("text") OrElse d.Contains("xml") OrElse d.Contains("uniqueidentifier") Then
            c.Kind = ColKind.NVarChar
        ElseIf d.StartsWith("bigint") Then
            c.Kind = ColKind.BigInt
        ElseIf d.Contains("int") Then
            c.Kind = ColKind.Int
        ElseIf d.StartsWith("bit") Then
            c.Kind = ColKind.Bit
        ElseIf d.StartsWith("float") OrElse d.StartsWith("double") Then
            c.Kind = ColKind.Float
        ElseIf d.StartsWith("real") Then
            c.Kind = ColKind.Real
        ElseIf d.Contains("money") Then
            c.Kind = ColKind.Dec : c.Precision = 19 : c.Scale = 4
        ElseIf d.StartsWith("decimal") OrElse d.StartsWith("numeric") Then
            c.Kind = ColKind.Dec
            Dim m = Regex.Match(d, "\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)")
            If m.Success Then
                c.Precision = CByte(Math.Min(38, Integer.Parse(m.Groups(1).Value)))
                c.Scale = CByte(If(m.Groups(2).Success, Math.Min(20, Integer.Parse(m.Groups(2).Value)), 0))
            End If
        ElseIf d.Contains("date") OrElse d.Contains("time") Then
            ' Every date or time declaration becomes datetime, whereas SQL Server keeps date,
            ' time, datetime2 and datetimeoffset as distinct types.
            c.Kind = ColKind.DateTime
        ElseIf d.Contains("binary") OrElse d.Contains("image") OrElse d.Contains("blob") Then
            c.Kind = ColKind.VarBinary
        Else
            Return False
        End If
        Return True
    End Function

    Public Shared Function Read(r As SqliteDataReader) As ResultSet
        Dim rs As New ResultSet()
        Dim n = r.FieldCount
        Dim declared(n - 1) As Boolean
        For i = 0 To n - 1
            Dim c As New ColInfo With {.Name = r.GetName(i)}
            declared(i) = KindOfDeclared(If(r.GetDataTypeName(i), ""), c)
            rs.Cols.Add(c)
        Next
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                Try
                    row(i) = r.GetValue(i)
                Catch ex As FormatException
                    row(i) = r.GetString(i) ' e.g. a datetime column holding text Mono cannot parse
                End Try
            Next
            rs.Rows.Add(row)
        End While
        For i = 0 To n - 1
            If Not declared(i) Then rs.Cols(i).Kind = KindOfValues(rs.Rows, i)
            Dim c = rs.Cols(i)
            For Each row In rs.Rows
                If row(i) Is DBNull.Value Then Continue For
                Try
                    row(i) = ConvertTo(row(i), c.Kind)
                Catch ex As Exception
                    ' a value that does not fit the declared type: send the column as text
                    c.Kind = ColKind.NVarChar
                    For Each r2 In rs.Rows
                        If r2(i) IsNot DBNull.Value Then r2(i) = ConvertTo(r2(i), ColKind.NVarChar)
                    Next
                    Exit For
                End Try
            Next
        Next
        Return rs
    End Function

    ' Columns with no declared type (COUNT(*), SUM, literals) are typed from their values.
    Private Shared Function KindOfValues(rows As List(Of Object()), i As Integer) As ColKind
        ' A column with no non-null values stays nvarchar here, as with SUM over zero rows, which
        ' gives one NULL row. SQL Server types such a column from its expression whatever the rows
        ' hold.
        Dim k = ColKind.NVarChar, seen = False
        For Each row In rows
            Dim v = row(i), vk As ColKind
            If v Is DBNull.Value Then Continue For
            If TypeOf v Is Long OrElse TypeOf v Is Integer Then
                vk = If(CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue, ColKind.Int, ColKind.BigInt)
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                vk = ColKind.Float
            ElseIf TypeOf v Is Byte() Then
                vk = ColKind.VarBinary
            ElseIf TypeOf v Is Boolean Then
                vk = ColKind.Bit
            ElseIf TypeOf v Is DateTime Then
                vk = ColKind.DateTime
            Else
                Return ColKind.NVarChar
            End If
            If Not seen Then
                k = vk : seen = True
            ElseIf k <> vk Then
                If (k = ColKind.Int OrElse k = ColKind.BigInt) AndAlso (vk = ColKind.Int OrElse vk = ColKind.BigInt) Then
                    k = ColKind.BigInt
                ElseIf (k = ColKind.Int OrElse k = ColKind.BigInt OrElse k = ColKind.Float) AndAlso
                       (vk = ColKind.Int OrElse vk = ColKind.BigInt OrElse vk = ColKind.Float) Then
                    k = ColKind.Float
                Else
                    Return ColKind.NVarChar
                End If
            End If
        Next
        Return k
    End Function

    Private Shared ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Private Shared Function ConvertTo(v As Object, k As ColKind) As Object
        Select Case k
            Case ColKind.NVarChar
                If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
                If TypeOf v Is Byte() Then Return Text.Encoding.UTF8.GetString(DirectCast(v, Byte()))
                If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
                Return Convert.ToString(v, Inv)
            Case ColKind.Int : Return Convert.ToInt32(v, Inv)
            Case ColKind.BigInt : Return Convert.ToInt64(v, Inv)
            Case ColKind.Float : Return Convert.ToDouble(v, Inv)
            Case ColKind.Real : Return Convert.ToSingle(v, Inv)
            Case ColKind.Dec : Return Convert.ToDecimal(v, Inv)
            Case ColKind.Bit
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" OrElse s = "1" Then Return True
                    If s = "false" OrElse s = "0" Then Return False
                End If
                Return Convert.ToBoolean(v, Inv)
            Case ColKind.DateTime
                If TypeOf v Is String Then Return DateTime.Parse(CStr(v), Inv)
                Return Convert.ToDateTime(v, Inv)
            Case Else
                If TypeOf v Is String Then Return Text.Encoding.UTF8.GetBytes(CStr(v))
                Return DirectCast(v, Byte())
        End Select
    End Function
End Class
