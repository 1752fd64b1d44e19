Namespace RALSATEC
Partial Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    Friend WithEvents 彙總匯率_ch As CheckBox
    Friend WithEvents 簽名圖_pb As PictureBox
    Friend WithEvents 日期彙總_dgv As DataGridView
    Friend WithEvents 單據彙總_dgv As DataGridView
    Friend WithEvents 非稅_ch As CheckBox
    Friend WithEvents 含稅_ch As CheckBox
    Friend WithEvents 全部_ch As CheckBox
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 下個月_bt As Button
    Friend WithEvents 上個月_bt As Button
    Friend WithEvents 中間日期_dtp As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents 人民幣零用金_tb As TextBox
    Friend WithEvents 人民幣零用金_ As Label
    Friend WithEvents 人民幣支票_tb As TextBox
    Friend WithEvents 人民幣現金餘額_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 人民幣支出_tb As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents 人民幣現金_tb As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents 圖片編碼_tb As TextBox
    Friend WithEvents 驗證碼_tb As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents 彙總_rb As RadioButton
    Friend WithEvents 明細_rb As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents 台幣零用金_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 台幣支票_tb As TextBox
    Friend WithEvents 台幣現金餘額_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 台幣支出_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 當月_bt As Button
    Friend WithEvents 當日_bt As Button
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents 台幣現金_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 支付單列印成EXCEL As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents 審核日期_dtp As DateTimePicker
    Friend WithEvents 申請日期_dtp As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents 審核人_tb As TextBox
    Friend WithEvents 收支單號_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents 財務彙總_dgv As DataGridView
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents 一般月_ch As CheckBox
    Friend WithEvents 財務彙總_天_dgv As DataGridView
    Friend WithEvents 重新讀取ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 申請人_tb As TextBox
End Class
End Namespace
