Namespace RALSATEC
    ' The controls that SQL_財務管理系統 reads of this form; nothing opens it.
    Public Class 財務_收支單申請
        Inherits Form
        Friend WithEvents ComboBox4 As New ComboBox
        Friend WithEvents ComboBox2 As New ComboBox
        Friend WithEvents 關鍵字查詢會計科目_tb As New TextBox
        Friend WithEvents 憑證_tb As New TextBox
        Friend WithEvents 營運成本收支單號_tb As New TextBox
        Friend WithEvents 選擇項次_tb As New TextBox
        Friend WithEvents 幣別_cb As New ComboBox
        Friend WithEvents ComboBox6 As New ComboBox
    End Class
End Namespace
