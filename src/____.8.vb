' Connects to an MQTT broker over TLS when the form loads. Every three seconds it publishes a
' request tagged with this form's id, and it shows voltage and summed current from replies
' carrying that id. Closing the form stops the timer, detaches the reply handler and disconnects.
Imports uPLibrary.Networking.M2Mqtt
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports System.Text
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.IO

Namespace RALSATEC
Public Class 測試頁面
    Private client As MqttClient
    Dim endpoint As String = My.Settings.MQTT伺服器
    Dim port As Integer = 8883
    Dim topic As String = "gcmserver"
    Dim pfxCertPath As String
    Dim caCertPath As String
    Dim pfxPassword As String = "YOUR_PFX_PASSWORD" ' PFX 證書的密碼
    ''' <summary>
    ''' Fields missing from a reply's JSON stay Nothing after deserialisation.
    ''' </summary>
    Public Class MyMessage
        Public Property message As String
        Public Property number As String
        Public Property id As String
        Public Property data As List(Of Integer)
    End Class
    ''' <summary>
    ''' Random for each form instance; only replies echoing this id are displayed.
    ''' </summary>
    Dim IDname As String = Guid.NewGuid().ToString()
    Private dataStringArray As String()
    Private Sub 測試頁面_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim basePath As String = AppDomain.CurrentDomain.BaseDirectory
        caCertPath = Path.Combine(basePath, "torridor_CA.pem")
        pfxCertPath = Path.Combine(basePath, "torridor_unity_cert.pfx")

        Try
            ' 加載客戶端證書
            Dim clientCert As New X509Certificate2(pfxCertPath, pfxPassword)
            ' The CA certificate validates the server and the PFX certificate authenticates this
            ' client, over TLS 1.2.
            client = New MqttClient(endpoint, port, True, New X509Certificate(caCertPath), clientCert, MqttSslProtocols.TLSv1_2)
            ' 連接到 AWS IoT
            client.Connect("VBClient")
            ' 輸出連接狀態
            If client.IsConnected Then
                Console.WriteLine("已連接到 AWS IoT")
                ' 訂閱主題
                client.Subscribe({topic}, {MqttMsgBase.QOS_LEVEL_AT_LEAST_ONCE})

                ' Load and Tick both run on the UI thread, so no request goes out before the
                ' handler below is attached.
                Timer1.Interval = 3000
                Timer1.Start()

                ' 設置消息接收事件處理程序
                AddHandler client.MqttMsgPublishReceived, AddressOf OnMessageReceived
            Else
                Console.WriteLine("無法連接到 AWS IoT")
            End If

        Catch ex As Exception
            ' A failure before Timer1.Start, such as a missing certificate file, means nothing is
            ' ever published.
            Console.WriteLine("連接失敗: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' May be raised off the UI thread, hence the Invoke checks.
    ''' </summary>
    Private Sub OnMessageReceived(sender As Object, e As MqttMsgPublishEventArgs)
        Dim jsonString As String = Encoding.UTF8.GetString(e.Message)
        If Not String.IsNullOrEmpty(jsonString) Then
            Try
                Dim messageObject = JsonConvert.DeserializeObject(Of MyMessage)(jsonString)
                ' 檢查 IDname 是否不為空且與消息中的 ID 相同
                If Not String.IsNullOrEmpty(messageObject.id) AndAlso messageObject.message = "return" AndAlso messageObject.id = IDname Then
                    Console.WriteLine("已接收消息: " & jsonString)
                    ' 確認索引存在並顯示數據
                    If messageObject.data.Count >= 6 Then
                        ' data(3)=2205 gives 220.5; data(4)=150 and data(5)=75 give 1.5 + 0.75 =
                        ' 2.25 in TextBox2.
                        Dim 電壓 As Decimal = CType(messageObject.data(3) / 10, Decimal)
                        Dim 電流1 As Decimal = CType(messageObject.data(4) / 100, Decimal)
                        Dim 電流2 As Decimal = CType(messageObject.data(5) / 100, Decimal)
                        If TextBox1.InvokeRequired Then
                            TextBox1.Invoke(Sub() TextBox1.Text = 電壓.ToString())
                        Else
                            TextBox1.Text = 電壓.ToString()
                        End If
                        If TextBox2.InvokeRequired Then
                            TextBox2.Invoke(Sub() TextBox2.Text = (電流1 + 電流2).ToString())
                        Else
                            TextBox2.Text = (電流1 + 電流2).ToString()
                        End If
                    Else
                        Console.WriteLine("data 中的元素不足")
                    End If
                Else
                    Console.WriteLine("條件不符合")
                End If
            Catch ex As Exception
                Console.WriteLine("JSON 解析失敗: " & ex.Message)
            End Try
        Else
            Console.WriteLine("收到的消息為空")
        End If
    End Sub
    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If client IsNot Nothing AndAlso client.IsConnected Then
            ' IDname is a GUID, so splicing it into the JSON needs no escaping.
            Dim message As String = "{""message"": ""send"", ""number"": ""EL-00000001-TORRIDOR"", ""id"": """ & IDname & """}"
            client.Publish(topic, Encoding.UTF8.GetBytes(message), MqttMsgBase.QOS_LEVEL_AT_LEAST_ONCE, False)
            Console.WriteLine("已發送消息: " & message)

        End If

    End Sub

    Private Sub 測試頁面_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping the timer and detaching the handler before disconnecting keeps requests and
        ' replies from reaching a closed form.
        Timer1.Stop()
        If client IsNot Nothing Then
            RemoveHandler client.MqttMsgPublishReceived, AddressOf OnMessageReceived
            If client.IsConnected Then
                client.Disconnect()
            End If
        End If
    End Sub

End Class
End Namespace
