' Stand-in for Microsoft SQL Server used for runs and tests: TDS framing and tokens.
' Speaks the part of TDS 7.4 that Mono's System.Data.SqlClient uses (PRELOGIN without encryption,
' LOGIN7, SQL batch, RPC sp_executesql, attention) and writes the response tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Imitates the server side of a SQL Server connection over TDS: TdsChannel reads client messages
''' packet by packet and sends replies, TdsRead turns LOGIN7, batch and RPC payloads into strings
''' and parameter values, and TdsWriter builds the token stream of a response that TdsChannel.Send
''' then splits into packets.
''' </summary>
Public Enum ColKind
    NVarChar
    Int
    BigInt
    Bit
    Float
    Real
    Dec
    DateTime
    VarBinary
End Enum

Public Class ColInfo
    Public Name As String
    Public Kind As ColKind
    Public Precision As Byte = 18
    Public Scale As Byte = 0
End Class

Public Class RpcParam
    Public Name As String
    Public Value As Object          ' DBNull.Value for NULL
End Class

' Reads and writes TDS packets on one socket.
Public Class TdsChannel
    Public Const PktSqlBatch As Byte = 1, PktRpc As Byte = 3, PktReply As Byte = 4, PktAttention As Byte = 6
    Public Const PktLogin7 As Byte = 16, PktPrelogin As Byte = 18
    Private ReadOnly s As Stream
    Public PacketSize As Integer = 4096

    Public Sub New(stream As Stream)
        s = stream
    End Sub

    Private Function ReadFull(buf As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = s.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Reads one message (all packets up to end-of-message). Returns Nothing when the peer closed.
    Public Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream()
        Dim hdr(7) As Byte
        Dim first = True
        Do
            If Not ReadFull(hdr, 8) Then Return Nothing
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            If first Then type = hdr(0) : status = hdr(1) : first = False
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadFull(body, len - 8) Then Return Nothing
            ms.Write(body, 0, len - 8)
            If (hdr(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    ' Sends a whole response, split into packets of the negotiated size.
    Public Sub Send(payload As Byte(), Optional type As Byte = PktReply)
        Dim max = PacketSize - 8, pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(max, payload.Length - pos)
            Dim last = pos + n >= payload.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type : pkt(1) = If(last, 1, 0)
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            ' Header bytes 4 and 5, the session id, always stay zero here, whereas SQL Server
            ' fills them with the connection's SPID.
            pkt(6) = id : id = CByte((id + 1) And &HFF)
            Buffer.BlockCopy(payload, pos, pkt, 8, n)
            s.Write(pkt, 0, pkt.Length)
            pos += n
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub
End Class

' Parses client messages.
Public Module TdsRead
    Public Function Ucs2(b As Byte(), offset As Integer, chars As Integer) As String
        Return Encoding.Unicode.GetString(b, offset, chars * 2)
    End Function

    ' LOGIN7: returns the database name (may be empty) and the requested packet size.
    Public Function ParseLogin(b As Byte(), ByRef packetSize As Integer) As String
        ' User name and password in the LOGIN7 record are never read, so every login succeeds,
        ' unlike SQL Server, which checks the credentials and answers a failed login with an
        ' error.
        packetSize = BitConverter.ToInt32(b, 8)
        Dim ib = BitConverter.ToUInt16(b, 68), cch = BitConverter.ToUInt16(b, 70)
        Return Ucs2(b, ib, cch)
    End Function

    ' Skips the ALL_HEADERS block that TDS 7.2+ puts before a batch or RPC.
    Public Function SkipAllHeaders(b As Byte()) As Integer
        If b.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(b, 0)
        Return If(total >= 4 AndAlso total <= b.Length, total, 0)
    End Function

    Public Function ParseBatch(b As Byte()) As String
        Dim p = SkipAllHeaders(b)
        Return Ucs2(b, p, (b.Length - p) \ 2)
    End Function

    ' RPC request: procedure name (or well-known id) and its parameters.
    Public Function ParseRpc(b As Byte(), ByRef procName As String) As List(Of RpcParam)
        Dim r As New BinaryReader(New MemoryStream(b))
        r.BaseStream.Position = SkipAllHeaders(b)
        Dim nameLen = r.ReadUInt16()
        If nameLen = &HFFFF Then
            Dim id = r.ReadUInt16()
            procName = If(id = 10, "sp_executesql", "proc#" & id)
        Else
            procName = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
        End If
        r.ReadUInt16() ' option flags
        Dim list As New List(Of RpcParam)
        While r.BaseStream.Position < b.Length
            Dim nl = r.ReadByte()
            If nl = &H80 OrElse nl = &HFF Then Exit While ' next RPC in a batch: not used by the program
            Dim p As New RpcParam With {.Name = Encoding.Unicode.GetString(r.ReadBytes(nl * 2))}
            r.ReadByte() ' status flags
            p.Value = ReadTypedValue(r)
            list.Add(p)
        End While
        Return list
    End Function

    Private Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim chunk = r.ReadUInt32()
            If chunk = 0 Then Exit Do
            ms.Write(r.ReadBytes(CInt(chunk)), 0, CInt(chunk))
        Loop
        Return ms.ToArray()
    End Function

    Private Function Money(r As BinaryReader, len As Integer) As Decimal
        If len = 4 Then Return r.ReadInt32() / 10000D
        Dim hi = CLng(r.ReadInt32()), lo = CLng(r.ReadUInt32())
        Return ((hi << 32) Or lo) / 10000D
    End Function

    ' Reads TYPE_INFO followed by the value; returns DBNull.Value for NULL.
    Private Function ReadTypedValue(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' nvarchar, varchar, nchar, char, varbinary, binary
                Dim maxLen = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5) ' collation
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim l = r.ReadUInt16()
                    data = If(l = &HFFFF, Nothing, r.ReadBytes(l))
                End If
                If data Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                If t = &HA7 OrElse t = &HAF Then Return Encoding.Default.GetString(data)
                Return data
            Case &H63, &H23, &H22 ' ntext, text, image
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim l = r.ReadInt32()
                If l = -1 Then Return DBNull.Value
                Dim data = r.ReadBytes(l)
                If t = &H63 Then Return Encoding.Unicode.GetString(data)
                If t = &H23 Then Return Encoding.Default.GetString(data)
                Return data
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' intN, bitN, floatN, moneyN, datetimeN, guid
                r.ReadByte()
                Dim l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26
                        Select Case l
                            Case 1 : Return CInt(r.ReadByte())
                            Case 2 : Return CInt(r.ReadInt16())
                            Case 4 : Return r.ReadInt32()
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case &H68 : Return r.ReadByte() <> 0
                    Case &H6D : Return If(l = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case &H6E : Return Money(r, l)
                    Case &H24 : Return New Guid(r.ReadBytes(16)).ToString()
                    Case Else
                        If l = 4 Then Return New DateTime(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
                        Return TdsDateTime(r.ReadInt32(), r.ReadUInt32())
                End Select
            Case &H6A, &H6C ' decimalN, numericN
                r.ReadByte() : r.ReadByte()
                Dim scale = r.ReadByte(), l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Dim positive = r.ReadByte() = 1
                Dim bits(3) As Integer
                For i = 0 To (l - 1) \ 4 - 1 : bits(i) = r.ReadInt32() : Next
                Return New Decimal(bits(0), bits(1), bits(2), Not positive, scale)
            Case &H28 ' date
                Dim l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Dim d = r.ReadBytes(3)
                Return New DateTime(1, 1, 1).AddDays(d(0) Or (d(1) << 8) Or (d(2) << 16))
            Case &H2A ' datetime2
                Dim scale = r.ReadByte(), l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Dim tb = r.ReadBytes(l - 3), tv As Long = 0
                For i = tb.Length - 1 To 0 Step -1 : tv = (tv << 8) Or tb(i) : Next
                For i = scale To 6 : tv *= 10 : Next ' to 100ns ticks
                Dim d = r.ReadBytes(3)
                Return New DateTime(1, 1, 1).AddDays(d(0) Or (d(1) << 8) Or (d(2) << 16)).AddTicks(tv)
            Case &H30 : Return CInt(r.ReadByte())
            Case &H34 : Return CInt(r.ReadInt16())
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return TdsDateTime(r.ReadInt32(), r.ReadUInt32())
            ' Parameter types not listed above, such as time, datetimeoffset, xml, sql_variant or
            ' table-valued parameters, end here with an exception, whereas SQL Server accepts
            ' them.
            Case Else
                Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
        End Select
    End Function

    Public Function TdsDateTime(days As Integer, ticks300 As UInteger) As DateTime
        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks300 * 10 / 3.0))
    End Function
End Module

' Builds the token stream of one response.
Public Class TdsWriter
    Public Const DoneMore = &H1, DoneError = &H2, DoneCount = &H10, DoneAttn = &H20
    Public Const TokDone As Byte = &HFD, TokDoneProc As Byte = &HFE, TokDoneInProc As Byte = &HFF
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' Latin1_General_CI_AS
    Private ReadOnly ms As New MemoryStream()
    Private ReadOnly w As New BinaryWriter(ms)

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    Private Sub BVarchar(s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Shared Function PreloginReply() As Byte()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, terminator
        Dim opts = {New Byte() {0, 12, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim ms As New MemoryStream()
        Dim off = 5 * opts.Length + 1
        For i = 0 To opts.Length - 1
            ms.WriteByte(CByte(i)) : ms.WriteByte(CByte(off >> 8)) : ms.WriteByte(CByte(off And &HFF))
            ms.WriteByte(0) : ms.WriteByte(CByte(opts(i).Length))
            off += opts(i).Length
        Next
        ms.WriteByte(&HFF)
        For Each o In opts : ms.Write(o, 0, o.Length) : Next
        Return ms.ToArray()
    End Function

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        w.Write(type) : BVarchar(newValue) : BVarchar(oldValue)
    End Sub

    Public Sub LoginReply(database As String, packetSize As Integer)
        ' Any requested database name is accepted and reported as the switch from master, unlike
        ' SQL Server, which fails the login when the database does not exist or cannot be opened.
        EnvChange(1, database, "master")
        w.Write(CByte(&HE3)) : w.Write(CUShort(8)) : w.Write(CByte(7)) : w.Write(CByte(5)) : w.Write(Collation) : w.Write(CByte(0))
        EnvChange(4, packetSize.ToString(), "4096")
        Const prog = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + 2 * prog.Length))
        w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, 4}) : BVarchar(prog) : w.Write(New Byte() {12, 0, 0, 0})
        Done(TokDone, 0, 0, 0)
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, rows As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(rows)
    End Sub

    Public Sub ReturnStatus(v As Integer)
        w.Write(CByte(&H79)) : w.Write(v)
    End Sub

    Public Sub [Error](number As Integer, cls As Byte, msg As String)
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + 2 * msg.Length + 1 + 2 * 9 + 1 + 4))
        ' State is fixed at 1, the server name at "SqlServer", the procedure name is empty and the
        ' line number is always 1, whereas SQL Server fills these from the actual error.
        w.Write(number) : w.Write(CByte(1)) : w.Write(cls)
        w.Write(CUShort(msg.Length)) : w.Write(Encoding.Unicode.GetBytes(msg))
        BVarchar("SqlServer") : BVarchar("") : w.Write(1)
    End Sub

    Public Sub ColMetadata(cols As IList(Of ColInfo))
        w.Write(CByte(&H81)) : w.Write(CUShort(cols.Count))
        For Each c In cols
            ' Every column is marked nullable whatever its data, while SQL Server sets this flag
            ' from the column's definition.
            w.Write(0) : w.Write(CUShort(1)) ' user type, flags: nullable
            Select Case c.Kind
                Case ColKind.NVarChar : w.Write(CByte(&HE7)) : w.Write(CUShort(&HFFFF)) : w.Write(Collation)
                Case ColKind.VarBinary : w.Write(CByte(&HA5)) : w.Write(CUShort(&HFFFF))
                Case ColKind.Int : w.Write(CByte(&H26)) : w.Write(CByte(4))
                Case ColKind.BigInt : w.Write(CByte(&H26)) : w.Write(CByte(8))
                Case ColKind.Bit : w.Write(CByte(&H68)) : w.Write(CByte(1))
                Case ColKind.Float : w.Write(CByte(&H6D)) : w.Write(CByte(8))
                Case ColKind.Real : w.Write(CByte(&H6D)) : w.Write(CByte(4))
                ' Decimal columns are always declared with a 17-byte value length, whatever the
                ' precision, whereas SQL Server sizes it from the precision (5, 9, 13 or 17
                ' bytes).
                Case ColKind.Dec : w.Write(CByte(&H6A)) : w.Write(CByte(17)) : w.Write(c.Precision) : w.Write(c.Scale)
                Case ColKind.DateTime : w.Write(CByte(&H6F)) : w.Write(CByte(8))
            End Select
            BVarchar(c.Name)
        Next
    End Sub

    Private Sub Plp(data As Byte())
        w.Write(CULng(data.Length))
        If data.Length > 0 Then w.Write(data.Length) : w.Write(data)
        w.Write(0)
    End Sub

    ' Values must already be of the .NET type matching the column kind (or DBNull).
    Public Sub Row(cols As IList(Of ColInfo), values As Object())
        w.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Dim v = values(i), k = cols(i).Kind
            If v Is DBNull.Value OrElse v Is Nothing Then
                If k = ColKind.NVarChar OrElse k = ColKind.VarBinary Then w.Write(&HFFFFFFFFFFFFFFFFUL) Else w.Write(CByte(0))
                Continue For
            End If
            Select Case k
                Case ColKind.NVarChar : Plp(Encoding.Unicode.GetBytes(CStr(v)))
                Case ColKind.VarBinary : Plp(DirectCast(v, Byte()))
                Case ColKind.Int : w.Write(CByte(4)) : w.Write(CInt(v))
                Case ColKind.BigInt : w.Write(CByte(8)) : w.Write(CLng(v))
                Case ColKind.Bit : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
                Case ColKind.Float : w.Write(CByte(8)) : w.Write(CDbl(v))
                Case ColKind.Real : w.Write(CByte(4)) : w.Write(CSng(v))
                Case ColKind.Dec
                    Dim d = Math.Round(CDec(v), cols(i).Scale, MidpointRounding.AwayFromZero)
                    Dim m = Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, cols(i).Scale)))
                    Dim bits = Decimal.GetBits(m)
                    w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1)))
                    w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
                Case ColKind.DateTime
                    Dim dt = CDate(v), baseDay = New DateTime(1900, 1, 1)
                    w.Write(CByte(8)) : w.Write(CInt((dt.Date - baseDay).TotalDays))
                    w.Write(CUInt(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)))
            End Select
        Next
    End Sub
End Class
