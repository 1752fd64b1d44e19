' Stand-in for System.Data.OleDb with the Microsoft Jet engine, compiled into the app from source.
' Mono's System.Data.OleDb is not implemented: it throws, even from the finalizer of an
' OleDbConnection that was never opened, so the module field Access1 crashed every process at
' exit. These source types take precedence over the same-named ones in System.Data.dll and hand
' the SQL on to SQLite through Mono.Data.Sqlite. The database is the file named by "Data Source"
' in the Jet connection string (Provider, password and other keys are ignored); it is created
' if missing, and must be an SQLite file, not a real Jet .mdb. Jet parameters (? markers, or
' @names, both bound by position) become SQLite parameters in order. The SQL text is otherwise
' passed through unchanged, so it has to be SQL that SQLite also accepts.
' Only the members the app calls are here, plus ExecuteNonQuery and the parameter collection.
Imports System.Collections.Generic
Imports System.Text
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    ' No finalizer: an unopened connection holds nothing, and an open one is a SqliteConnection.
    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String = ""
        Friend Db As SqliteConnection
        Friend ReadOnly OpenReaders As New List(Of OleDbDataReader)

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim csb As New Common.DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim source As Object = Nothing
            If Not csb.TryGetValue("Data Source", source) OrElse CStr(source).Trim() = "" Then
                Throw New ArgumentException("OleDb stand-in: the connection string names no Data Source.")
            End If
            ' "<StartupPath>\HabitData.mdb": a backslash is a directory separator here too.
            Dim file = CStr(source).Trim()
            If IO.Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
            Dim c As New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = file}.ToString())
            c.Open()
            Db = c
        End Sub

        ' Also closes any reader still open on it, as closing a Jet connection does.
        ' Closing a closed connection does nothing.
        Public Sub Close()
            For Each r In OpenReaders.ToArray()
                r.Close()
            Next
            If Db IsNot Nothing Then
                Db.Dispose()
                Db = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim c = ToSqlite("ExecuteReader")
            Try
                Return New OleDbDataReader(c, c.ExecuteReader(), Connection)
            Catch
                c.Dispose()
                Throw
            End Try
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = ToSqlite("ExecuteNonQuery")
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' Each ? is the next parameter; each distinct @name is the next parameter at its first
        ' occurrence and the same one when repeated (Jet binds by position, not by name).
        ' Markers inside '...' or "..." literals and [...] names are left alone, as is @@name.
        Private Function ToSqlite(method As String) As SqliteCommand
            If Connection Is Nothing OrElse Connection.Db Is Nothing Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim sql = If(CommandText, "")
            Dim sb As New StringBuilder()
            Dim names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim count = 0
            Dim i = 0
            While i < sql.Length
                Dim ch = sql(i)
                If ch = "'"c OrElse ch = """"c OrElse ch = "["c Then
                    Dim close = If(ch = "["c, "]"c, ch)
                    Dim j = sql.IndexOf(close, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf ch = "?"c Then
                    sb.Append("@p" & count)
                    count += 1
                    i += 1
                ElseIf ch = "@"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) OrElse sql(i + 1) = "_"c) _
                       AndAlso (i = 0 OrElse sql(i - 1) <> "@"c) Then
                    Dim j = i + 1
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim name = sql.Substring(i, j - i)
                    If Not names.ContainsKey(name) Then
                        names(name) = count
                        count += 1
                    End If
                    sb.Append("@p" & names(name))
                    i = j
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Dim c = Connection.Db.CreateCommand()
            c.CommandText = sb.ToString()
            For k = 0 To Parameters.Count - 1
                c.Parameters.AddWithValue("@p" & k, If(Parameters(k).Value, DBNull.Value))
            Next
            Return c
        End Function
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    ' The OleDbType is accepted and ignored: SQLite stores the value's own type.
    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter() With {.ParameterName = parameterName, .Value = value}
            Add(p)
            Return p
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly rdr As SqliteDataReader
        Private ReadOnly owner As OleDbConnection

        Friend Sub New(cmd As SqliteCommand, rdr As SqliteDataReader, owner As OleDbConnection)
            Me.cmd = cmd
            Me.rdr = rdr
            Me.owner = owner
            owner.OpenReaders.Add(Me)
        End Sub

        Public Function Read() As Boolean
            Return rdr.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return rdr(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return rdr(ordinal)
            End Get
        End Property

        Public Function GetString(ordinal As Integer) As String
            Return rdr.GetString(ordinal)
        End Function

        Public Sub Close()
            If rdr.IsClosed Then Return
            rdr.Close()
            cmd.Dispose()
            owner.OpenReaders.Remove(Me)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
