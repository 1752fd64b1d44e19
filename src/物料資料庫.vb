Namespace RALSATEC
    ' The controls that SQL_倉儲管理系統 reads of this form; nothing opens it.
    Public Class 物料資料庫
        Inherits Form
        ''' <summary>
        ''' These controls are not added to Controls. The four combo boxes (供應商編碼, 地區, 單位, 狀態) start
        ''' with no items, so their Text is only what code assigns.
        ''' </summary>
        Friend WithEvents 查詢_tb As New TextBox
        Friend WithEvents 供應商編碼_cb As New ComboBox
        Friend WithEvents 檔案名稱_tb As New TextBox
        Friend WithEvents 料號_tb As New TextBox
        Friend WithEvents 地區_cb As New ComboBox
        Friend WithEvents 車種年份_tb As New TextBox
        Friend WithEvents 廠牌_tb As New TextBox
        Friend WithEvents 單位_cb As New ComboBox
        Friend WithEvents 倉庫_tb As New TextBox
        Friend WithEvents 狀態_cb As New ComboBox
    End Class
End Namespace
