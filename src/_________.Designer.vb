Namespace RALSATEC
Partial Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    'Windows Form 設計工具需要使用到這個部分。
    '不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        彙總匯率_ch = New CheckBox()
        簽名圖_pb = New PictureBox()
        日期彙總_dgv = New DataGridView()
        單據彙總_dgv = New DataGridView()
        非稅_ch = New CheckBox()
        含稅_ch = New CheckBox()
        全部_ch = New CheckBox()
        字體大小調整_lb = New Label()
        字體_NUD = New NumericUpDown()
        下個月_bt = New Button()
        上個月_bt = New Button()
        中間日期_dtp = New DateTimePicker()
        Label2 = New Label()
        人民幣零用金_tb = New TextBox()
        人民幣零用金_ = New Label()
        人民幣支票_tb = New TextBox()
        人民幣現金餘額_tb = New TextBox()
        Label13 = New Label()
        人民幣支出_tb = New TextBox()
        Label16 = New Label()
        人民幣現金_tb = New TextBox()
        Label17 = New Label()
        圖片編碼_tb = New TextBox()
        驗證碼_tb = New TextBox()
        Label20 = New Label()
        Label19 = New Label()
        彙總_rb = New RadioButton()
        明細_rb = New RadioButton()
        Label14 = New Label()
        台幣零用金_tb = New TextBox()
        Label15 = New Label()
        台幣支票_tb = New TextBox()
        台幣現金餘額_tb = New TextBox()
        Label9 = New Label()
        台幣支出_tb = New TextBox()
        Label11 = New Label()
        當月_bt = New Button()
        當日_bt = New Button()
        結束日期_dtp = New DateTimePicker()
        開始日期_dtp = New DateTimePicker()
        台幣現金_tb = New TextBox()
        Label10 = New Label()
        支付單列印成EXCEL = New Button()
        Label8 = New Label()
        Label7 = New Label()
        審核日期_dtp = New DateTimePicker()
        申請日期_dtp = New DateTimePicker()
        Label5 = New Label()
        審核人_tb = New TextBox()
        收支單號_tb = New TextBox()
        Label1 = New Label()
        Label3 = New Label()
        財務彙總_dgv = New DataGridView()
        明細_dgv = New DataGridView()
        Label4 = New Label()
        一般月_ch = New CheckBox()
        財務彙總_天_dgv = New DataGridView()
        重新讀取ToolStripMenuItem = New ToolStripMenuItem()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        申請人_tb = New TextBox()
        日期浮動_cb = New CheckBox()
        會計月_ch = New CheckBox()
        Panel1 = New Panel()
        公司名稱 = New TextBox()
        公司編號_cb = New ComboBox()
        公司編號_lb = New Label()
        ToolTip1 = New ToolTip(components)
        憑證張數_tb = New TextBox()
        Label6 = New Label()
        顯示單據_cb = New CheckBox()
        CType(簽名圖_pb, ComponentModel.ISupportInitialize).BeginInit()
        CType(日期彙總_dgv, ComponentModel.ISupportInitialize).BeginInit()
        CType(單據彙總_dgv, ComponentModel.ISupportInitialize).BeginInit()
        CType(字體_NUD, ComponentModel.ISupportInitialize).BeginInit()
        CType(財務彙總_dgv, ComponentModel.ISupportInitialize).BeginInit()
        CType(明細_dgv, ComponentModel.ISupportInitialize).BeginInit()
        CType(財務彙總_天_dgv, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 彙總匯率_ch
        彙總匯率_ch.AutoSize = True
        彙總匯率_ch.Location = New Point(57, 74)
        彙總匯率_ch.Name = "彙總匯率_ch"
        彙總匯率_ch.Size = New Size(50, 20)
        彙總匯率_ch.TabIndex = 1561
        彙總匯率_ch.Text = "匯率"
        彙總匯率_ch.UseVisualStyleBackColor = True
        ' 簽名圖_pb
        簽名圖_pb.BackgroundImageLayout = ImageLayout.Stretch
        簽名圖_pb.BorderStyle = BorderStyle.Fixed3D
        簽名圖_pb.Location = New Point(8, 18)
        簽名圖_pb.Margin = New Padding(3, 4, 3, 4)
        簽名圖_pb.Name = "簽名圖_pb"
        簽名圖_pb.Size = New Size(129, 47)
        簽名圖_pb.TabIndex = 1534
        簽名圖_pb.TabStop = False
        ' 日期彙總_dgv
        日期彙總_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        日期彙總_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        日期彙總_dgv.BackgroundColor = Color.White
        日期彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        日期彙總_dgv.Location = New Point(2, 78)
        日期彙總_dgv.Name = "日期彙總_dgv"
        日期彙總_dgv.RowHeadersWidth = 5
        日期彙總_dgv.RowTemplate.Height = 24
        日期彙總_dgv.Size = New Size(91, 550)
        日期彙總_dgv.TabIndex = 1560
        ' 單據彙總_dgv
        單據彙總_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        單據彙總_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        單據彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        單據彙總_dgv.Location = New Point(451, 240)
        單據彙總_dgv.Name = "單據彙總_dgv"
        單據彙總_dgv.RowHeadersWidth = 5
        單據彙總_dgv.RowTemplate.Height = 24
        單據彙總_dgv.Size = New Size(172, 218)
        單據彙總_dgv.TabIndex = 1504
        單據彙總_dgv.Visible = False
        ' 非稅_ch
        非稅_ch.AutoSize = True
        非稅_ch.Location = New Point(1283, 54)
        非稅_ch.Name = "非稅_ch"
        非稅_ch.Size = New Size(50, 20)
        非稅_ch.TabIndex = 1559
        非稅_ch.Text = "非稅"
        非稅_ch.UseVisualStyleBackColor = True
        ' 含稅_ch
        含稅_ch.AutoSize = True
        含稅_ch.Location = New Point(1283, 28)
        含稅_ch.Name = "含稅_ch"
        含稅_ch.Size = New Size(50, 20)
        含稅_ch.TabIndex = 1558
        含稅_ch.Text = "含稅"
        含稅_ch.UseVisualStyleBackColor = True
        ' 全部_ch
        全部_ch.AutoSize = True
        全部_ch.Checked = True
        全部_ch.CheckState = CheckState.Checked
        全部_ch.Location = New Point(1283, 4)
        全部_ch.Name = "全部_ch"
        全部_ch.Size = New Size(50, 20)
        全部_ch.TabIndex = 1557
        全部_ch.Text = "全部"
        全部_ch.UseVisualStyleBackColor = True
        ' 字體大小調整_lb
        字體大小調整_lb.AutoSize = True
        字體大小調整_lb.Font = New Font("微軟正黑體", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(136))
        字體大小調整_lb.ForeColor = Color.Brown
        字體大小調整_lb.ImeMode = ImeMode.NoControl
        字體大小調整_lb.Location = New Point(124, 104)
        字體大小調整_lb.Name = "字體大小調整_lb"
        字體大小調整_lb.Size = New Size(34, 17)
        字體大小調整_lb.TabIndex = 1556
        字體大小調整_lb.Text = "字體"
        ' 字體_NUD
        字體_NUD.DecimalPlaces = 1
        字體_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        字體_NUD.Location = New Point(158, 101)
        字體_NUD.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        字體_NUD.Name = "字體_NUD"
        字體_NUD.Size = New Size(42, 23)
        字體_NUD.TabIndex = 1555
        字體_NUD.Value = New Decimal(New Integer() {77, 0, 0, 65536})
        ' 下個月_bt
        下個月_bt.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        下個月_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        下個月_bt.Location = New Point(236, 52)
        下個月_bt.Name = "下個月_bt"
        下個月_bt.Size = New Size(57, 23)
        下個月_bt.TabIndex = 1551
        下個月_bt.Text = "下個月"
        下個月_bt.UseVisualStyleBackColor = True
        ' 上個月_bt
        上個月_bt.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        上個月_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        上個月_bt.Location = New Point(178, 52)
        上個月_bt.Name = "上個月_bt"
        上個月_bt.Size = New Size(57, 23)
        上個月_bt.TabIndex = 1550
        上個月_bt.Text = "上個月"
        上個月_bt.UseVisualStyleBackColor = True
        ' 中間日期_dtp
        中間日期_dtp.DropDownAlign = LeftRightAlignment.Right
        中間日期_dtp.Format = DateTimePickerFormat.[Short]
        中間日期_dtp.Location = New Point(8, 72)
        中間日期_dtp.Name = "中間日期_dtp"
        中間日期_dtp.Size = New Size(43, 23)
        中間日期_dtp.TabIndex = 1549
        中間日期_dtp.Visible = False
        ' Label2
        Label2.AutoSize = True
        Label2.ForeColor = Color.Red
        Label2.Location = New Point(176, 129)
        Label2.Name = "Label2"
        Label2.Size = New Size(31, 16)
        Label2.TabIndex = 1547
        Label2.Text = "支票"
        ' 人民幣零用金_tb
        人民幣零用金_tb.ForeColor = Color.Red
        人民幣零用金_tb.Location = New Point(89, 126)
        人民幣零用金_tb.Margin = New Padding(3, 4, 3, 4)
        人民幣零用金_tb.Name = "人民幣零用金_tb"
        人民幣零用金_tb.Size = New Size(85, 23)
        人民幣零用金_tb.TabIndex = 1546
        人民幣零用金_tb.TextAlign = HorizontalAlignment.Center
        ' 人民幣零用金_
        人民幣零用金_.AutoSize = True
        人民幣零用金_.ForeColor = Color.Red
        人民幣零用金_.Location = New Point(5, 130)
        人民幣零用金_.Name = "人民幣零用金_"
        人民幣零用金_.Size = New Size(84, 16)
        人民幣零用金_.TabIndex = 1545
        人民幣零用金_.Text = "人民幣-零用金"
        ' 人民幣支票_tb
        人民幣支票_tb.ForeColor = Color.Red
        人民幣支票_tb.Location = New Point(208, 126)
        人民幣支票_tb.Margin = New Padding(3, 4, 3, 4)
        人民幣支票_tb.Name = "人民幣支票_tb"
        人民幣支票_tb.Size = New Size(85, 23)
        人民幣支票_tb.TabIndex = 1548
        人民幣支票_tb.TextAlign = HorizontalAlignment.Center
        ' 人民幣現金餘額_tb
        人民幣現金餘額_tb.ForeColor = Color.Red
        人民幣現金餘額_tb.Location = New Point(180, 187)
        人民幣現金餘額_tb.Margin = New Padding(3, 4, 3, 4)
        人民幣現金餘額_tb.Name = "人民幣現金餘額_tb"
        人民幣現金餘額_tb.Size = New Size(113, 23)
        人民幣現金餘額_tb.TabIndex = 1544
        人民幣現金餘額_tb.TextAlign = HorizontalAlignment.Center
        ' Label13
        Label13.AutoSize = True
        Label13.ForeColor = Color.Red
        Label13.Location = New Point(148, 191)
        Label13.Name = "Label13"
        Label13.Size = New Size(31, 16)
        Label13.TabIndex = 1543
        Label13.Text = "總和"
        ' 人民幣支出_tb
        人民幣支出_tb.ForeColor = Color.Red
        人民幣支出_tb.Location = New Point(206, 156)
        人民幣支出_tb.Margin = New Padding(3, 4, 3, 4)
        人民幣支出_tb.Name = "人民幣支出_tb"
        人民幣支出_tb.Size = New Size(85, 23)
        人民幣支出_tb.TabIndex = 1542
        人民幣支出_tb.TextAlign = HorizontalAlignment.Center
        ' Label16
        Label16.AutoSize = True
        Label16.ForeColor = Color.Red
        Label16.Location = New Point(175, 159)
        Label16.Name = "Label16"
        Label16.Size = New Size(31, 16)
        Label16.TabIndex = 1541
        Label16.Text = "支出"
        ' 人民幣現金_tb
        人民幣現金_tb.ForeColor = Color.Red
        人民幣現金_tb.Location = New Point(89, 156)
        人民幣現金_tb.Name = "人民幣現金_tb"
        人民幣現金_tb.Size = New Size(85, 23)
        人民幣現金_tb.TabIndex = 1540
        人民幣現金_tb.TextAlign = HorizontalAlignment.Center
        ' Label17
        Label17.AutoSize = True
        Label17.ForeColor = Color.Red
        Label17.Location = New Point(57, 159)
        Label17.Name = "Label17"
        Label17.Size = New Size(31, 16)
        Label17.TabIndex = 1539
        Label17.Text = "收入"
        ' 圖片編碼_tb
        圖片編碼_tb.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        圖片編碼_tb.Font = New Font("微軟正黑體", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        圖片編碼_tb.ForeColor = Color.Blue
        圖片編碼_tb.Location = New Point(164, 42)
        圖片編碼_tb.Name = "圖片編碼_tb"
        圖片編碼_tb.Size = New Size(153, 22)
        圖片編碼_tb.TabIndex = 1538
        圖片編碼_tb.TextAlign = HorizontalAlignment.Center
        ' 驗證碼_tb
        驗證碼_tb.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        驗證碼_tb.Font = New Font("微軟正黑體", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        驗證碼_tb.ForeColor = Color.Blue
        驗證碼_tb.Location = New Point(164, 17)
        驗證碼_tb.Name = "驗證碼_tb"
        驗證碼_tb.Size = New Size(153, 22)
        驗證碼_tb.TabIndex = 1537
        驗證碼_tb.TextAlign = HorizontalAlignment.Center
        ' Label20
        Label20.AutoSize = True
        Label20.ForeColor = Color.Blue
        Label20.Location = New Point(136, 45)
        Label20.Name = "Label20"
        Label20.Size = New Size(31, 16)
        Label20.TabIndex = 1536
        Label20.Text = "編碼"
        ' Label19
        Label19.AutoSize = True
        Label19.ForeColor = Color.Blue
        Label19.Location = New Point(136, 20)
        Label19.Name = "Label19"
        Label19.Size = New Size(31, 16)
        Label19.TabIndex = 1535
        Label19.Text = "驗證"
        ' 彙總_rb
        彙總_rb.AutoSize = True
        彙總_rb.Location = New Point(355, 53)
        彙總_rb.Name = "彙總_rb"
        彙總_rb.Size = New Size(49, 20)
        彙總_rb.TabIndex = 1533
        彙總_rb.TabStop = True
        彙總_rb.Text = "彙總"
        彙總_rb.UseVisualStyleBackColor = True
        ' 明細_rb
        明細_rb.AutoSize = True
        明細_rb.Location = New Point(299, 54)
        明細_rb.Name = "明細_rb"
        明細_rb.Size = New Size(49, 20)
        明細_rb.TabIndex = 1532
        明細_rb.TabStop = True
        明細_rb.Text = "明細"
        明細_rb.UseVisualStyleBackColor = True
        ' Label14
        Label14.AutoSize = True
        Label14.ForeColor = Color.Green
        Label14.Location = New Point(208, 223)
        Label14.Name = "Label14"
        Label14.Size = New Size(31, 16)
        Label14.TabIndex = 1530
        Label14.Text = "支票"
        ' 台幣零用金_tb
        台幣零用金_tb.ForeColor = Color.Green
        台幣零用金_tb.Location = New Point(117, 218)
        台幣零用金_tb.Margin = New Padding(3, 4, 3, 4)
        台幣零用金_tb.Name = "台幣零用金_tb"
        台幣零用金_tb.Size = New Size(85, 23)
        台幣零用金_tb.TabIndex = 1529
        台幣零用金_tb.TextAlign = HorizontalAlignment.Center
        ' Label15
        Label15.AutoSize = True
        Label15.ForeColor = Color.Green
        Label15.Location = New Point(10, 220)
        Label15.Name = "Label15"
        Label15.Size = New Size(78, 16)
        Label15.TabIndex = 1528
        Label15.Text = "台幣 - 零用金"
        ' 台幣支票_tb
        台幣支票_tb.ForeColor = Color.Green
        台幣支票_tb.Location = New Point(246, 220)
        台幣支票_tb.Margin = New Padding(3, 4, 3, 4)
        台幣支票_tb.Name = "台幣支票_tb"
        台幣支票_tb.Size = New Size(85, 23)
        台幣支票_tb.TabIndex = 1531
        台幣支票_tb.TextAlign = HorizontalAlignment.Center
        ' 台幣現金餘額_tb
        台幣現金餘額_tb.ForeColor = Color.Green
        台幣現金餘額_tb.Location = New Point(795, 29)
        台幣現金餘額_tb.Margin = New Padding(3, 4, 3, 4)
        台幣現金餘額_tb.Name = "台幣現金餘額_tb"
        台幣現金餘額_tb.Size = New Size(180, 23)
        台幣現金餘額_tb.TabIndex = 1527
        台幣現金餘額_tb.TextAlign = HorizontalAlignment.Center
        ' Label9
        Label9.AutoSize = True
        Label9.ForeColor = Color.Green
        Label9.Location = New Point(758, 31)
        Label9.Name = "Label9"
        Label9.Size = New Size(31, 16)
        Label9.TabIndex = 1526
        Label9.Text = "總和"
        ' 台幣支出_tb
        台幣支出_tb.ForeColor = Color.Green
        台幣支出_tb.Location = New Point(550, 29)
        台幣支出_tb.Margin = New Padding(3, 4, 3, 4)
        台幣支出_tb.Name = "台幣支出_tb"
        台幣支出_tb.Size = New Size(202, 23)
        台幣支出_tb.TabIndex = 1525
        台幣支出_tb.TextAlign = HorizontalAlignment.Center
        ' Label11
        Label11.AutoSize = True
        Label11.ForeColor = Color.Green
        Label11.Location = New Point(513, 29)
        Label11.Name = "Label11"
        Label11.Size = New Size(31, 16)
        Label11.TabIndex = 1524
        Label11.Text = "支出"
        ' 當月_bt
        當月_bt.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        當月_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        當月_bt.Location = New Point(248, 25)
        當月_bt.Name = "當月_bt"
        當月_bt.Size = New Size(45, 25)
        當月_bt.TabIndex = 1523
        當月_bt.Text = "當月"
        當月_bt.UseVisualStyleBackColor = True
        ' 當日_bt
        當日_bt.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        當日_bt.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        當日_bt.Location = New Point(203, 25)
        當日_bt.Name = "當日_bt"
        當日_bt.Size = New Size(45, 25)
        當日_bt.TabIndex = 1522
        當日_bt.Text = "當日"
        當日_bt.UseVisualStyleBackColor = True
        ' 結束日期_dtp
        結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        結束日期_dtp.Format = DateTimePickerFormat.Custom
        結束日期_dtp.Location = New Point(111, 26)
        結束日期_dtp.Name = "結束日期_dtp"
        結束日期_dtp.Size = New Size(91, 23)
        結束日期_dtp.TabIndex = 1520
        ' 開始日期_dtp
        開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        開始日期_dtp.Format = DateTimePickerFormat.Custom
        開始日期_dtp.Location = New Point(2, 26)
        開始日期_dtp.Name = "開始日期_dtp"
        開始日期_dtp.Size = New Size(91, 23)
        開始日期_dtp.TabIndex = 1519
        ' 台幣現金_tb
        台幣現金_tb.ForeColor = Color.Green
        台幣現金_tb.Location = New Point(337, 27)
        台幣現金_tb.Name = "台幣現金_tb"
        台幣現金_tb.Size = New Size(170, 23)
        台幣現金_tb.TabIndex = 1518
        台幣現金_tb.TextAlign = HorizontalAlignment.Center
        ' Label10
        Label10.AutoSize = True
        Label10.ForeColor = Color.Green
        Label10.Location = New Point(299, 30)
        Label10.Name = "Label10"
        Label10.Size = New Size(31, 16)
        Label10.TabIndex = 1517
        Label10.Text = "收入"
        ' 支付單列印成EXCEL
        支付單列印成EXCEL.BackgroundImage = My.Resources.Resources.print
        支付單列印成EXCEL.BackgroundImageLayout = ImageLayout.Zoom
        支付單列印成EXCEL.Font = New Font("微軟正黑體", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(136))
        支付單列印成EXCEL.ForeColor = Color.Blue
        支付單列印成EXCEL.Location = New Point(1189, 2)
        支付單列印成EXCEL.Name = "支付單列印成EXCEL"
        支付單列印成EXCEL.Size = New Size(88, 73)
        支付單列印成EXCEL.TabIndex = 1516
        支付單列印成EXCEL.UseVisualStyleBackColor = True
        ' Label8
        Label8.AutoSize = True
        Label8.ForeColor = Color.Blue
        Label8.Location = New Point(1051, 4)
        Label8.Name = "Label8"
        Label8.Size = New Size(31, 16)
        Label8.TabIndex = 1515
        Label8.Text = "日期"
        ' Label7
        Label7.AutoSize = True
        Label7.ForeColor = Color.Blue
        Label7.Location = New Point(742, 4)
        Label7.Name = "Label7"
        Label7.Size = New Size(31, 16)
        Label7.TabIndex = 1514
        Label7.Text = "日期"
        ' 審核日期_dtp
        審核日期_dtp.CustomFormat = "yyyy/MM/dd"
        審核日期_dtp.Format = DateTimePickerFormat.Custom
        審核日期_dtp.Location = New Point(1084, 1)
        審核日期_dtp.Name = "審核日期_dtp"
        審核日期_dtp.Size = New Size(99, 23)
        審核日期_dtp.TabIndex = 1513
        ' 申請日期_dtp
        申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        申請日期_dtp.Format = DateTimePickerFormat.Custom
        申請日期_dtp.Location = New Point(780, 1)
        申請日期_dtp.Name = "申請日期_dtp"
        申請日期_dtp.Size = New Size(99, 23)
        申請日期_dtp.TabIndex = 1512
        ' Label5
        Label5.AutoSize = True
        Label5.ForeColor = Color.Blue
        Label5.Location = New Point(884, 4)
        Label5.Name = "Label5"
        Label5.Size = New Size(43, 16)
        Label5.TabIndex = 1511
        Label5.Text = "審核人"
        ' 審核人_tb
        審核人_tb.ForeColor = Color.Blue
        審核人_tb.Location = New Point(929, 2)
        審核人_tb.Name = "審核人_tb"
        審核人_tb.Size = New Size(116, 23)
        審核人_tb.TabIndex = 1510
        ' 收支單號_tb
        收支單號_tb.ForeColor = Color.Blue
        收支單號_tb.Location = New Point(382, 1)
        收支單號_tb.Name = "收支單號_tb"
        收支單號_tb.Size = New Size(192, 23)
        收支單號_tb.TabIndex = 1505
        ' Label1
        Label1.AutoSize = True
        Label1.ForeColor = Color.Blue
        Label1.Location = New Point(296, 5)
        Label1.Name = "Label1"
        Label1.Size = New Size(79, 16)
        Label1.TabIndex = 1506
        Label1.Text = "財務收支單號"
        ' Label3
        Label3.AutoSize = True
        Label3.ForeColor = Color.Blue
        Label3.Location = New Point(580, 5)
        Label3.Name = "Label3"
        Label3.Size = New Size(43, 16)
        Label3.TabIndex = 1508
        Label3.Text = "申請人"
        ' 財務彙總_dgv
        財務彙總_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        財務彙總_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        財務彙總_dgv.BackgroundColor = Color.White
        財務彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        財務彙總_dgv.Location = New Point(741, 78)
        財務彙總_dgv.Name = "財務彙總_dgv"
        財務彙總_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        財務彙總_dgv.RowsDefaultCellStyle = DataGridViewCellStyle1
        財務彙總_dgv.RowTemplate.Height = 24
        財務彙總_dgv.Size = New Size(592, 550)
        財務彙總_dgv.TabIndex = 1554
        ' 明細_dgv
        明細_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        明細_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        明細_dgv.BackgroundColor = Color.White
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = Color.White
        DataGridViewCellStyle2.Font = New Font("微軟正黑體", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(136))
        DataGridViewCellStyle2.ForeColor = Color.Black
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = Color.White
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[False]
        明細_dgv.DefaultCellStyle = DataGridViewCellStyle2
        明細_dgv.Location = New Point(94, 78)
        明細_dgv.Name = "明細_dgv"
        明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.[True]
        明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle3
        明細_dgv.RowTemplate.Height = 24
        明細_dgv.Size = New Size(648, 550)
        明細_dgv.TabIndex = 1509
        ' Label4
        Label4.AutoSize = True
        Label4.Location = New Point(93, 30)
        Label4.Name = "Label4"
        Label4.Size = New Size(19, 16)
        Label4.TabIndex = 1521
        Label4.Text = "到"
        ' 一般月_ch
        一般月_ch.AutoSize = True
        一般月_ch.Location = New Point(94, 54)
        一般月_ch.Name = "一般月_ch"
        一般月_ch.Size = New Size(62, 20)
        一般月_ch.TabIndex = 1553
        一般月_ch.Text = "一般月"
        一般月_ch.UseVisualStyleBackColor = True
        ' 財務彙總_天_dgv
        財務彙總_天_dgv.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        財務彙總_天_dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        財務彙總_天_dgv.BackgroundColor = Color.White
        財務彙總_天_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        財務彙總_天_dgv.Location = New Point(112, 78)
        財務彙總_天_dgv.Name = "財務彙總_天_dgv"
        財務彙總_天_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle4.WrapMode = DataGridViewTriState.[True]
        財務彙總_天_dgv.RowsDefaultCellStyle = DataGridViewCellStyle4
        財務彙總_天_dgv.RowTemplate.Height = 24
        財務彙總_天_dgv.Size = New Size(630, 550)
        財務彙總_天_dgv.TabIndex = 1562
        ' 重新讀取ToolStripMenuItem
        重新讀取ToolStripMenuItem.Name = "重新讀取ToolStripMenuItem"
        重新讀取ToolStripMenuItem.Size = New Size(122, 22)
        重新讀取ToolStripMenuItem.Text = "重新讀取"
        ' ContextMenuStrip1
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {重新讀取ToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(123, 26)
        ' 申請人_tb
        申請人_tb.ForeColor = Color.Blue
        申請人_tb.Location = New Point(630, 2)
        申請人_tb.Name = "申請人_tb"
        申請人_tb.Size = New Size(106, 23)
        申請人_tb.TabIndex = 1507
        ' 日期浮動_cb
        日期浮動_cb.AutoSize = True
        日期浮動_cb.Location = New Point(16, 3)
        日期浮動_cb.Name = "日期浮動_cb"
        日期浮動_cb.Size = New Size(74, 20)
        日期浮動_cb.TabIndex = 1563
        日期浮動_cb.Text = "日期浮動"
        日期浮動_cb.UseVisualStyleBackColor = True
        ' 會計月_ch
        會計月_ch.AutoSize = True
        會計月_ch.Checked = True
        會計月_ch.CheckState = CheckState.Checked
        會計月_ch.Location = New Point(16, 54)
        會計月_ch.Name = "會計月_ch"
        會計月_ch.Size = New Size(62, 20)
        會計月_ch.TabIndex = 1552
        會計月_ch.Text = "會計月"
        會計月_ch.UseVisualStyleBackColor = True
        ' Panel1
        Panel1.Controls.Add(公司名稱)
        Panel1.Controls.Add(簽名圖_pb)
        Panel1.Controls.Add(Label19)
        Panel1.Controls.Add(彙總匯率_ch)
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(驗證碼_tb)
        Panel1.Controls.Add(圖片編碼_tb)
        Panel1.Controls.Add(中間日期_dtp)
        Panel1.Controls.Add(字體大小調整_lb)
        Panel1.Controls.Add(字體_NUD)
        Panel1.Controls.Add(人民幣現金餘額_tb)
        Panel1.Controls.Add(Label13)
        Panel1.Controls.Add(Label15)
        Panel1.Controls.Add(Label14)
        Panel1.Controls.Add(台幣支票_tb)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(台幣零用金_tb)
        Panel1.Controls.Add(人民幣零用金_)
        Panel1.Controls.Add(人民幣支出_tb)
        Panel1.Controls.Add(人民幣零用金_tb)
        Panel1.Controls.Add(Label16)
        Panel1.Controls.Add(人民幣支票_tb)
        Panel1.Controls.Add(人民幣現金_tb)
        Panel1.Controls.Add(Label17)
        Panel1.Location = New Point(838, 200)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(345, 258)
        Panel1.TabIndex = 1564
        Panel1.Visible = False
        ' 公司名稱
        公司名稱.Location = New Point(200, 74)
        公司名稱.Margin = New Padding(4)
        公司名稱.Name = "公司名稱"
        公司名稱.ReadOnly = True
        公司名稱.RightToLeft = RightToLeft.No
        公司名稱.Size = New Size(131, 23)
        公司名稱.TabIndex = 1731
        ' 公司編號_cb
        公司編號_cb.DropDownStyle = ComboBoxStyle.Simple
        公司編號_cb.FormattingEnabled = True
        公司編號_cb.Location = New Point(155, 1)
        公司編號_cb.Name = "公司編號_cb"
        公司編號_cb.Size = New Size(138, 24)
        公司編號_cb.TabIndex = 1565
        ' 公司編號_lb
        公司編號_lb.AutoSize = True
        公司編號_lb.Location = New Point(118, 6)
        公司編號_lb.Name = "公司編號_lb"
        公司編號_lb.Size = New Size(31, 16)
        公司編號_lb.TabIndex = 1566
        公司編號_lb.Text = "帳本"
        ' ToolTip1
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.ToolTipTitle = "系統說明"
        ' 憑證張數_tb
        憑證張數_tb.ForeColor = Color.Green
        憑證張數_tb.Location = New Point(1046, 30)
        憑證張數_tb.Margin = New Padding(3, 4, 3, 4)
        憑證張數_tb.Name = "憑證張數_tb"
        憑證張數_tb.Size = New Size(137, 23)
        憑證張數_tb.TabIndex = 1568
        憑證張數_tb.TextAlign = HorizontalAlignment.Center
        ' Label6
        Label6.AutoSize = True
        Label6.ForeColor = Color.Green
        Label6.Location = New Point(986, 32)
        Label6.Name = "Label6"
        Label6.Size = New Size(55, 16)
        Label6.TabIndex = 1567
        Label6.Text = "憑證張數"
        ' 顯示單據_cb
        顯示單據_cb.AutoSize = True
        顯示單據_cb.Location = New Point(1084, 56)
        顯示單據_cb.Name = "顯示單據_cb"
        顯示單據_cb.Size = New Size(98, 20)
        顯示單據_cb.TabIndex = 1569
        顯示單據_cb.Text = "顯示單據編號"
        顯示單據_cb.UseVisualStyleBackColor = True
        ' 財務_收支單一覽表
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1336, 631)
        Controls.Add(顯示單據_cb)
        Controls.Add(憑證張數_tb)
        Controls.Add(Label6)
        Controls.Add(公司編號_lb)
        Controls.Add(公司編號_cb)
        Controls.Add(Panel1)
        Controls.Add(日期彙總_dgv)
        Controls.Add(單據彙總_dgv)
        Controls.Add(非稅_ch)
        Controls.Add(含稅_ch)
        Controls.Add(全部_ch)
        Controls.Add(下個月_bt)
        Controls.Add(上個月_bt)
        Controls.Add(彙總_rb)
        Controls.Add(明細_rb)
        Controls.Add(台幣現金餘額_tb)
        Controls.Add(Label9)
        Controls.Add(台幣支出_tb)
        Controls.Add(Label11)
        Controls.Add(當月_bt)
        Controls.Add(當日_bt)
        Controls.Add(結束日期_dtp)
        Controls.Add(開始日期_dtp)
        Controls.Add(台幣現金_tb)
        Controls.Add(Label10)
        Controls.Add(支付單列印成EXCEL)
        Controls.Add(Label8)
        Controls.Add(Label7)
        Controls.Add(審核日期_dtp)
        Controls.Add(申請日期_dtp)
        Controls.Add(Label5)
        Controls.Add(審核人_tb)
        Controls.Add(收支單號_tb)
        Controls.Add(Label1)
        Controls.Add(Label3)
        Controls.Add(財務彙總_dgv)
        Controls.Add(明細_dgv)
        Controls.Add(Label4)
        Controls.Add(一般月_ch)
        Controls.Add(財務彙總_天_dgv)
        Controls.Add(申請人_tb)
        Controls.Add(日期浮動_cb)
        Controls.Add(會計月_ch)
        Font = New Font("微軟正黑體", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(136))
        Margin = New Padding(3, 4, 3, 4)
        Name = "財務_收支單一覽表"
        Text = "財務_收支單一覽表"
        CType(簽名圖_pb, ComponentModel.ISupportInitialize).EndInit()
        CType(日期彙總_dgv, ComponentModel.ISupportInitialize).EndInit()
        CType(單據彙總_dgv, ComponentModel.ISupportInitialize).EndInit()
        CType(字體_NUD, ComponentModel.ISupportInitialize).EndInit()
        CType(財務彙總_dgv, ComponentModel.ISupportInitialize).EndInit()
        CType(明細_dgv, ComponentModel.ISupportInitialize).EndInit()
        CType(財務彙總_天_dgv, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
End Namespace
