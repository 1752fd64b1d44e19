Namespace Tests
    <TestFixture>
    Public Class CertificateTests
        <Test>
        Public Sub 大寫轉換_writes_the_units_of_each_group()
            Dim f As New 感謝狀
            ' 大寫轉換 is private, so it is fetched by reflection and invoked on f with the digit
            ' string as its only argument; the lambda returns the result as a String.
            Dim 轉換 = Function(x As String) CStr(GetType(感謝狀).GetMethod("大寫轉換", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {x}))
            Assert.AreEqual("壹拾壹萬壹千壹百壹拾壹", 轉換("111111"))
            ' 1005 shows how zeros are written: the two inner zeros give a single 零, and no unit
            ' follows them.
            Assert.AreEqual("壹千零伍", 轉換("1005"))
            Assert.AreEqual("壹萬貳千參百肆拾伍", 轉換("12345"))
        End Sub

        <Test>
        Public Sub The_certificate_opens_with_the_amount_in_its_digit_boxes_and_prints_the_panel()
            DirectCast(表單.RALSATEC, Form).Show()
            Dim f As 感謝狀 = 表單.感謝狀
            f.Show()
            ' When the certificate opens, the six digit boxes, from hundred-thousands down to
            ' units, each hold 壹.
            Assert.AreEqual({"壹", "壹", "壹", "壹", "壹", "壹"}, {f.十萬tb.Text, f.萬_tb.Text, f.千_tb.Text, f.百_tb.Text, f.十_tb.Text, f.個位_tb.Text})
            ' The page the print handler draws shows the name and the address (in Panel3), not the panel's bare background
            f.姓名_tb.Text = "陳大明闔家"
            ' The page is 5 pixels wider and 10 taller than Panel1, matching the 5 and 10 added to
            ' each box's position when the page is sampled below.
            Dim 頁 As New Bitmap(f.Panel1.Width + 5, f.Panel1.Height + 10)
            Using g = Graphics.FromImage(頁)
                g.Clear(Color.White)
                ' The print handler draws onto g; the sender is Nothing and both bounds are empty.
                GetType(感謝狀).GetMethod("printDocument1_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, New Printing.PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, Nothing)})
            End Using
            For Each 框 In {f.姓名_tb, f.TextBox1}
                Dim 名 = f.Panel1.RectangleToClient(框.RectangleToScreen(框.ClientRectangle))
                ' A box counts as printed when any pixel in its area, shifted by those offsets,
                ' has a brightness under 0.5.
                Assert.IsTrue(Enumerable.Range(名.Left + 5, 名.Width).Any(Function(x) Enumerable.Range(名.Top + 10, 名.Height).Any(Function(y) 頁.GetPixel(x, y).GetBrightness() < 0.5)), "the page shows " & 框.Text)
            Next
            Dim 目錄 = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
            Dim 之前 = If(Directory.Exists(目錄), Directory.GetFiles(目錄).Length, 0)
            Dim 對話數 = 0
            回應(Of Form)(Sub() f.Button1.PerformClick(), Sub(d)
                                                                      ' Each modal window is counted and accepted, and
                                                                      ' exactly one is expected.
                                                                      If d.Modal Then 對話數 += 1 : d.AcceptButton.PerformClick()
                                                                  End Sub)
            關閉全部()
            Assert.AreEqual(1, 對話數)
            Dim 等候 = Stopwatch.StartNew()
            ' The folder is checked every 200 ms, for at most 20 seconds, until it holds one more
            ' file than it did before the click.
            While (Not Directory.Exists(目錄) OrElse Directory.GetFiles(目錄).Length = 之前) AndAlso 等候.ElapsedMilliseconds < 20000
                Threading.Thread.Sleep(200)
            End While
            Assert.AreEqual(之前 + 1, Directory.GetFiles(目錄).Length, "the print queue wrote a PDF")
        End Sub
    End Class
End Namespace
