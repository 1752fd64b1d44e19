' UI helpers shared by the screens. MGB, INB and CHB pass their text through shared fields such as
' 通知訊息 and show a modal window. CB選擇清單 copies a combo box's items into PPBB, shows a picker and
' reads the choice back from PPAA. 字串處理 normalises spaces in a string and leaves the result in
' 已處理字串.
Imports System.Windows.Forms
Namespace RALSATEC
Module TorridorProc
    Public Sub MGB(ByVal strA As String, ByVal strB As String) '訊息視窗
        通知訊息 = strA
        訊息類型 = strB
        通知視窗.ShowDialog()
    End Sub
    Public Sub INB(ByVal strC As String, Optional ByVal strD As String = "") '輸入視窗
        通知訊息 = strC
        輸入視窗.輸入_rtb.Text = strD
        輸入視窗.ShowDialog()
    End Sub
    Public Sub CHB(ByVal strC As String, Optional ByVal strD As String = "") '查詢視窗
        通知訊息 = strC
        查詢視窗.輸入_rtb.Text = strD
        查詢視窗.ShowDialog()
    End Sub

    Public Sub CB選擇清單(ByVal 輸入cb As ComboBox, Optional ByVal 原來值 As String = "")


        Dim OldValue As String = 原來值

        For i As Integer = 0 To 3000 '清空陣列PPBB
            PPBB(i) = ""
        Next
        For i As Integer = 0 To 輸入cb.Items.Count - 1
            PPBB(i) = 輸入cb.Items(i).ToString
            ' NN1 ends as the last item index and stays unchanged when the box is empty.
            NN1 = i
        Next
        ' Lists with fewer than 23 items use 下拉清單_2, longer ones 下拉清單_1.
        If 輸入cb.Items.Count < 23 Then
            下拉清單_2.ShowDialog()
        Else
            下拉清單_1.ShowDialog()
        End If

        ' An empty PPAA means nothing was picked, so the earlier text is restored.
        If PPAA = "" Then
            輸入cb.Text = OldValue
        Else
            輸入cb.Text = PPAA
        End If

    End Sub

    Public Sub 字串處理(ByVal 說明1 As String)
        Dim 空白數 As Integer = 0
        ' Trailing spaces are dropped, and leading ones are counted and dropped; an all-space
        ' input ends as "".
        While Microsoft.VisualBasic.Right(說明1, 1) = " "
            說明1 = 說明1.Substring(0, 說明1.Length - 1)
        End While
        While 說明1.StartsWith(" ")
            說明1 = 說明1.Substring(1)
            空白數 += 1
        End While
        ' Runs only when four spaces appear in a row. The first half of all empty split pieces,
        ' counted over the whole string, is dropped and the rest become spaces. Example: "a    b"
        ' splits to a, three empties, b; the first 2 are dropped and the third adds one space,
        ' giving "a b".
        If 說明1.Contains("    ") Then
            Dim words As String() = 說明1.Split(" ")
            Dim 空白數量1 As Integer = 1
            For i As Integer = 0 To words.Length - 1
                If words(i) = "" Then
                    空白數量1 += 1
                End If
            Next
            Dim 空白數量2 As Integer = 空白數量1 \ 2
            Dim 空白數量3 As Integer = 0
            Dim NewText As String = ""
            For i As Integer = 0 To words.Length - 1
                If words(i) = "" Then
                    If 空白數量3 < 空白數量2 Then
                        空白數量3 += 1
                    Else
                        NewText = NewText + " "
                    End If
                Else
                    If NewText <> "" AndAlso Not NewText.EndsWith(" ") Then
                        NewText = NewText + " "
                    End If
                    NewText = NewText + words(i)
                End If
            Next

            說明1 = NewText
        End If

        If 空白數 > 0 Then
            ' Half the leading spaces, rounded down, are put back; 3 leading spaces become 1.
            Dim 前面空白 As Integer = 空白數 \ 2
            For i As Integer = 0 To 前面空白 - 1
                說明1 = " " + 說明1
            Next
        End If
        已處理字串 = 說明1

    End Sub


End Module
End Namespace
