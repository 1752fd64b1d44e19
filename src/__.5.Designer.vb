Namespace RALSATEC
Partial Class 簽呈
    Inherits System.Windows.Forms.Form

    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 作廢_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 儲存_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 選擇日期_dtp As DateTimePicker
    Friend WithEvents Label29 As Label
    Friend WithEvents Label0 As Label
    Friend WithEvents 擬辦_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 說明_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 主旨_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents 已核准的營運成本收支單_rb As RadioButton
    Friend WithEvents 作廢的營運成本收支單_rb As RadioButton
    Friend WithEvents 公司名稱 As TextBox
    Friend WithEvents 檔案名稱_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents 查詢_tb As Button
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 開單人_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 說明_rtb As RichTextBox
    Friend WithEvents 標題_tb As TextBox
    Friend WithEvents Label15 As Label
End Class
End Namespace
