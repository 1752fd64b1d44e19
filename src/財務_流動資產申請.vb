Namespace RALSATEC
    ' The controls that SQL_財務管理系統 reads of this form; nothing opens it.
    Public Class 財務_流動資產申請
        Inherits Form
        Friend WithEvents ComboBox2 As New ComboBox
        Friend WithEvents ComboBox4 As New ComboBox
        Friend WithEvents 營運成本收支單號_tb As New TextBox
        Friend WithEvents 幣別_cb As New ComboBox
        Friend WithEvents ComboBox6 As New ComboBox
        Friend WithEvents 選擇項次_tb As New TextBox
    End Class
End Namespace
