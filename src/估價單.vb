Namespace RALSATEC
    ' The controls that SQL_業務管理系統 reads of this form; nothing opens it.
    Public Class 估價單
        Inherits Form
        ''' <summary>
        ''' None of these controls is added to Controls, so each holds only what code assigns. The
        ''' text boxes start empty and the DateTimePicker starts at the current date and time.
        ''' </summary>
        Friend WithEvents 客戶_tb As New TextBox
        Friend WithEvents 選擇日期_dtp As New DateTimePicker
        Friend WithEvents 廠牌_tb As New TextBox
        Friend WithEvents 進廠_tb As New TextBox
        Friend WithEvents 年分_tb As New TextBox
        Friend WithEvents 業務_tb As New TextBox
        Friend WithEvents 總價_tb As New TextBox
        Friend WithEvents 備註_tb As New TextBox
        Friend WithEvents 付款_tb As New TextBox
        Friend WithEvents 單號_tb As New TextBox
        Friend WithEvents 項次_tb As New TextBox
    End Class
End Namespace
