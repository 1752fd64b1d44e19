Namespace RALSATEC
    ' The controls that SQL_倉儲管理系統 reads of this form; nothing opens it.
    Public Class 倉儲對帳表
        Inherits Form
        Friend WithEvents 開始日期_dtp As New DateTimePicker
        Friend WithEvents 結束日期_dtp As New DateTimePicker
        Friend WithEvents 選擇供應商_cb As New ComboBox
    End Class
End Namespace
