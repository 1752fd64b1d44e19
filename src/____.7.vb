' A pick list that fills a list box with PPBB entries and returns the chosen one through the
' shared PPAA. Choosing an entry closes the window right away. Closing without a choice empties
' PPAA, so the caller can treat "" as cancelled.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Namespace RALSATEC
Public Class 下拉清單_2
    Dim 頁數 As Integer, 總頁數 As Integer
    Dim F1 As Integer, F2 As Integer, F3 As Integer, F4 As Integer, F5 As Integer,
        F6 As Integer, F7 As Integer, F8 As Integer
    Dim 有選擇 As Boolean, EER As String

    Private Sub 下拉清單_2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        風格()
        If 系統語言 = "繁體中文" Then
            Me.Text = "選擇清單"
            EER = "選取的位置沒有資料!!"
        ElseIf 系統語言 = "English" Then
            Me.Text = "Pick List"
            EER = "No data available at selected location!!"
        ElseIf 系統語言 = "Indonesian" Then
            Me.Text = "Daftar Pilih"
            EER = "Tidak ada data yang tersedia di lokasi yang dipilih!!"
        End If
        有選擇 = False
        ListBox1.Items.Clear()
        ' F1 is never assigned in this class, so it keeps 0. With NN1 = 24 the loop adds PPBB(0)
        ' through PPBB(24). Above 24 only a message box is shown and the list stays empty.
        If NN1 <= 24 Then
            For i = F1 To NN1
                ListBox1.Items.Add(PPBB(i))
            Next
        ElseIf NN1 > 24 Then
            MsgBox("資料大於24筆，請告知系統管理員!!")
        End If
    End Sub

    ''' <summary>
    ''' 有選擇 is True only after a real selection, so a cancelled window never leaves an old value in
    ''' PPAA.
    ''' </summary>
    Private Sub 下拉清單_1_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        If 有選擇 = False Then
            PPAA = ""
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' When the selection is cleared, SelectedItem is Nothing and a notification dialog is
        ' shown instead of returning.
        If IsNothing(ListBox1.SelectedItem) Then
            通知訊息 = EER
            訊息類型 = "1"
            通知視窗.ShowDialog()
            有選擇 = False
        Else
            PPAA = ListBox1.SelectedItem.ToString
            有選擇 = True
            Me.Close()
        End If

    End Sub

    Private Sub 風格()

    End Sub

End Class
End Namespace
