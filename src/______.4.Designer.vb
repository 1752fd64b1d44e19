Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 自動點燈系統
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.點燈確認_bt = New System.Windows.Forms.Button()
        Me.年度_cb = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.剩餘燈_lb = New System.Windows.Forms.Label()
        Me.查詢物_bt = New System.Windows.Forms.Button()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.控制表1_dgv = New System.Windows.Forms.DataGridView()
        Me.公司編號_cb = New System.Windows.Forms.ComboBox()
        Me.生肖_cb = New System.Windows.Forms.ComboBox()
        Me.性別_cb = New System.Windows.Forms.ComboBox()
        Me.剩餘燈_dgv = New System.Windows.Forms.DataGridView()
        Me.未安燈_dgv = New System.Windows.Forms.DataGridView()
        Me.收款_dgv = New System.Windows.Forms.DataGridView()
        Me.編號_cb = New System.Windows.Forms.ComboBox()
        Me.科目_cb = New System.Windows.Forms.ComboBox()
        Me.群組編號_cb = New System.Windows.Forms.TextBox()
        Me.簡稱_lb = New System.Windows.Forms.Label()
        Me.明細表2_dgv = New System.Windows.Forms.DataGridView()
        Me.群組人員_cb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.委員_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.內容_tb = New System.Windows.Forms.TextBox()
        Me.明細表1_dgv = New System.Windows.Forms.DataGridView()
        Me.明細表_dgv = New System.Windows.Forms.DataGridView()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.控制表1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.剩餘燈_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.未安燈_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.收款_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細表2_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細表1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '點燈確認_bt
        '
        Me.點燈確認_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.點燈確認_bt.BackgroundImage = My.Resources.Resources.燈
        Me.點燈確認_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.點燈確認_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.點燈確認_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.點燈確認_bt.Location = New System.Drawing.Point(899, 0)
        Me.點燈確認_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.點燈確認_bt.Name = "點燈確認_bt"
        Me.點燈確認_bt.Size = New System.Drawing.Size(60, 60)
        Me.點燈確認_bt.TabIndex = 1783
        Me.點燈確認_bt.UseVisualStyleBackColor = True
        '
        '年度_cb
        '
        Me.年度_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.年度_cb.Font = New System.Drawing.Font("微軟正黑體", 9.75!)
        Me.年度_cb.FormattingEnabled = True
        Me.年度_cb.Items.AddRange(New Object() {"由下而上", "由上而下"})
        Me.年度_cb.Location = New System.Drawing.Point(437, 33)
        Me.年度_cb.Name = "年度_cb"
        Me.年度_cb.Size = New System.Drawing.Size(74, 25)
        Me.年度_cb.TabIndex = 1782
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(398, 37)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 17)
        Me.Label9.TabIndex = 1781
        Me.Label9.Text = "年度:"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.剩餘燈_lb)
        Me.Panel2.Location = New System.Drawing.Point(3, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(889, 28)
        Me.Panel2.TabIndex = 1780
        '
        '剩餘燈_lb
        '
        Me.剩餘燈_lb.AutoSize = True
        Me.剩餘燈_lb.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.剩餘燈_lb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.剩餘燈_lb.Location = New System.Drawing.Point(8, 5)
        Me.剩餘燈_lb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.剩餘燈_lb.Name = "剩餘燈_lb"
        Me.剩餘燈_lb.Size = New System.Drawing.Size(20, 17)
        Me.剩餘燈_lb.TabIndex = 1740
        Me.剩餘燈_lb.Text = "xx"
        '
        '查詢物_bt
        '
        Me.查詢物_bt.BackgroundImage = My.Resources.Resources.Search
        Me.查詢物_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.查詢物_bt.Location = New System.Drawing.Point(-114, 2)
        Me.查詢物_bt.Margin = New System.Windows.Forms.Padding(4)
        Me.查詢物_bt.Name = "查詢物_bt"
        Me.查詢物_bt.Size = New System.Drawing.Size(60, 60)
        Me.查詢物_bt.TabIndex = 1778
        Me.查詢物_bt.UseVisualStyleBackColor = True
        '
        '控制表_dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.控制表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.控制表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.控制表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.控制表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表_dgv.Location = New System.Drawing.Point(3, 29)
        Me.控制表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.ReadOnly = True
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.Size = New System.Drawing.Size(184, 418)
        Me.控制表_dgv.TabIndex = 1776
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.控制表1_dgv)
        Me.Panel1.Controls.Add(Me.公司編號_cb)
        Me.Panel1.Controls.Add(Me.生肖_cb)
        Me.Panel1.Controls.Add(Me.性別_cb)
        Me.Panel1.Controls.Add(Me.剩餘燈_dgv)
        Me.Panel1.Controls.Add(Me.未安燈_dgv)
        Me.Panel1.Controls.Add(Me.收款_dgv)
        Me.Panel1.Controls.Add(Me.編號_cb)
        Me.Panel1.Controls.Add(Me.科目_cb)
        Me.Panel1.Controls.Add(Me.群組編號_cb)
        Me.Panel1.Controls.Add(Me.簡稱_lb)
        Me.Panel1.Controls.Add(Me.明細表2_dgv)
        Me.Panel1.Controls.Add(Me.群組人員_cb)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.委員_tb)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.內容_tb)
        Me.Panel1.Controls.Add(Me.明細表1_dgv)
        Me.Panel1.Location = New System.Drawing.Point(156, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(789, 347)
        Me.Panel1.TabIndex = 1779
        Me.Panel1.Visible = False
        '
        '控制表1_dgv
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.控制表1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.控制表1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.控制表1_dgv.BackgroundColor = System.Drawing.Color.White
        Me.控制表1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表1_dgv.Location = New System.Drawing.Point(4, 306)
        Me.控制表1_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.控制表1_dgv.Name = "控制表1_dgv"
        Me.控制表1_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle19.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.控制表1_dgv.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.控制表1_dgv.RowTemplate.Height = 24
        Me.控制表1_dgv.Size = New System.Drawing.Size(532, 37)
        Me.控制表1_dgv.TabIndex = 1792
        '
        '公司編號_cb
        '
        Me.公司編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.公司編號_cb.Enabled = False
        Me.公司編號_cb.FormattingEnabled = True
        Me.公司編號_cb.Items.AddRange(New Object() {"範例公司甲", "範例公司乙"})
        Me.公司編號_cb.Location = New System.Drawing.Point(422, 65)
        Me.公司編號_cb.Name = "公司編號_cb"
        Me.公司編號_cb.Size = New System.Drawing.Size(85, 24)
        Me.公司編號_cb.TabIndex = 1791
        '
        '生肖_cb
        '
        Me.生肖_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.生肖_cb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.生肖_cb.FormattingEnabled = True
        Me.生肖_cb.Location = New System.Drawing.Point(342, 65)
        Me.生肖_cb.Name = "生肖_cb"
        Me.生肖_cb.Size = New System.Drawing.Size(75, 28)
        Me.生肖_cb.TabIndex = 1790
        '
        '性別_cb
        '
        Me.性別_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.性別_cb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.性別_cb.FormattingEnabled = True
        Me.性別_cb.Location = New System.Drawing.Point(266, 65)
        Me.性別_cb.Name = "性別_cb"
        Me.性別_cb.Size = New System.Drawing.Size(70, 28)
        Me.性別_cb.TabIndex = 1789
        '
        '剩餘燈_dgv
        '
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.剩餘燈_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.剩餘燈_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.剩餘燈_dgv.BackgroundColor = System.Drawing.Color.White
        Me.剩餘燈_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.剩餘燈_dgv.Location = New System.Drawing.Point(539, 4)
        Me.剩餘燈_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.剩餘燈_dgv.Name = "剩餘燈_dgv"
        Me.剩餘燈_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle21.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.剩餘燈_dgv.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.剩餘燈_dgv.RowTemplate.Height = 24
        Me.剩餘燈_dgv.Size = New System.Drawing.Size(246, 89)
        Me.剩餘燈_dgv.TabIndex = 1788
        '
        '未安燈_dgv
        '
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.未安燈_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.未安燈_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.未安燈_dgv.BackgroundColor = System.Drawing.Color.White
        Me.未安燈_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.未安燈_dgv.Location = New System.Drawing.Point(539, 95)
        Me.未安燈_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.未安燈_dgv.Name = "未安燈_dgv"
        Me.未安燈_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle23.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.未安燈_dgv.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.未安燈_dgv.RowTemplate.Height = 24
        Me.未安燈_dgv.Size = New System.Drawing.Size(246, 210)
        Me.未安燈_dgv.TabIndex = 1787
        '
        '收款_dgv
        '
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.收款_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.收款_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.收款_dgv.BackgroundColor = System.Drawing.Color.White
        Me.收款_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.收款_dgv.Location = New System.Drawing.Point(6, 180)
        Me.收款_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.收款_dgv.Name = "收款_dgv"
        Me.收款_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle25.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.收款_dgv.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.收款_dgv.RowTemplate.Height = 24
        Me.收款_dgv.Size = New System.Drawing.Size(530, 125)
        Me.收款_dgv.TabIndex = 1786
        '
        '編號_cb
        '
        Me.編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.編號_cb.FormattingEnabled = True
        Me.編號_cb.Location = New System.Drawing.Point(122, 65)
        Me.編號_cb.Name = "編號_cb"
        Me.編號_cb.Size = New System.Drawing.Size(129, 24)
        Me.編號_cb.TabIndex = 1785
        '
        '科目_cb
        '
        Me.科目_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.科目_cb.FormattingEnabled = True
        Me.科目_cb.Location = New System.Drawing.Point(6, 65)
        Me.科目_cb.Name = "科目_cb"
        Me.科目_cb.Size = New System.Drawing.Size(114, 24)
        Me.科目_cb.TabIndex = 1784
        '
        '群組編號_cb
        '
        Me.群組編號_cb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.群組編號_cb.Location = New System.Drawing.Point(96, 34)
        Me.群組編號_cb.Margin = New System.Windows.Forms.Padding(4)
        Me.群組編號_cb.Name = "群組編號_cb"
        Me.群組編號_cb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.群組編號_cb.Size = New System.Drawing.Size(155, 29)
        Me.群組編號_cb.TabIndex = 1765
        '
        '簡稱_lb
        '
        Me.簡稱_lb.AutoSize = True
        Me.簡稱_lb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.簡稱_lb.Location = New System.Drawing.Point(5, 40)
        Me.簡稱_lb.Name = "簡稱_lb"
        Me.簡稱_lb.Size = New System.Drawing.Size(73, 20)
        Me.簡稱_lb.TabIndex = 1757
        Me.簡稱_lb.Text = "群組編號"
        Me.簡稱_lb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '明細表2_dgv
        '
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.明細表2_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.明細表2_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細表2_dgv.BackgroundColor = System.Drawing.Color.White
        Me.明細表2_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細表2_dgv.Location = New System.Drawing.Point(307, 95)
        Me.明細表2_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.明細表2_dgv.Name = "明細表2_dgv"
        Me.明細表2_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle27.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.明細表2_dgv.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.明細表2_dgv.RowTemplate.Height = 24
        Me.明細表2_dgv.Size = New System.Drawing.Size(229, 83)
        Me.明細表2_dgv.TabIndex = 1769
        '
        '群組人員_cb
        '
        Me.群組人員_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.群組人員_cb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.群組人員_cb.FormattingEnabled = True
        Me.群組人員_cb.Location = New System.Drawing.Point(338, 36)
        Me.群組人員_cb.Name = "群組人員_cb"
        Me.群組人員_cb.Size = New System.Drawing.Size(198, 28)
        Me.群組人員_cb.TabIndex = 1760
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(262, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 1759
        Me.Label5.Text = "群組人員"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(6, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 16)
        Me.Label7.TabIndex = 1764
        Me.Label7.Text = "感謝狀內容"
        '
        '委員_tb
        '
        Me.委員_tb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.委員_tb.Location = New System.Drawing.Point(338, 5)
        Me.委員_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.委員_tb.Name = "委員_tb"
        Me.委員_tb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.委員_tb.Size = New System.Drawing.Size(198, 29)
        Me.委員_tb.TabIndex = 1755
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(263, 9)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 1756
        Me.Label4.Text = "主任委員"
        '
        '內容_tb
        '
        Me.內容_tb.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.內容_tb.Location = New System.Drawing.Point(96, 4)
        Me.內容_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.內容_tb.Name = "內容_tb"
        Me.內容_tb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.內容_tb.Size = New System.Drawing.Size(155, 29)
        Me.內容_tb.TabIndex = 1763
        '
        '明細表1_dgv
        '
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.明細表1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.明細表1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細表1_dgv.BackgroundColor = System.Drawing.Color.White
        Me.明細表1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細表1_dgv.Location = New System.Drawing.Point(5, 95)
        Me.明細表1_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.明細表1_dgv.Name = "明細表1_dgv"
        Me.明細表1_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle29.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.明細表1_dgv.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.明細表1_dgv.RowTemplate.Height = 24
        Me.明細表1_dgv.Size = New System.Drawing.Size(301, 83)
        Me.明細表1_dgv.TabIndex = 1766
        '
        '明細表_dgv
        '
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.明細表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.明細表_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.明細表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.明細表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細表_dgv.Location = New System.Drawing.Point(186, 60)
        Me.明細表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.明細表_dgv.Name = "明細表_dgv"
        Me.明細表_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle31.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.明細表_dgv.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.明細表_dgv.RowTemplate.Height = 24
        Me.明細表_dgv.Size = New System.Drawing.Size(773, 387)
        Me.明細表_dgv.TabIndex = 1777
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label0.Location = New System.Drawing.Point(200, 37)
        Me.Label0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(58, 17)
        Me.Label0.TabIndex = 1785
        Me.Label0.Text = "單        號"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '單號_tb
        '
        Me.單號_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.單號_tb.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.單號_tb.Location = New System.Drawing.Point(261, 33)
        Me.單號_tb.Margin = New System.Windows.Forms.Padding(4)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.ReadOnly = True
        Me.單號_tb.Size = New System.Drawing.Size(129, 25)
        Me.單號_tb.TabIndex = 1784
        Me.單號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '自動點燈系統
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 450)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.單號_tb)
        Me.Controls.Add(Me.點燈確認_bt)
        Me.Controls.Add(Me.年度_cb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.查詢物_bt)
        Me.Controls.Add(Me.控制表_dgv)
        Me.Controls.Add(Me.明細表_dgv)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "自動點燈系統"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "未分配的點燈清單"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.控制表1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.剩餘燈_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.未安燈_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.收款_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細表2_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細表1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 點燈確認_bt As Button
    Friend WithEvents 年度_cb As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents 剩餘燈_lb As Label
    Friend WithEvents 查詢物_bt As Button
    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 公司編號_cb As ComboBox
    Friend WithEvents 生肖_cb As ComboBox
    Friend WithEvents 性別_cb As ComboBox
    Friend WithEvents 剩餘燈_dgv As DataGridView
    Friend WithEvents 未安燈_dgv As DataGridView
    Friend WithEvents 收款_dgv As DataGridView
    Friend WithEvents 編號_cb As ComboBox
    Friend WithEvents 科目_cb As ComboBox
    Friend WithEvents 群組編號_cb As TextBox
    Friend WithEvents 簡稱_lb As Label
    Friend WithEvents 明細表2_dgv As DataGridView
    Friend WithEvents 群組人員_cb As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents 委員_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 內容_tb As TextBox
    Friend WithEvents 明細表1_dgv As DataGridView
    Friend WithEvents 明細表_dgv As DataGridView
    Friend WithEvents Label0 As Label
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 控制表1_dgv As DataGridView
End Class
End Namespace
