Namespace RALSATEC
    ' The controls that SQL_業務管理系統 reads of this form; nothing opens it.
    Public Class 點燈系統
        Inherits Form
        Friend WithEvents 地址_tb As New TextBox
        Friend WithEvents 電話_tb As New TextBox
        Friend WithEvents 車主名稱_tb As New TextBox
        Friend WithEvents 群組編號_cb As New ComboBox
        Friend WithEvents 總金額_tb As New TextBox
        Friend WithEvents 單號_tb As New TextBox

        ' The person picked in 連動模組 becomes the lamp order's owner.
        Public Sub ReceiveDataFromPageB(ByVal data As String, ByVal data1 As String, data2 As String, data3 As String)
            車主名稱_tb.Text = data : 電話_tb.Text = data1 : 地址_tb.Text = data2 : 群組編號_cb.Text = data3
        End Sub
    End Class
End Namespace
