Namespace RALSATEC
    Partial Class 車輛銷售管理
        Inherits System.Windows.Forms.Form

        Friend WithEvents 查詢1_bt As System.Windows.Forms.Button
        Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
        Friend WithEvents 查詢2_bt As System.Windows.Forms.Button
        Friend WithEvents 檢測日期_dtp As System.Windows.Forms.DateTimePicker
        Friend WithEvents 買入日期_dtp As System.Windows.Forms.DateTimePicker
        Friend WithEvents 賣出日期_dtp As System.Windows.Forms.DateTimePicker
        Friend WithEvents 收支單中新增一筆資料_bt As System.Windows.Forms.Button
        Friend WithEvents Panel3 As System.Windows.Forms.Panel
        Friend WithEvents 成本 As System.Windows.Forms.TextBox
        Friend WithEvents 品名 As System.Windows.Forms.TextBox
        Friend WithEvents 選擇供應商_cb As System.Windows.Forms.ComboBox
        Friend WithEvents Label25 As System.Windows.Forms.Label
        Friend WithEvents Label27 As System.Windows.Forms.Label
        Friend WithEvents 總利潤_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label26 As System.Windows.Forms.Label
        Friend WithEvents 利潤率 As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label28 As System.Windows.Forms.Label
        Friend WithEvents 供應商編號_tb As System.Windows.Forms.TextBox
        Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
        Friend WithEvents 已交車_cb As System.Windows.Forms.CheckBox
        Friend WithEvents 匯出EXCEL_bt As System.Windows.Forms.Button
        Friend WithEvents 公司名稱 As System.Windows.Forms.TextBox
        Friend WithEvents 料號1_tb As System.Windows.Forms.TextBox
        Friend WithEvents 選擇日期_dtp As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label29 As System.Windows.Forms.Label
        Friend WithEvents 庫存_dgv As System.Windows.Forms.DataGridView
        Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
        Friend WithEvents Label30 As System.Windows.Forms.Label
        Friend WithEvents Label32 As System.Windows.Forms.Label
        Friend WithEvents 出廠里程_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label31 As System.Windows.Forms.Label
        Friend WithEvents 進廠里程_tb As System.Windows.Forms.TextBox
        Friend WithEvents Panel4 As System.Windows.Forms.Panel
        Friend WithEvents Panel5 As System.Windows.Forms.Panel
        Friend WithEvents 庫存量1 As System.Windows.Forms.TextBox
        Friend WithEvents 里程_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label33 As System.Windows.Forms.Label
        Friend WithEvents 入廠日期_dtp As System.Windows.Forms.DateTimePicker
        Friend WithEvents Button2 As System.Windows.Forms.Button
        Friend WithEvents 車主名稱_tb As System.Windows.Forms.TextBox
        Friend WithEvents 保養預示_tb As System.Windows.Forms.TextBox
        Friend WithEvents 車型_tb As System.Windows.Forms.TextBox
        Friend WithEvents 收支單中新增一筆資料1_bt As System.Windows.Forms.Button
        Friend WithEvents 電話_tb As System.Windows.Forms.TextBox
        Friend WithEvents 收支單中新增一筆空白資料1_bt As System.Windows.Forms.Button
        Friend WithEvents 工資_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label57 As System.Windows.Forms.Label
        Friend WithEvents 刪除選中的一筆資料1_bt As System.Windows.Forms.Button
        Friend WithEvents 申請1_bt As System.Windows.Forms.Button
        Friend WithEvents 車號_tb As System.Windows.Forms.TextBox
        Friend WithEvents 零件_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label58 As System.Windows.Forms.Label
        Friend WithEvents 總計_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label40 As System.Windows.Forms.Label
        Friend WithEvents 稅金_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label38 As System.Windows.Forms.Label
        Friend WithEvents 信用卡_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label39 As System.Windows.Forms.Label
        Friend WithEvents 應收合計_tb As System.Windows.Forms.TextBox
        Friend WithEvents Label36 As System.Windows.Forms.Label
        Friend WithEvents 賒帳_tb As System.Windows.Forms.TextBox

    End Class
End Namespace
