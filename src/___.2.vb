' Opens this form as a maximized, scrollable MDI child and fills six place-value text boxes from
' the string that 大寫轉換 returns for a fixed amount, split on unit characters and reversed so the
' last piece goes to the ones box.
Namespace RALSATEC
Partial Public Class 感謝狀
    Inherits System.Windows.Forms.Form

    Private Sub 感謝狀_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        Dim dollarAmount As String = 大寫轉換("111111")

        ' Indexes 0 to 5 below need at least six pieces.
        Dim splitData() As String = SplitString(dollarAmount)

        '反轉splitData數組(放後面為先)
        Array.Reverse(splitData)

        '拆分後的金額放到文本框中
        個位_tb.Text = splitData(0)
        十_tb.Text = splitData(1)
        百_tb.Text = splitData(2)
        千_tb.Text = splitData(3)
        萬_tb.Text = splitData(4)
        十萬tb.Text = splitData(5)
    End Sub


    Private Function SplitString(input As String) As String()
        Dim delimiters() As String = {"拾", "萬", "千", "百"}
        Dim result As New List(Of String)()
        ' Only these four characters separate pieces, and empty pieces between adjacent units are
        ' dropped.
        Dim splitArray() As String = input.Split(delimiters, StringSplitOptions.RemoveEmptyEntries)

        ' 將剩餘的字符添加到結果中
        For Each element As String In splitArray
            result.Add(element)
        Next
        Return result.ToArray()
    End Function
End Class
End Namespace
