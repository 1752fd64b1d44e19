Namespace RALSATEC
    ' The controls that SQL_業務管理系統 reads of this form; nothing opens it.
    Public Class 信眾資料表
        Inherits Form
        ''' <summary>
        ''' These controls are not added to Controls. The combo boxes start with no items, so their
        ''' Text is only what code sets.
        ''' </summary>
        Friend WithEvents 供應商編號_tb As New TextBox
        Friend WithEvents 客戶簡稱_cb As New ComboBox
        Friend WithEvents 客戶名稱_tb As New TextBox
        Friend WithEvents 電話1_tb As New TextBox
        Friend WithEvents 地址_tb As New TextBox
        ''' <summary>
        ''' Where 客戶資料表 has 負責人_tb and 負責人電話_tb, this form has 性別_cb and 生肖_cb.
        ''' </summary>
        Friend WithEvents 性別_cb As New ComboBox
        Friend WithEvents 生肖_cb As New ComboBox
        Friend WithEvents 聯繫人1_tb As New TextBox
        Friend WithEvents 聯繫電話1_tb As New TextBox
        Friend WithEvents 信箱1_tb As New TextBox
        Friend WithEvents 聯繫人2_tb As New TextBox
        Friend WithEvents 聯繫電話2_tb As New TextBox
        Friend WithEvents 信箱2_tb As New TextBox
    End Class
End Namespace
