Namespace RALSATEC
    ' The controls SQL_系統預測值修改 (SQL_資料庫管理系統) reads; nothing opens this form yet.
    Public Class 系統通用變數管理
        Inherits Form
        Friend WithEvents 行政簽核_tb As New TextBox
        Friend WithEvents 建築簽核_tb As New TextBox
        Friend WithEvents NUP_3 As New NumericUpDown
        Friend WithEvents NUP_4 As New NumericUpDown
        Friend WithEvents NUP_5 As New NumericUpDown
        Friend WithEvents MAX_nud As New NumericUpDown
    End Class
End Namespace
