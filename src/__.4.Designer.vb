Namespace RALSATEC
Partial Class 簽呈
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.選擇日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.擬辦_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.說明_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.主旨_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.已核准的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.作廢的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.公司名稱 = New System.Windows.Forms.TextBox()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.作廢_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.儲存_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.列印_bt = New System.Windows.Forms.Button()
        Me.查詢_tb = New System.Windows.Forms.Button()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.開單人_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.說明_rtb = New System.Windows.Forms.RichTextBox()
        Me.標題_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '控制表_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.控制表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.控制表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.控制表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.控制表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表_dgv.Location = New System.Drawing.Point(13, 34)
        Me.控制表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.ReadOnly = True
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.Size = New System.Drawing.Size(371, 603)
        Me.控制表_dgv.TabIndex = 1512
        '
        '單號_tb
        '
        Me.單號_tb.Location = New System.Drawing.Point(563, 2)
        Me.單號_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.ReadOnly = True
        Me.單號_tb.Size = New System.Drawing.Size(146, 23)
        Me.單號_tb.TabIndex = 1755
        Me.單號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '選擇日期_dtp
        '
        Me.選擇日期_dtp.Location = New System.Drawing.Point(371, 3)
        Me.選擇日期_dtp.Name = "選擇日期_dtp"
        Me.選擇日期_dtp.Size = New System.Drawing.Size(134, 23)
        Me.選擇日期_dtp.TabIndex = 1754
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(309, 5)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 16)
        Me.Label29.TabIndex = 1753
        Me.Label29.Text = "簽呈日期"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label0.Location = New System.Drawing.Point(524, 5)
        Me.Label0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(31, 16)
        Me.Label0.TabIndex = 1752
        Me.Label0.Text = "單號"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '擬辦_tb
        '
        Me.擬辦_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.擬辦_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.擬辦_tb.Location = New System.Drawing.Point(392, 413)
        Me.擬辦_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.擬辦_tb.Multiline = True
        Me.擬辦_tb.Name = "擬辦_tb"
        Me.擬辦_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.擬辦_tb.Size = New System.Drawing.Size(469, 143)
        Me.擬辦_tb.TabIndex = 1772
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(389, 392)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 16)
        Me.Label12.TabIndex = 1773
        Me.Label12.Text = "擬辦"
        '
        '說明_tb
        '
        Me.說明_tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.說明_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.說明_tb.Location = New System.Drawing.Point(869, 116)
        Me.說明_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.說明_tb.Multiline = True
        Me.說明_tb.Name = "說明_tb"
        Me.說明_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.說明_tb.Size = New System.Drawing.Size(445, 214)
        Me.說明_tb.TabIndex = 1770
        Me.說明_tb.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(845, 54)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 1771
        Me.Label10.Text = "說明"
        '
        '主旨_tb
        '
        Me.主旨_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.主旨_tb.Location = New System.Drawing.Point(392, 72)
        Me.主旨_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.主旨_tb.Multiline = True
        Me.主旨_tb.Name = "主旨_tb"
        Me.主旨_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.主旨_tb.Size = New System.Drawing.Size(469, 315)
        Me.主旨_tb.TabIndex = 1768
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(389, 54)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 16)
        Me.Label9.TabIndex = 1769
        Me.Label9.Text = "主旨"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(430, 586)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 1774
        Me.Label1.Text = "敬陳一"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(841, 586)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 1775
        Me.Label2.Text = "敬會二"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(707, 586)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 1776
        Me.Label3.Text = "敬會一"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(572, 586)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 1777
        Me.Label4.Text = "敬陳二"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(981, 586)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 1778
        Me.Label5.Text = "敬會三"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(1118, 586)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 16)
        Me.Label6.TabIndex = 1779
        Me.Label6.Text = "敬會四"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(1258, 586)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 1780
        Me.Label7.Text = "敬會五"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(395, 605)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox1.TabIndex = 1781
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(1220, 605)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox7.TabIndex = 1784
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(1080, 605)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox6.TabIndex = 1785
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(943, 605)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox5.TabIndex = 1786
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(806, 605)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox4.TabIndex = 1787
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(669, 605)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox3.TabIndex = 1788
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(532, 605)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox2.TabIndex = 1789
        '
        '已核准的營運成本收支單_rb
        '
        Me.已核准的營運成本收支單_rb.AutoSize = True
        Me.已核准的營運成本收支單_rb.Location = New System.Drawing.Point(12, 6)
        Me.已核准的營運成本收支單_rb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.已核准的營運成本收支單_rb.Name = "已核准的營運成本收支單_rb"
        Me.已核准的營運成本收支單_rb.Size = New System.Drawing.Size(97, 20)
        Me.已核准的營運成本收支單_rb.TabIndex = 1791
        Me.已核准的營運成本收支單_rb.TabStop = True
        Me.已核准的營運成本收支單_rb.Text = "已儲存之公函"
        Me.已核准的營運成本收支單_rb.UseVisualStyleBackColor = True
        '
        '作廢的營運成本收支單_rb
        '
        Me.作廢的營運成本收支單_rb.AutoSize = True
        Me.作廢的營運成本收支單_rb.Location = New System.Drawing.Point(126, 6)
        Me.作廢的營運成本收支單_rb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.作廢的營運成本收支單_rb.Name = "作廢的營運成本收支單_rb"
        Me.作廢的營運成本收支單_rb.Size = New System.Drawing.Size(97, 20)
        Me.作廢的營運成本收支單_rb.TabIndex = 1790
        Me.作廢的營運成本收支單_rb.TabStop = True
        Me.作廢的營運成本收支單_rb.Text = "已作廢之公函"
        Me.作廢的營運成本收支單_rb.UseVisualStyleBackColor = True
        '
        '公司名稱
        '
        Me.公司名稱.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.公司名稱.Location = New System.Drawing.Point(182, 116)
        Me.公司名稱.Margin = New System.Windows.Forms.Padding(4)
        Me.公司名稱.Multiline = True
        Me.公司名稱.Name = "公司名稱"
        Me.公司名稱.Size = New System.Drawing.Size(81, 20)
        Me.公司名稱.TabIndex = 1792
        Me.公司名稱.Visible = False
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(780, 2)
        Me.檔案名稱_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(227, 23)
        Me.檔案名稱_tb.TabIndex = 1794
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(719, 5)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 16)
        Me.Label8.TabIndex = 1793
        Me.Label8.Text = "檔案名稱"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(418, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(315, 16)
        Me.Label14.TabIndex = 1795
        Me.Label14.Text = "※如果列印後最後幾個字沒有顯示出來請增加一行空白行※"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(391, 559)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 16)
        Me.Label11.TabIndex = 1796
        Me.Label11.Text = "※按照順序，請勿跳格※"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "系統說明"
        '
        '作廢_bt
        '
        Me.作廢_bt.BackgroundImage = My.Resources.Resources.Close
        Me.作廢_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.作廢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.作廢_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.作廢_bt.Location = New System.Drawing.Point(1242, 5)
        Me.作廢_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.作廢_bt.Name = "作廢_bt"
        Me.作廢_bt.Size = New System.Drawing.Size(45, 45)
        Me.作廢_bt.TabIndex = 1751
        Me.作廢_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        Me.刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(1142, 5)
        Me.刪除_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(45, 45)
        Me.刪除_bt.TabIndex = 1750
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '儲存_bt
        '
        Me.儲存_bt.BackgroundImage = My.Resources.Resources.SAVER
        Me.儲存_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.儲存_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.儲存_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.儲存_bt.Location = New System.Drawing.Point(1192, 5)
        Me.儲存_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.儲存_bt.Name = "儲存_bt"
        Me.儲存_bt.Size = New System.Drawing.Size(45, 45)
        Me.儲存_bt.TabIndex = 1749
        Me.儲存_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.BackgroundImage = My.Resources.Resources.add_2
        Me.新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(1092, 5)
        Me.新增_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(45, 45)
        Me.新增_bt.TabIndex = 1748
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '列印_bt
        '
        Me.列印_bt.BackgroundImage = My.Resources.Resources.print
        Me.列印_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.列印_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.列印_bt.ForeColor = System.Drawing.Color.Red
        Me.列印_bt.Location = New System.Drawing.Point(1292, 5)
        Me.列印_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.列印_bt.Name = "列印_bt"
        Me.列印_bt.Size = New System.Drawing.Size(45, 45)
        Me.列印_bt.TabIndex = 1747
        Me.列印_bt.UseVisualStyleBackColor = True
        '
        '查詢_tb
        '
        Me.查詢_tb.BackgroundImage = My.Resources.Resources.Search
        Me.查詢_tb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.查詢_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.查詢_tb.ForeColor = System.Drawing.Color.Red
        Me.查詢_tb.Location = New System.Drawing.Point(230, 3)
        Me.查詢_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(30, 30)
        Me.查詢_tb.TabIndex = 1797
        Me.查詢_tb.UseVisualStyleBackColor = True
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.AutoSize = True
        Me.字體大小調整_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.字體大小調整_lb.ForeColor = System.Drawing.Color.Brown
        Me.字體大小調整_lb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.字體大小調整_lb.Location = New System.Drawing.Point(1030, 8)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(55, 16)
        Me.字體大小調整_lb.TabIndex = 1799
        Me.字體大小調整_lb.Text = "字體調整"
        Me.字體大小調整_lb.Visible = False
        '
        '字體_NUD
        '
        Me.字體_NUD.DecimalPlaces = 1
        Me.字體_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.字體_NUD.Location = New System.Drawing.Point(1033, 28)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(52, 23)
        Me.字體_NUD.TabIndex = 1798
        Me.字體_NUD.Value = New Decimal(New Integer() {12, 0, 0, 0})
        Me.字體_NUD.Visible = False
        '
        '開單人_tb
        '
        Me.開單人_tb.Location = New System.Drawing.Point(780, 28)
        Me.開單人_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.開單人_tb.Name = "開單人_tb"
        Me.開單人_tb.ReadOnly = True
        Me.開單人_tb.Size = New System.Drawing.Size(227, 23)
        Me.開單人_tb.TabIndex = 1801
        Me.開單人_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(731, 33)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 16)
        Me.Label13.TabIndex = 1800
        Me.Label13.Text = "開單人"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '說明_rtb
        '
        Me.說明_rtb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.說明_rtb.Location = New System.Drawing.Point(874, 71)
        Me.說明_rtb.Name = "說明_rtb"
        Me.說明_rtb.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.說明_rtb.Size = New System.Drawing.Size(463, 502)
        Me.說明_rtb.TabIndex = 1802
        Me.說明_rtb.Text = ""
        '
        '標題_tb
        '
        Me.標題_tb.Location = New System.Drawing.Point(428, 28)
        Me.標題_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.標題_tb.Name = "標題_tb"
        Me.標題_tb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.標題_tb.Size = New System.Drawing.Size(281, 23)
        Me.標題_tb.TabIndex = 1804
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(389, 33)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 16)
        Me.Label15.TabIndex = 1803
        Me.Label15.Text = "標題"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '簽呈
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1349, 650)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.標題_tb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.說明_rtb)
        Me.Controls.Add(Me.開單人_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.字體大小調整_lb)
        Me.Controls.Add(Me.字體_NUD)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.檔案名稱_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.公司名稱)
        Me.Controls.Add(Me.已核准的營運成本收支單_rb)
        Me.Controls.Add(Me.作廢的營運成本收支單_rb)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.擬辦_tb)
        Me.Controls.Add(Me.說明_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.主旨_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.單號_tb)
        Me.Controls.Add(Me.選擇日期_dtp)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.作廢_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.儲存_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.列印_bt)
        Me.Controls.Add(Me.控制表_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "簽呈"
        Me.Text = "簽呈"
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
