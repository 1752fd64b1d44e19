Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 公告
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序 
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.公司名稱 = New System.Windows.Forms.TextBox()
        Me.已核准的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.作廢的營運成本收支單_rb = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.擬辦_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.說明_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.主旨_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.選擇日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.查詢_tb = New System.Windows.Forms.Button()
        Me.作廢_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.儲存_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.列印_bt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.開單人_tb = New System.Windows.Forms.TextBox()
        Me.隱藏最後排日期_cb = New System.Windows.Forms.CheckBox()
        Me.說明_rtb = New System.Windows.Forms.RichTextBox()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '字體_NUD
        '
        Me.字體_NUD.DecimalPlaces = 1
        Me.字體_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.字體_NUD.Location = New System.Drawing.Point(288, 34)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(52, 23)
        Me.字體_NUD.TabIndex = 1838
        Me.字體_NUD.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "系統說明"
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.AutoSize = True
        Me.字體大小調整_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.字體大小調整_lb.ForeColor = System.Drawing.Color.Brown
        Me.字體大小調整_lb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.字體大小調整_lb.Location = New System.Drawing.Point(224, 37)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(55, 16)
        Me.字體大小調整_lb.TabIndex = 1839
        Me.字體大小調整_lb.Text = "字體調整"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(4, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 16)
        Me.Label11.TabIndex = 1836
        Me.Label11.Text = "※按照順序，請勿跳格※"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(422, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(315, 16)
        Me.Label14.TabIndex = 1835
        Me.Label14.Text = "※如果列印後最後幾個字沒有顯示出來請增加一行空白行※"
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(710, 5)
        Me.檔案名稱_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(368, 23)
        Me.檔案名稱_tb.TabIndex = 1834
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(646, 8)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 16)
        Me.Label8.TabIndex = 1833
        Me.Label8.Text = "檔案名稱"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '公司名稱
        '
        Me.公司名稱.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.公司名稱.Location = New System.Drawing.Point(176, 123)
        Me.公司名稱.Margin = New System.Windows.Forms.Padding(4)
        Me.公司名稱.Multiline = True
        Me.公司名稱.Name = "公司名稱"
        Me.公司名稱.Size = New System.Drawing.Size(81, 20)
        Me.公司名稱.TabIndex = 1832
        Me.公司名稱.Visible = False
        '
        '已核准的營運成本收支單_rb
        '
        Me.已核准的營運成本收支單_rb.AutoSize = True
        Me.已核准的營運成本收支單_rb.Location = New System.Drawing.Point(7, 35)
        Me.已核准的營運成本收支單_rb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.已核准的營運成本收支單_rb.Name = "已核准的營運成本收支單_rb"
        Me.已核准的營運成本收支單_rb.Size = New System.Drawing.Size(97, 20)
        Me.已核准的營運成本收支單_rb.TabIndex = 1831
        Me.已核准的營運成本收支單_rb.TabStop = True
        Me.已核准的營運成本收支單_rb.Text = "已儲存之公告"
        Me.已核准的營運成本收支單_rb.UseVisualStyleBackColor = True
        '
        '作廢的營運成本收支單_rb
        '
        Me.作廢的營運成本收支單_rb.AutoSize = True
        Me.作廢的營運成本收支單_rb.Location = New System.Drawing.Point(111, 35)
        Me.作廢的營運成本收支單_rb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.作廢的營運成本收支單_rb.Name = "作廢的營運成本收支單_rb"
        Me.作廢的營運成本收支單_rb.Size = New System.Drawing.Size(97, 20)
        Me.作廢的營運成本收支單_rb.TabIndex = 1830
        Me.作廢的營運成本收支單_rb.TabStop = True
        Me.作廢的營運成本收支單_rb.Text = "已作廢之公告"
        Me.作廢的營運成本收支單_rb.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(3, 196)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox2.TabIndex = 1829
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(127, 151)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox3.TabIndex = 1828
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(127, 196)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox4.TabIndex = 1827
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(254, 151)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox5.TabIndex = 1826
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(254, 196)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox6.TabIndex = 1825
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(381, 151)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox7.TabIndex = 1824
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(3, 151)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox1.TabIndex = 1823
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(378, 132)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 1822
        Me.Label7.Text = "敬會五"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(255, 178)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 16)
        Me.Label6.TabIndex = 1821
        Me.Label6.Text = "敬會四"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(255, 132)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 1820
        Me.Label5.Text = "敬會三"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 178)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 1819
        Me.Label4.Text = "敬陳二"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(124, 132)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 1818
        Me.Label3.Text = "敬會一"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(124, 178)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 1817
        Me.Label2.Text = "敬會二"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 132)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 1816
        Me.Label1.Text = "敬陳一"
        '
        '擬辦_tb
        '
        Me.擬辦_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.擬辦_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.擬辦_tb.Location = New System.Drawing.Point(11, 25)
        Me.擬辦_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.擬辦_tb.Multiline = True
        Me.擬辦_tb.Name = "擬辦_tb"
        Me.擬辦_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.擬辦_tb.Size = New System.Drawing.Size(814, 87)
        Me.擬辦_tb.TabIndex = 1814
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(4, 5)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 16)
        Me.Label12.TabIndex = 1815
        Me.Label12.Text = "擬辦"
        '
        '說明_tb
        '
        Me.說明_tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.說明_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.說明_tb.Location = New System.Drawing.Point(525, 136)
        Me.說明_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.說明_tb.Multiline = True
        Me.說明_tb.Name = "說明_tb"
        Me.說明_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.說明_tb.Size = New System.Drawing.Size(300, 84)
        Me.說明_tb.TabIndex = 1812
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(865, 41)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 1813
        Me.Label10.Text = "說明"
        '
        '主旨_tb
        '
        Me.主旨_tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.主旨_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.主旨_tb.Location = New System.Drawing.Point(386, 61)
        Me.主旨_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.主旨_tb.Multiline = True
        Me.主旨_tb.Name = "主旨_tb"
        Me.主旨_tb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.主旨_tb.Size = New System.Drawing.Size(475, 583)
        Me.主旨_tb.TabIndex = 1810
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(383, 41)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 16)
        Me.Label9.TabIndex = 1811
        Me.Label9.Text = "主旨"
        '
        '單號_tb
        '
        Me.單號_tb.Location = New System.Drawing.Point(44, 5)
        Me.單號_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.ReadOnly = True
        Me.單號_tb.Size = New System.Drawing.Size(146, 23)
        Me.單號_tb.TabIndex = 1809
        Me.單號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '選擇日期_dtp
        '
        Me.選擇日期_dtp.Location = New System.Drawing.Point(505, 5)
        Me.選擇日期_dtp.Name = "選擇日期_dtp"
        Me.選擇日期_dtp.Size = New System.Drawing.Size(134, 23)
        Me.選擇日期_dtp.TabIndex = 1808
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(442, 8)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 16)
        Me.Label29.TabIndex = 1807
        Me.Label29.Text = "公告日期"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label0.Location = New System.Drawing.Point(4, 8)
        Me.Label0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(31, 16)
        Me.Label0.TabIndex = 1806
        Me.Label0.Text = "單號"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.控制表_dgv.Location = New System.Drawing.Point(7, 61)
        Me.控制表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.ReadOnly = True
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.Size = New System.Drawing.Size(371, 583)
        Me.控制表_dgv.TabIndex = 1800
        '
        '查詢_tb
        '
        Me.查詢_tb.BackgroundImage = My.Resources.Resources.Search
        Me.查詢_tb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.查詢_tb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.查詢_tb.ForeColor = System.Drawing.Color.Red
        Me.查詢_tb.Location = New System.Drawing.Point(198, 4)
        Me.查詢_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(30, 25)
        Me.查詢_tb.TabIndex = 1837
        Me.查詢_tb.UseVisualStyleBackColor = True
        '
        '作廢_bt
        '
        Me.作廢_bt.BackgroundImage = My.Resources.Resources.Close
        Me.作廢_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.作廢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.作廢_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.作廢_bt.Location = New System.Drawing.Point(1236, 12)
        Me.作廢_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.作廢_bt.Name = "作廢_bt"
        Me.作廢_bt.Size = New System.Drawing.Size(45, 45)
        Me.作廢_bt.TabIndex = 1805
        Me.作廢_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.BackgroundImage = My.Resources.Resources.GarbageEmpty
        Me.刪除_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(1136, 12)
        Me.刪除_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(45, 45)
        Me.刪除_bt.TabIndex = 1804
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '儲存_bt
        '
        Me.儲存_bt.BackgroundImage = My.Resources.Resources.SAVER
        Me.儲存_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.儲存_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.儲存_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.儲存_bt.Location = New System.Drawing.Point(1186, 12)
        Me.儲存_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.儲存_bt.Name = "儲存_bt"
        Me.儲存_bt.Size = New System.Drawing.Size(45, 45)
        Me.儲存_bt.TabIndex = 1803
        Me.儲存_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.BackgroundImage = My.Resources.Resources.add_2
        Me.新增_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(1086, 12)
        Me.新增_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(45, 45)
        Me.新增_bt.TabIndex = 1802
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '列印_bt
        '
        Me.列印_bt.BackgroundImage = My.Resources.Resources.print
        Me.列印_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.列印_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.列印_bt.ForeColor = System.Drawing.Color.Red
        Me.列印_bt.Location = New System.Drawing.Point(1286, 12)
        Me.列印_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.列印_bt.Name = "列印_bt"
        Me.列印_bt.Size = New System.Drawing.Size(45, 45)
        Me.列印_bt.TabIndex = 1801
        Me.列印_bt.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.擬辦_tb)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBox7)
        Me.Panel1.Controls.Add(Me.ComboBox6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.說明_tb)
        Me.Panel1.Controls.Add(Me.ComboBox5)
        Me.Panel1.Controls.Add(Me.ComboBox4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(443, 285)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(838, 241)
        Me.Panel1.TabIndex = 1840
        Me.Panel1.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(236, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 16)
        Me.Label13.TabIndex = 1841
        Me.Label13.Text = "開單人"
        '
        '開單人_tb
        '
        Me.開單人_tb.Location = New System.Drawing.Point(288, 5)
        Me.開單人_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.開單人_tb.Name = "開單人_tb"
        Me.開單人_tb.ReadOnly = True
        Me.開單人_tb.Size = New System.Drawing.Size(146, 23)
        Me.開單人_tb.TabIndex = 1842
        Me.開單人_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '隱藏最後排日期_cb
        '
        Me.隱藏最後排日期_cb.AutoSize = True
        Me.隱藏最後排日期_cb.Checked = True
        Me.隱藏最後排日期_cb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.隱藏最後排日期_cb.Location = New System.Drawing.Point(968, 37)
        Me.隱藏最後排日期_cb.Name = "隱藏最後排日期_cb"
        Me.隱藏最後排日期_cb.Size = New System.Drawing.Size(98, 20)
        Me.隱藏最後排日期_cb.TabIndex = 1871
        Me.隱藏最後排日期_cb.Text = "顯示頁尾日期"
        Me.隱藏最後排日期_cb.UseVisualStyleBackColor = True
        '
        '說明_rtb
        '
        Me.說明_rtb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.說明_rtb.Location = New System.Drawing.Point(868, 60)
        Me.說明_rtb.Name = "說明_rtb"
        Me.說明_rtb.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.說明_rtb.Size = New System.Drawing.Size(463, 584)
        Me.說明_rtb.TabIndex = 1872
        Me.說明_rtb.Text = ""
        '
        '公告
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1349, 650)
        Me.Controls.Add(Me.主旨_tb)
        Me.Controls.Add(Me.說明_rtb)
        Me.Controls.Add(Me.隱藏最後排日期_cb)
        Me.Controls.Add(Me.開單人_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.字體_NUD)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.字體大小調整_lb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.檔案名稱_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.公司名稱)
        Me.Controls.Add(Me.已核准的營運成本收支單_rb)
        Me.Controls.Add(Me.作廢的營運成本收支單_rb)
        Me.Controls.Add(Me.Label10)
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
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "公告"
        Me.Text = "公告"
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 查詢_tb As Button
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents 檔案名稱_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 公司名稱 As TextBox
    Friend WithEvents 已核准的營運成本收支單_rb As RadioButton
    Friend WithEvents 作廢的營運成本收支單_rb As RadioButton
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents 擬辦_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 說明_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 主旨_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 選擇日期_dtp As DateTimePicker
    Friend WithEvents Label29 As Label
    Friend WithEvents Label0 As Label
    Friend WithEvents 作廢_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 儲存_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents 開單人_tb As TextBox
    Friend WithEvents 隱藏最後排日期_cb As CheckBox
    Friend WithEvents 說明_rtb As RichTextBox
End Class
End Namespace
