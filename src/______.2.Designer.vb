Namespace RALSATEC
    Partial Class 財務_決算表
        Inherits System.Windows.Forms.Form

        Friend WithEvents TextBox19 As TextBox
        Friend WithEvents TextBox18 As TextBox
        Friend WithEvents TextBox17 As TextBox
        Friend WithEvents TextBox16 As TextBox
        Friend WithEvents TextBox15 As TextBox
        Friend WithEvents TextBox14 As TextBox
        Friend WithEvents TextBox13 As TextBox
        Friend WithEvents TextBox12 As TextBox
        Friend WithEvents TextBox11 As TextBox
        Friend WithEvents TextBox10 As TextBox
        Friend WithEvents TextBox9 As TextBox
        Friend WithEvents TextBox8 As TextBox
        Friend WithEvents TextBox7 As TextBox
        Friend WithEvents TextBox6 As TextBox
        Friend WithEvents TextBox5 As TextBox
        Friend WithEvents TextBox4 As TextBox
        Friend WithEvents Label17 As Label
        Friend WithEvents TextBox3 As TextBox
        Friend WithEvents Label16 As Label
        Friend WithEvents TextBox2 As TextBox
        Friend WithEvents Label15 As Label
        Friend WithEvents TextBox1 As TextBox
        Friend WithEvents Label14 As Label
        Friend WithEvents 重新整理_bt As Button
        Friend WithEvents Label13 As Label
        Friend WithEvents Label12 As Label
        Friend WithEvents Label11 As Label
        Friend WithEvents Label10 As Label
        Friend WithEvents Label9 As Label
        Friend WithEvents Label8 As Label
        Friend WithEvents Label7 As Label
        Friend WithEvents Label6 As Label
        Friend WithEvents Label5 As Label
        Friend WithEvents Label4 As Label
        Friend WithEvents Label3 As Label
        Friend WithEvents Label2 As Label
        Friend WithEvents 月12_dgv As DataGridView
        Friend WithEvents 月11_dgv As DataGridView
        Friend WithEvents 月10_dgv As DataGridView
        Friend WithEvents 月9_dgv As DataGridView
        Friend WithEvents 月8_dgv As DataGridView
        Friend WithEvents 月7_dgv As DataGridView
        Friend WithEvents 月6_dgv As DataGridView
        Friend WithEvents 月5_dgv As DataGridView
        Friend WithEvents 月4_dgv As DataGridView
        Friend WithEvents 月3_dgv As DataGridView
        Friend WithEvents 月2_dgv As DataGridView
        Friend WithEvents 月1_dgv As DataGridView
        Friend WithEvents 年份_cb As ComboBox
        Friend WithEvents Label1 As Label
        Friend WithEvents 主表_dgv As DataGridView
        Friend WithEvents 公司編號_lb As Label
        Friend WithEvents 公司編號_cb As ComboBox
        Friend WithEvents 支付單列印成EXCEL As Button
        Friend WithEvents 公司名稱 As TextBox
        Friend WithEvents TextBox89 As TextBox
        Friend WithEvents TextBox90 As TextBox
        Friend WithEvents TextBox91 As TextBox
    End Class
End Namespace
