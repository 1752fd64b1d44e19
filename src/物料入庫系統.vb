Namespace RALSATEC
    ' The controls that SQL_倉儲管理系統 reads of this form; nothing opens it.
    Public Class 物料入庫系統
        Inherits Form
        Friend WithEvents 選擇供應商_cb As New ComboBox
        Friend WithEvents 選擇日期_dtp As New DateTimePicker
        Friend WithEvents 料號_tb As New TextBox
        Friend WithEvents 選擇供應商1_cb As New ComboBox
        Friend WithEvents 流水號_tb As New TextBox
    End Class
End Namespace
