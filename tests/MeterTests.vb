Imports System.Text
Imports uPLibrary.Networking.M2Mqtt
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports System.Security.Cryptography.X509Certificates

Namespace Tests
    ' 測試頁面 against the broker that tests/run started; the test answers as the meter.
    <TestFixture>
    Public Class MeterTests
        Private Function 電表(回覆 As Func(Of String, String)) As MqttClient
            Dim 目錄 = Application.StartupPath
            ' The fake meter connects to the broker named in RALSATEC_MQTT over TLS 1.2 on 8883,
            ' with a CA certificate and a client certificate from the output folder.
            Dim 表 As New MqttClient(Environment.GetEnvironmentVariable("RALSATEC_MQTT"), 8883, True, New X509Certificate(Path.Combine(目錄, "torridor_CA.pem")),
                                   New X509Certificate2(Path.Combine(目錄, "torridor_unity_cert.pfx"), "YOUR_PFX_PASSWORD"), MqttSslProtocols.TLSv1_2)
            AddHandler 表.MqttMsgPublishReceived, Sub(s, e)
                                                       Dim 請求 = Newtonsoft.Json.Linq.JObject.Parse(Encoding.UTF8.GetString(e.Message))
                                                       ' The meter publishes and listens on the same topic
                                                       ' and hears its own replies, but it answers only
                                                       ' "send" requests, so its "return" replies do not
                                                       ' loop.
                                                       If 請求("message").ToString = "send" Then 表.Publish("gcmserver", Encoding.UTF8.GetBytes(回覆(請求("id").ToString)), MqttMsgBase.QOS_LEVEL_AT_LEAST_ONCE, False)
                                                   End Sub
            表.Connect("meter")
            表.Subscribe({"gcmserver"}, {MqttMsgBase.QOS_LEVEL_AT_LEAST_ONCE})
            Return 表
        End Function

        Private Function 讀數(回覆 As Func(Of String, String), 等候秒數 As Integer) As String()
            ' The broker setting is written before 測試頁面 is created so that the page connects to
            ' the same broker.
            Global.My.MySettings.Default("MQTT伺服器") = Environment.GetEnvironmentVariable("RALSATEC_MQTT")
            電表(回覆)
            Dim f As New 測試頁面
            f.Show()
            Dim 計時 = Stopwatch.StartNew()
            ' DoEvents lets the page handle the reply while the loop waits. The loop stops when
            ' TextBox2 fills or the timeout passes, so an unanswered request returns empty
            ' strings.
            While f.TextBox2.Text = "" AndAlso 計時.Elapsed.TotalSeconds < 等候秒數 ' TextBox2 is set after TextBox1
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            讀數 = {f.TextBox1.Text, f.TextBox2.Text}
            f.Close()
        End Function

        <Test>
        Public Sub A_request_is_published_and_the_reply_shows_voltage_and_current()
            Assert.AreEqual({"220.5", "2.25"}, 讀數(Function(id) "{""message"":""return"",""number"":""EL-00000001-TORRIDOR"",""id"":""" & id & """,""data"":[0,0,0,2205,150,75]}", 10))
        End Sub

        <Test>
        Public Sub A_reply_to_another_page_is_not_shown()
            ' The reply's id does not match the page's request, so both boxes stay empty for the
            ' whole 5 seconds.
            Assert.AreEqual({"", ""}, 讀數(Function(id) "{""message"":""return"",""id"":""other"",""data"":[0,0,0,2205,150,75]}", 5))
        End Sub
    End Class
End Namespace
