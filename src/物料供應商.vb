Namespace RALSATEC
    ' The controls that SQL_採購管理系統 reads of this form; nothing opens it.
    Public Class 物料供應商
        Inherits Form
        ''' <summary>
        ''' None of these controls is added to Controls, so each starts with an empty Text and holds
        ''' only what code assigns.
        ''' </summary>
        Friend WithEvents 供應商編號_tb As New TextBox
        Friend WithEvents 供應商簡稱_tb As New TextBox
        Friend WithEvents 公司名_tb As New TextBox
        Friend WithEvents 地址_tb As New TextBox
        ''' <summary>
        ''' Phones, faxes, contacts, titles, contact phones and mail boxes each come as three fields
        ''' numbered 1 to 3, so a fourth needs new fields here and in SQL_採購管理系統.
        ''' </summary>
        Friend WithEvents 電話1_tb As New TextBox
        Friend WithEvents 電話2_tb As New TextBox
        Friend WithEvents 電話3_tb As New TextBox
        Friend WithEvents 傳真1_tb As New TextBox
        Friend WithEvents 傳真2_tb As New TextBox
        Friend WithEvents 傳真3_tb As New TextBox
        Friend WithEvents 聯繫人1_tb As New TextBox
        Friend WithEvents 聯繫人2_tb As New TextBox
        Friend WithEvents 聯繫人3_tb As New TextBox
        Friend WithEvents 職稱1_tb As New TextBox
        Friend WithEvents 職稱2_tb As New TextBox
        Friend WithEvents 職稱3_tb As New TextBox
        Friend WithEvents 聯繫電話1_tb As New TextBox
        Friend WithEvents 聯繫電話2_tb As New TextBox
        Friend WithEvents 聯繫電話3_tb As New TextBox
        Friend WithEvents 信箱1_tb As New TextBox
        Friend WithEvents 信箱2_tb As New TextBox
        Friend WithEvents 信箱3_tb As New TextBox
    End Class
End Namespace
