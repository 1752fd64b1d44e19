' Stand-in for uPLibrary.Networking.M2Mqtt (the M2Mqtt MQTT client), compiled into the app from
' source; no package registry serves M2Mqtt, and the MQTTnet that NuGet serves (5.x) is for
' .NET 8 only. A small MQTT 3.1.1 client over TLS: CONNECT/CONNACK, SUBSCRIBE, PUBLISH at QoS 0
' and 1 (PUBACK both ways), PINGREQ every 30 s (keep-alive 60 s). The server's certificate must
' chain to the given CA certificate (or to a root this machine trusts) and name the host; the
' client certificate (with its private key, e.g. a .pfx) is offered to the server.
' A background thread reads the broker's packets and raises MqttMsgPublishReceived on that
' thread; IsConnected turns False when the connection ends. Only the members the app calls are here.
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading
Imports uPLibrary.Networking.M2Mqtt.Messages

Namespace uPLibrary.Networking.M2Mqtt

    Public Enum MqttSslProtocols
        None
        SSLv3
        TLSv1_0
        TLSv1_1
        TLSv1_2
    End Enum

    Public Class MqttClient
        Private ReadOnly host As String
        Private ReadOnly port As Integer
        Private ReadOnly secure As Boolean
        Private ReadOnly caCert As X509Certificate
        Private ReadOnly clientCert As X509Certificate
        Private ReadOnly sslProtocol As MqttSslProtocols
        Private tcp As TcpClient
        Private stream As Stream
        Private ReadOnly writeLock As New Object()
        Private nextId As Integer
        Private pinger As System.Threading.Timer

        Public Event MqttMsgPublishReceived(sender As Object, e As MqttMsgPublishEventArgs)

        Private connected As Boolean

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return connected
            End Get
        End Property

        Public Sub New(brokerHostName As String, brokerPort As Integer, secure As Boolean, caCert As X509Certificate, clientCert As X509Certificate, sslProtocol As MqttSslProtocols)
            host = brokerHostName
            port = brokerPort
            Me.secure = secure
            Me.caCert = caCert
            Me.clientCert = clientCert
            Me.sslProtocol = sslProtocol
        End Sub

        ' Returns the CONNACK return code (0 = accepted); IsConnected is True only then.
        Public Function Connect(clientId As String) As Byte
            tcp = New TcpClient(host, port)
            stream = tcp.GetStream()
            If secure Then
                Dim ssl As New SslStream(stream, False, AddressOf CheckServer)
                Dim certs As New X509CertificateCollection()
                If clientCert IsNot Nothing Then certs.Add(clientCert)
                ssl.AuthenticateAsClient(host, certs, Protocols(), False)
                stream = ssl
            End If
            ' Protocol "MQTT" level 4, clean session, keep-alive 60 s.
            Dim body As New MemoryStream()
            WriteString(body, "MQTT")
            body.Write({4, 2, 0, 60}, 0, 4)
            WriteString(body, clientId)
            Send(&H10, body.ToArray())
            Dim header = stream.ReadByte()
            Dim connack = ReadBody()
            If header <> &H20 OrElse connack.Length < 2 Then Throw New IOException("MQTT: no CONNACK from the broker")
            If connack(1) = 0 Then
                connected = True
                Dim reader As New Thread(AddressOf ReadLoop) With {.IsBackground = True, .Name = "MQTT reader"}
                reader.Start()
                pinger = New System.Threading.Timer(Sub() Ping(), Nothing, 30000, 30000)
            Else
                tcp.Close()
            End If
            Return connack(1)
        End Function

        Public Function Subscribe(topics As String(), qosLevels As Byte()) As UShort
            Dim id = NewId()
            Dim body As New MemoryStream()
            body.WriteByte(CByte(id >> 8)) : body.WriteByte(CByte(id And &HFF))
            For i = 0 To topics.Length - 1
                WriteString(body, topics(i))
                body.WriteByte(qosLevels(i))
            Next
            Send(&H82, body.ToArray())
            Return id
        End Function

        Public Function Publish(topic As String, message As Byte(), qosLevel As Byte, retain As Boolean) As UShort
            Dim id As UShort = 0
            Dim body As New MemoryStream()
            WriteString(body, topic)
            If qosLevel > 0 Then
                id = NewId()
                body.WriteByte(CByte(id >> 8)) : body.WriteByte(CByte(id And &HFF))
            End If
            body.Write(message, 0, message.Length)
            ' A QoS 1 message is written once and the call returns at once. The broker's PUBACK is
            ' read and dropped by ReadLoop, and the message is never resent. QoS 2 gets no
            ' PUBREC/PUBREL exchange at all. M2Mqtt, by contrast, keeps each such message until
            ' the broker confirms it.
            Send(CByte(&H30 Or (qosLevel << 1) Or If(retain, 1, 0)), body.ToArray())
            Return id
        End Function

        ' Sends DISCONNECT and closes the connection; the reader thread then ends.
        Public Sub Disconnect()
            connected = False
            If pinger IsNot Nothing Then pinger.Dispose()
            Try
                Send(&HE0, New Byte() {})
            Finally
                tcp.Close()
            End Try
        End Sub

        Private Function Protocols() As SslProtocols
            Select Case sslProtocol
                Case MqttSslProtocols.TLSv1_0 : Return SslProtocols.Tls
                Case MqttSslProtocols.TLSv1_1 : Return SslProtocols.Tls11
                Case MqttSslProtocols.TLSv1_2 : Return SslProtocols.Tls12
                ' None and SSLv3 both fall to SslProtocols.Default in this stub, whereas M2Mqtt
                ' maps SSLv3 to SslProtocols.Ssl3.
                Case Else : Return SslProtocols.Default
            End Select
        End Function

        ' Accepts a server certificate for this host that chains to the given CA certificate.
        ' Mono checks no host name once the chain fails, so that is done here too.
        Private Function CheckServer(sender As Object, cert As X509Certificate, chain As X509Chain, errors As SslPolicyErrors) As Boolean
            If errors = SslPolicyErrors.None Then Return True
            If errors <> SslPolicyErrors.RemoteCertificateChainErrors OrElse caCert Is Nothing Then Return False
            Dim ca As New X509Certificate2(caCert)
            Dim server As New X509Certificate2(cert)
            Dim own As New X509Chain()
            own.ChainPolicy.RevocationMode = X509RevocationMode.NoCheck
            own.ChainPolicy.VerificationFlags = X509VerificationFlags.AllowUnknownCertificateAuthority
            own.ChainPolicy.ExtraStore.Add(ca)
            If Not own.Build(server) Then Return False
            Dim root = own.ChainElements(own.ChainElements.Count - 1).Certificate
            Return root.Thumbprint = ca.Thumbprint AndAlso NamesHost(server)
        End Function

        ' True when the host is one of the certificate's DNS or IP subject alternative names, or
        ' its common name when it has none.
        Private Function NamesHost(cert As X509Certificate2) As Boolean
            Dim ext = cert.Extensions("2.5.29.17")
            If ext Is Nothing Then Return String.Equals(cert.GetNameInfo(X509NameType.SimpleName, False), host, StringComparison.OrdinalIgnoreCase)
            Dim d = ext.RawData, i = 1
            DerLength(d, i)
            While i < d.Length
                Dim tag = d(i)
                i += 1
                Dim value(DerLength(d, i) - 1) As Byte
                Array.Copy(d, i, value, 0, value.Length)
                i += value.Length
                Dim ip As IPAddress = Nothing
                If tag = &H82 AndAlso String.Equals(Encoding.ASCII.GetString(value), host, StringComparison.OrdinalIgnoreCase) Then Return True
                If tag = &H87 AndAlso IPAddress.TryParse(host, ip) AndAlso ip.GetAddressBytes().SequenceEqual(value) Then Return True
            End While
            Return False
        End Function

        Private Shared Function DerLength(d As Byte(), ByRef i As Integer) As Integer
            Dim n As Integer = d(i)
            i += 1
            If n < 128 Then Return n
            Dim length = 0
            For k = 1 To n And 127
                length = length * 256 + d(i)
                i += 1
            Next
            Return length
        End Function

        Private Function NewId() As UShort
            Return CUShort(Interlocked.Increment(nextId) Mod 65535 + 1)
        End Function

        Private Sub Ping()
            Try
                If connected Then Send(&HC0, New Byte() {})
            Catch ex As Exception
                connected = False
            End Try
        End Sub

        ' Reads the broker's packets until the connection ends; answers PUBLISH at QoS 1 with PUBACK.
        Private Sub ReadLoop()
            Try
                Do
                    Dim header = stream.ReadByte()
                    If header < 0 Then Exit Do
                    Dim body = ReadBody()
                    If (header >> 4) = 3 Then
                        Dim qos = (header >> 1) And 3
                        Dim topicLength = body(0) * 256 + body(1)
                        Dim topic = Encoding.UTF8.GetString(body, 2, topicLength)
                        Dim start = 2 + topicLength
                        If qos > 0 Then
                            ' An incoming QoS 2 message is passed on at once with no PUBREC sent
                            ' back, unlike M2Mqtt, which answers it with PUBREC.
                            If qos = 1 Then Send(&H40, New Byte() {body(start), body(start + 1)})
                            start += 2
                        End If
                        Dim message(body.Length - start - 1) As Byte
                        Array.Copy(body, start, message, 0, message.Length)
                        RaiseEvent MqttMsgPublishReceived(Me, New MqttMsgPublishEventArgs(topic, message))
                    End If
                Loop
            Catch ex As Exception
            End Try
            connected = False
            If pinger IsNot Nothing Then pinger.Dispose()
            tcp.Close()
        End Sub

        Private Function ReadBody() As Byte()
            Dim length = 0, shift = 0, b As Integer
            Do
                b = stream.ReadByte()
                If b < 0 Then Throw New EndOfStreamException()
                length += (b And 127) << shift
                shift += 7
            Loop While (b And 128) <> 0
            Dim body(length - 1) As Byte
            Dim got = 0
            While got < length
                Dim n = stream.Read(body, got, length - got)
                If n <= 0 Then Throw New EndOfStreamException()
                got += n
            End While
            Return body
        End Function

        Private Sub Send(header As Byte, body As Byte())
            Dim packet As New MemoryStream()
            packet.WriteByte(header)
            Dim length = body.Length
            Do
                Dim b = length Mod 128
                length \= 128
                packet.WriteByte(CByte(If(length > 0, b Or 128, b)))
            Loop While length > 0
            packet.Write(body, 0, body.Length)
            SyncLock writeLock
                stream.Write(packet.ToArray(), 0, CInt(packet.Length))
                stream.Flush()
            End SyncLock
        End Sub

        Private Shared Sub WriteString(s As Stream, text As String)
            Dim bytes = Encoding.UTF8.GetBytes(text)
            s.WriteByte(CByte(bytes.Length >> 8)) : s.WriteByte(CByte(bytes.Length And &HFF))
            s.Write(bytes, 0, bytes.Length)
        End Sub
    End Class

End Namespace

Namespace uPLibrary.Networking.M2Mqtt.Messages

    Public MustInherit Class MqttMsgBase
        Public Const QOS_LEVEL_AT_LEAST_ONCE As Byte = 1
    End Class

    Public Class MqttMsgPublishEventArgs
        Inherits EventArgs
        Public ReadOnly Property Topic As String
        Public ReadOnly Property Message As Byte()

        Public Sub New(topic As String, message As Byte())
            Me.Topic = topic
            Me.Message = message
        End Sub
    End Class

End Namespace
