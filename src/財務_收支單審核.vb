Namespace RALSATEC
    ' The controls that SQL_財務管理系統 reads of this form; nothing opens it.
    Public Class 財務_收支單審核
        Inherits Form
        Friend WithEvents 營運成本收支單號_tb As New TextBox
        Friend WithEvents 圖片編碼_tb As New TextBox
        Friend WithEvents 驗證碼_tb As New TextBox
    End Class
End Namespace
