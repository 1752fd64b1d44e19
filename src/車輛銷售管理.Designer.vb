Namespace RALSATEC
    ' The designer part of 車輛銷售管理: creates and places the controls declared in ______.6.Designer.vb,
    ' ______.7.Designer.vb and ______.17.vb (Panel4/Panel2 trading, Panel6/Panel5 repair, Panel3
    ' materials, Panel7 footer notes) and the DataSets the lists fill.
    Partial Public Class 車輛銷售管理
        Public Sub New()
            InitializeComponent()
            ds = New DataSet
            ds1 = New DataSet
            ds2 = New DataSet
            ds3 = New DataSet
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.ToolTip1 = New ToolTip(Me.components)
            Me.Panel1 = New Panel With {.Name = "Panel1", .Location = New Point(0, 0), .Size = New Size(1400, 40)}
            Me.Label0 = New Label With {.Name = "Label0", .Location = New Point(5, 10), .AutoSize = True, .Text = "單號"}
            Me.單號_tb = New TextBox With {.Name = "單號_tb", .Location = New Point(45, 7), .Width = 160}
            Me.Label29 = New Label With {.Name = "Label29", .Location = New Point(210, 10), .AutoSize = True, .Text = "日期"}
            Me.選擇日期_dtp = New DateTimePicker With {.Name = "選擇日期_dtp", .Location = New Point(250, 7), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.新增_bt = New Button With {.Name = "新增_bt", .Location = New Point(380, 5), .Size = New Size(75, 28), .Text = "新增"}
            Me.確認新增_bt = New Button With {.Name = "確認新增_bt", .Location = New Point(460, 5), .Size = New Size(75, 28), .Text = "確認新增"}
            Me.修改_bt = New Button With {.Name = "修改_bt", .Location = New Point(540, 5), .Size = New Size(75, 28), .Text = "修改"}
            Me.刪除_bt = New Button With {.Name = "刪除_bt", .Location = New Point(620, 5), .Size = New Size(75, 28), .Text = "刪除"}
            Me.查詢_bt = New Button With {.Name = "查詢_bt", .Location = New Point(700, 5), .Size = New Size(75, 28), .Text = "查詢"}
            Me.匯出EXCEL_bt = New Button With {.Name = "匯出EXCEL_bt", .Location = New Point(780, 5), .Size = New Size(75, 28), .Text = "匯出PDF"}
            Me.Button4 = New Button With {.Name = "Button4", .Location = New Point(860, 5), .Size = New Size(75, 28), .Text = "匯出EXCEL"}
            Me.Button1 = New Button With {.Name = "Button1", .Location = New Point(940, 5), .Size = New Size(75, 28), .Text = "列印資料"}
            Me.只顯示未付款_cb = New CheckBox With {.Name = "只顯示未付款_cb", .Location = New Point(1025, 7), .Size = New Size(110, 24), .Text = "只顯示未付款"}
            Me.隱藏成本_cb = New CheckBox With {.Name = "隱藏成本_cb", .Location = New Point(1140, 7), .Size = New Size(90, 24), .Text = "隱藏成本"}
            Me.公司名稱 = New TextBox With {.Name = "公司名稱", .Location = New Point(1235, 7), .Width = 160, .ReadOnly = True}
            Me.控制表_dgv = New DataGridView With {.Name = "控制表_dgv", .Location = New Point(0, 45), .Size = New Size(300, 780), .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            Me.Panel4 = New Panel With {.Name = "Panel4", .Location = New Point(305, 45), .Size = New Size(740, 330)}
            Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(5, 8), .AutoSize = True, .Text = "廠牌"}
            Me.廠牌_tb = New TextBox With {.Name = "廠牌_tb", .Location = New Point(70, 5), .Width = 110}
            Me.Label2 = New Label With {.Name = "Label2", .Location = New Point(190, 8), .AutoSize = True, .Text = "年份型式"}
            Me.年分_tb = New TextBox With {.Name = "年分_tb", .Location = New Point(255, 5), .Width = 110}
            Me.Label4 = New Label With {.Name = "Label4", .Location = New Point(375, 8), .AutoSize = True, .Text = "引擎號碼"}
            Me.引擎_tb = New TextBox With {.Name = "引擎_tb", .Location = New Point(440, 5), .Width = 110}
            Me.已交車_cb = New CheckBox With {.Name = "已交車_cb", .Location = New Point(560, 5), .Size = New Size(80, 24), .Text = "已交車"}
            Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Location = New Point(5, 35), .Size = New Size(360, 190), .Text = "買入"}
            Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Location = New Point(375, 35), .Size = New Size(360, 190), .Text = "賣出"}
            Me.Label6 = New Label With {.Name = "Label6", .Location = New Point(5, 23), .AutoSize = True, .Text = "買入日期"}
            Me.買入日期_dtp = New DateTimePicker With {.Name = "買入日期_dtp", .Location = New Point(70, 20), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.查詢1_bt = New Button With {.Name = "查詢1_bt", .Location = New Point(200, 18), .Size = New Size(60, 28), .Text = "查詢"}
            Me.label = New Label With {.Name = "label", .Location = New Point(5, 53), .AutoSize = True, .Text = "牌照號碼"}
            Me.買入牌照號碼_tb = New TextBox With {.Name = "買入牌照號碼_tb", .Location = New Point(70, 50), .Width = 100}
            Me.Label8 = New Label With {.Name = "Label8", .Location = New Point(180, 53), .AutoSize = True, .Text = "顏色"}
            Me.買入顏色_tb = New TextBox With {.Name = "買入顏色_tb", .Location = New Point(230, 50), .Width = 120}
            Me.Label7 = New Label With {.Name = "Label7", .Location = New Point(5, 83), .AutoSize = True, .Text = "車主名稱"}
            Me.買入車主名稱_tb = New TextBox With {.Name = "買入車主名稱_tb", .Location = New Point(70, 80), .Width = 100}
            Me.Label9 = New Label With {.Name = "Label9", .Location = New Point(180, 83), .AutoSize = True, .Text = "電話"}
            Me.買入車主電話_tb = New TextBox With {.Name = "買入車主電話_tb", .Location = New Point(230, 80), .Width = 120}
            Me.Label10 = New Label With {.Name = "Label10", .Location = New Point(5, 113), .AutoSize = True, .Text = "地址"}
            Me.買入車主地址_tb = New TextBox With {.Name = "買入車主地址_tb", .Location = New Point(70, 110), .Width = 280}
            Me.Label12 = New Label With {.Name = "Label12", .Location = New Point(5, 143), .AutoSize = True, .Text = "進價"}
            Me.進價_tb = New TextBox With {.Name = "進價_tb", .Location = New Point(70, 140), .Width = 100}
            Me.Label11 = New Label With {.Name = "Label11", .Location = New Point(180, 143), .AutoSize = True, .Text = "經手人"}
            Me.買入經手人_tb = New TextBox With {.Name = "買入經手人_tb", .Location = New Point(230, 140), .Width = 120}
            Me.Label17 = New Label With {.Name = "Label17", .Location = New Point(5, 23), .AutoSize = True, .Text = "賣出日期"}
            Me.賣出日期_dtp = New DateTimePicker With {.Name = "賣出日期_dtp", .Location = New Point(70, 20), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.查詢2_bt = New Button With {.Name = "查詢2_bt", .Location = New Point(200, 18), .Size = New Size(60, 28), .Text = "查詢"}
            Me.Label20 = New Label With {.Name = "Label20", .Location = New Point(5, 53), .AutoSize = True, .Text = "牌照號碼"}
            Me.賣出牌照號碼_tb = New TextBox With {.Name = "賣出牌照號碼_tb", .Location = New Point(70, 50), .Width = 100}
            Me.Label19 = New Label With {.Name = "Label19", .Location = New Point(180, 53), .AutoSize = True, .Text = "顏色"}
            Me.賣出顏色_tb = New TextBox With {.Name = "賣出顏色_tb", .Location = New Point(230, 50), .Width = 120}
            Me.Label18 = New Label With {.Name = "Label18", .Location = New Point(5, 83), .AutoSize = True, .Text = "車主名稱"}
            Me.賣出車主名稱_tb = New TextBox With {.Name = "賣出車主名稱_tb", .Location = New Point(70, 80), .Width = 100}
            Me.Label16 = New Label With {.Name = "Label16", .Location = New Point(180, 83), .AutoSize = True, .Text = "電話"}
            Me.賣出車主電話_tb = New TextBox With {.Name = "賣出車主電話_tb", .Location = New Point(230, 80), .Width = 120}
            Me.Label15 = New Label With {.Name = "Label15", .Location = New Point(5, 113), .AutoSize = True, .Text = "地址"}
            Me.賣出車主地址_tb = New TextBox With {.Name = "賣出車主地址_tb", .Location = New Point(70, 110), .Width = 280}
            Me.Label14 = New Label With {.Name = "Label14", .Location = New Point(5, 143), .AutoSize = True, .Text = "售價"}
            Me.售價_tb = New TextBox With {.Name = "售價_tb", .Location = New Point(70, 140), .Width = 100}
            Me.Label13 = New Label With {.Name = "Label13", .Location = New Point(180, 143), .AutoSize = True, .Text = "經手人"}
            Me.賣出經手人_tb = New TextBox With {.Name = "賣出經手人_tb", .Location = New Point(230, 140), .Width = 120}
            Me.Label21 = New Label With {.Name = "Label21", .Location = New Point(5, 238), .AutoSize = True, .Text = "物料總成本"}
            Me.總成本_tb = New TextBox With {.Name = "總成本_tb", .Location = New Point(75, 235), .Width = 100}
            Me.Label22 = New Label With {.Name = "Label22", .Location = New Point(180, 238), .AutoSize = True, .Text = "支出合計"}
            Me.支出合計_tb = New TextBox With {.Name = "支出合計_tb", .Location = New Point(245, 235), .Width = 100}
            Me.Label26 = New Label With {.Name = "Label26", .Location = New Point(355, 238), .AutoSize = True, .Text = "利潤率"}
            Me.利潤率 = New NumericUpDown With {.Name = "利潤率", .Location = New Point(410, 235), .Width = 70, .DecimalPlaces = 1, .Maximum = 1000}
            Me.Label27 = New Label With {.Name = "Label27", .Location = New Point(490, 238), .AutoSize = True, .Text = "總利潤"}
            Me.總利潤_tb = New TextBox With {.Name = "總利潤_tb", .Location = New Point(545, 235), .Width = 100}
            Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(5, 268), .AutoSize = True, .Text = "檢測日期"}
            Me.檢測日期_dtp = New DateTimePicker With {.Name = "檢測日期_dtp", .Location = New Point(75, 265), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.Label31 = New Label With {.Name = "Label31", .Location = New Point(205, 268), .AutoSize = True, .Text = "進廠里程"}
            Me.進廠里程_tb = New TextBox With {.Name = "進廠里程_tb", .Location = New Point(270, 265), .Width = 80}
            Me.Label32 = New Label With {.Name = "Label32", .Location = New Point(360, 268), .AutoSize = True, .Text = "出廠里程"}
            Me.出廠里程_tb = New TextBox With {.Name = "出廠里程_tb", .Location = New Point(425, 265), .Width = 80}
            Me.Label5 = New Label With {.Name = "Label5", .Location = New Point(5, 298), .AutoSize = True, .Text = "備註"}
            Me.備註_tb = New TextBox With {.Name = "備註_tb", .Location = New Point(75, 295), .Width = 655}
            Me.Panel6 = New Panel With {.Name = "Panel6", .Location = New Point(305, 45), .Size = New Size(740, 330)}
            Me.Label41 = New Label With {.Name = "Label41", .Location = New Point(5, 8), .AutoSize = True, .Text = "出險公司"}
            Me.出險公司_tb = New TextBox With {.Name = "出險公司_tb", .Location = New Point(70, 5), .Width = 150}
            Me.Label50 = New Label With {.Name = "Label50", .Location = New Point(230, 8), .AutoSize = True, .Text = "入廠日期"}
            Me.入廠日期_dtp = New DateTimePicker With {.Name = "入廠日期_dtp", .Location = New Point(295, 5), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.Label42 = New Label With {.Name = "Label42", .Location = New Point(425, 8), .AutoSize = True, .Text = "應驗車日"}
            Me.應驗車日_dtp = New DateTimePicker With {.Name = "應驗車日_dtp", .Location = New Point(490, 5), .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy/MM/dd"}
            Me.是否收稅_cb = New CheckBox With {.Name = "是否收稅_cb", .Location = New Point(620, 5), .Size = New Size(100, 24), .Text = "是否收稅"}
            Me.Label56 = New Label With {.Name = "Label56", .Location = New Point(5, 38), .AutoSize = True, .Text = "車主名稱"}
            Me.車主名稱_tb = New TextBox With {.Name = "車主名稱_tb", .Location = New Point(70, 35), .Width = 150}
            Me.Button2 = New Button With {.Name = "Button2", .Location = New Point(225, 33), .Size = New Size(55, 28), .Text = "查詢"}
            Me.Label55 = New Label With {.Name = "Label55", .Location = New Point(285, 38), .AutoSize = True, .Text = "電話"}
            Me.電話_tb = New TextBox With {.Name = "電話_tb", .Location = New Point(335, 35), .Width = 130}
            Me.Label53 = New Label With {.Name = "Label53", .Location = New Point(475, 38), .AutoSize = True, .Text = "車號"}
            Me.車號_tb = New TextBox With {.Name = "車號_tb", .Location = New Point(520, 35), .Width = 120}
            Me.Label54 = New Label With {.Name = "Label54", .Location = New Point(5, 68), .AutoSize = True, .Text = "地址"}
            Me.地址_tb = New TextBox With {.Name = "地址_tb", .Location = New Point(70, 65), .Width = 395}
            Me.Label52 = New Label With {.Name = "Label52", .Location = New Point(475, 68), .AutoSize = True, .Text = "車型"}
            Me.車型_tb = New TextBox With {.Name = "車型_tb", .Location = New Point(520, 65), .Width = 120}
            Me.Label45 = New Label With {.Name = "Label45", .Location = New Point(5, 98), .AutoSize = True, .Text = "年"}
            Me.年_tb = New TextBox With {.Name = "年_tb", .Location = New Point(70, 95), .Width = 80}
            Me.Label43 = New Label With {.Name = "Label43", .Location = New Point(160, 98), .AutoSize = True, .Text = "引擎號碼"}
            Me.引擎號碼1_tb = New TextBox With {.Name = "引擎號碼1_tb", .Location = New Point(225, 95), .Width = 120}
            Me.Label46 = New Label With {.Name = "Label46", .Location = New Point(355, 98), .AutoSize = True, .Text = "輪胎尺寸"}
            Me.輪胎尺寸_tb = New TextBox With {.Name = "輪胎尺寸_tb", .Location = New Point(420, 95), .Width = 100}
            Me.Label33 = New Label With {.Name = "Label33", .Location = New Point(5, 128), .AutoSize = True, .Text = "里程"}
            Me.里程_tb = New TextBox With {.Name = "里程_tb", .Location = New Point(70, 125), .Width = 80}
            Me.Label44 = New Label With {.Name = "Label44", .Location = New Point(160, 128), .AutoSize = True, .Text = "保養預示"}
            Me.保養預示_tb = New TextBox With {.Name = "保養預示_tb", .Location = New Point(225, 125), .Width = 80}
            Me.Label47 = New Label With {.Name = "Label47", .Location = New Point(5, 158), .AutoSize = True, .Text = "備註"}
            Me.備註1_tb = New TextBox With {.Name = "備註1_tb", .Location = New Point(70, 155), .Width = 570}
            Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Location = New Point(5, 185), .Size = New Size(360, 140), .Text = "金額"}
            Me.GroupBox4 = New GroupBox With {.Name = "GroupBox4", .Location = New Point(375, 185), .Size = New Size(360, 140), .Text = "付款"}
            Me.Label57 = New Label With {.Name = "Label57", .Location = New Point(5, 23), .AutoSize = True, .Text = "工資"}
            Me.工資_tb = New TextBox With {.Name = "工資_tb", .Location = New Point(65, 20), .Width = 100}
            Me.Label58 = New Label With {.Name = "Label58", .Location = New Point(180, 23), .AutoSize = True, .Text = "零件"}
            Me.零件_tb = New TextBox With {.Name = "零件_tb", .Location = New Point(240, 20), .Width = 100}
            Me.Label40 = New Label With {.Name = "Label40", .Location = New Point(5, 53), .AutoSize = True, .Text = "總計"}
            Me.總計_tb = New TextBox With {.Name = "總計_tb", .Location = New Point(65, 50), .Width = 100}
            Me.Label38 = New Label With {.Name = "Label38", .Location = New Point(180, 53), .AutoSize = True, .Text = "稅金"}
            Me.稅金_tb = New TextBox With {.Name = "稅金_tb", .Location = New Point(240, 50), .Width = 100}
            Me.Label36 = New Label With {.Name = "Label36", .Location = New Point(5, 83), .AutoSize = True, .Text = "應收合計"}
            Me.應收合計_tb = New TextBox With {.Name = "應收合計_tb", .Location = New Point(65, 80), .Width = 100}
            Me.Label34 = New Label With {.Name = "Label34", .Location = New Point(5, 23), .AutoSize = True, .Text = "現金"}
            Me.現金_tb = New TextBox With {.Name = "現金_tb", .Location = New Point(65, 20), .Width = 100}
            Me.Label37 = New Label With {.Name = "Label37", .Location = New Point(180, 23), .AutoSize = True, .Text = "支票"}
            Me.支票_tb = New TextBox With {.Name = "支票_tb", .Location = New Point(240, 20), .Width = 100}
            Me.Label39 = New Label With {.Name = "Label39", .Location = New Point(5, 53), .AutoSize = True, .Text = "信用卡"}
            Me.信用卡_tb = New TextBox With {.Name = "信用卡_tb", .Location = New Point(65, 50), .Width = 100}
            Me.Label35 = New Label With {.Name = "Label35", .Location = New Point(180, 53), .AutoSize = True, .Text = "賒帳"}
            Me.賒帳_tb = New TextBox With {.Name = "賒帳_tb", .Location = New Point(240, 50), .Width = 100}
            Me.全部_tb = New TextBox With {.Name = "全部_tb", .Location = New Point(65, 80), .Width = 100, .ReadOnly = True}
            Me.Panel2 = New Panel With {.Name = "Panel2", .Location = New Point(305, 380), .Size = New Size(740, 445)}
            Me.收支單中新增一筆資料_bt = New Button With {.Name = "收支單中新增一筆資料_bt", .Location = New Point(5, 5), .Size = New Size(100, 28), .Text = "新增物料"}
            Me.收支單中新增一筆空白資料_bt = New Button With {.Name = "收支單中新增一筆空白資料_bt", .Location = New Point(110, 5), .Size = New Size(100, 28), .Text = "新增空白"}
            Me.刪除選中的一筆資料_bt = New Button With {.Name = "刪除選中的一筆資料_bt", .Location = New Point(215, 5), .Size = New Size(100, 28), .Text = "刪除明細"}
            Me.申請_bt = New Button With {.Name = "申請_bt", .Location = New Point(320, 5), .Size = New Size(100, 28), .Text = "存檔"}
            Me.Label30 = New Label With {.Name = "Label30", .Location = New Point(430, 10), .AutoSize = True, .Text = "庫存量"}
            Me.TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(485, 7), .Width = 80, .ReadOnly = True}
            Me.明細表_dgv = New DataGridView With {.Name = "明細表_dgv", .Location = New Point(0, 40), .Size = New Size(740, 405)}
            Me.Panel5 = New Panel With {.Name = "Panel5", .Location = New Point(305, 380), .Size = New Size(740, 445)}
            Me.收支單中新增一筆資料1_bt = New Button With {.Name = "收支單中新增一筆資料1_bt", .Location = New Point(5, 5), .Size = New Size(100, 28), .Text = "新增物料"}
            Me.收支單中新增一筆空白資料1_bt = New Button With {.Name = "收支單中新增一筆空白資料1_bt", .Location = New Point(110, 5), .Size = New Size(100, 28), .Text = "新增空白"}
            Me.刪除選中的一筆資料1_bt = New Button With {.Name = "刪除選中的一筆資料1_bt", .Location = New Point(215, 5), .Size = New Size(100, 28), .Text = "刪除明細"}
            Me.申請1_bt = New Button With {.Name = "申請1_bt", .Location = New Point(320, 5), .Size = New Size(100, 28), .Text = "存檔"}
            Me.庫存量1 = New TextBox With {.Name = "庫存量1", .Location = New Point(485, 7), .Width = 80, .ReadOnly = True}
            Me.明細表1_dgv = New DataGridView With {.Name = "明細表1_dgv", .Location = New Point(0, 40), .Size = New Size(740, 405)}
            Me.Panel3 = New Panel With {.Name = "Panel3", .Location = New Point(1050, 45), .Size = New Size(345, 600)}
            Me.Label25 = New Label With {.Name = "Label25", .Location = New Point(5, 8), .AutoSize = True, .Text = "供應商"}
            Me.選擇供應商_cb = New ComboBox With {.Name = "選擇供應商_cb", .Location = New Point(60, 5), .Width = 180, .DropDownStyle = ComboBoxStyle.DropDownList}
            Me.查詢物_bt = New Button With {.Name = "查詢物_bt", .Location = New Point(245, 3), .Size = New Size(45, 28), .Text = "查詢"}
            Me.顯示成本_cb = New CheckBox With {.Name = "顯示成本_cb", .Location = New Point(295, 5), .Size = New Size(50, 24), .Text = "成本"}
            Me.物料_dgv = New DataGridView With {.Name = "物料_dgv", .Location = New Point(5, 35), .Size = New Size(335, 430), .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            Me.Label24 = New Label With {.Name = "Label24", .Location = New Point(5, 473), .AutoSize = True, .Text = "料號"}
            Me.料號_tb = New TextBox With {.Name = "料號_tb", .Location = New Point(60, 470), .Width = 120, .ReadOnly = True}
            Me.Label23 = New Label With {.Name = "Label23", .Location = New Point(185, 473), .AutoSize = True, .Text = "項次"}
            Me.流水號_tb = New TextBox With {.Name = "流水號_tb", .Location = New Point(240, 470), .Width = 60, .ReadOnly = True}
            Me.Label28 = New Label With {.Name = "Label28", .Location = New Point(5, 503), .AutoSize = True, .Text = "品名"}
            Me.品名 = New TextBox With {.Name = "品名", .Location = New Point(60, 500), .Width = 280, .ReadOnly = True}
            Me.成本 = New TextBox With {.Name = "成本", .Location = New Point(60, 530), .Width = 100, .ReadOnly = True}
            Me.狀態_tb = New TextBox With {.Name = "狀態_tb", .Location = New Point(165, 530), .Width = 100, .ReadOnly = True}
            Me.料號1_tb = New TextBox With {.Name = "料號1_tb", .Location = New Point(270, 530), .Width = 70, .ReadOnly = True}
            Me.供應商編號_tb = New TextBox With {.Name = "供應商編號_tb", .Location = New Point(60, 560), .Width = 100, .Visible = False}
            Me.庫存_dgv = New DataGridView With {.Name = "庫存_dgv", .Location = New Point(165, 560), .Size = New Size(100, 30), .Visible = False}
            Me.Panel7 = New Panel With {.Name = "Panel7", .Location = New Point(1050, 650), .Size = New Size(345, 175), .Visible = False}
            Me.註解1_tb = New TextBox With {.Name = "註解1_tb", .Location = New Point(5, 5), .Width = 335}
            Me.註解2_tb = New TextBox With {.Name = "註解2_tb", .Location = New Point(5, 35), .Width = 335}
            Me.註解3_tb = New TextBox With {.Name = "註解3_tb", .Location = New Point(5, 65), .Width = 335}
            Me.註解4_tb = New TextBox With {.Name = "註解4_tb", .Location = New Point(5, 95), .Width = 335}
            Me.Button3 = New Button With {.Name = "Button3", .Location = New Point(5, 130), .Size = New Size(75, 28), .Text = "儲存"}
            Me.Controls.AddRange({Me.Panel1, Me.控制表_dgv, Me.Panel4, Me.Panel6, Me.Panel2, Me.Panel5, Me.Panel3, Me.Panel7})
            Me.Panel1.Controls.AddRange({Me.Label0, Me.單號_tb, Me.Label29, Me.選擇日期_dtp, Me.新增_bt, Me.確認新增_bt, Me.修改_bt, Me.刪除_bt})
            Me.Panel1.Controls.AddRange({Me.查詢_bt, Me.匯出EXCEL_bt, Me.Button4, Me.Button1, Me.只顯示未付款_cb, Me.隱藏成本_cb, Me.公司名稱})
            Me.Panel4.Controls.AddRange({Me.Label1, Me.廠牌_tb, Me.Label2, Me.年分_tb, Me.Label4, Me.引擎_tb, Me.已交車_cb, Me.GroupBox1})
            Me.Panel4.Controls.AddRange({Me.GroupBox2, Me.Label21, Me.總成本_tb, Me.Label22, Me.支出合計_tb, Me.Label26, Me.利潤率, Me.Label27})
            Me.Panel4.Controls.AddRange({Me.總利潤_tb, Me.Label3, Me.檢測日期_dtp, Me.Label31, Me.進廠里程_tb, Me.Label32, Me.出廠里程_tb, Me.Label5})
            Me.Panel4.Controls.AddRange({Me.備註_tb})
            Me.GroupBox1.Controls.AddRange({Me.Label6, Me.買入日期_dtp, Me.查詢1_bt, Me.label, Me.買入牌照號碼_tb, Me.Label8, Me.買入顏色_tb, Me.Label7})
            Me.GroupBox1.Controls.AddRange({Me.買入車主名稱_tb, Me.Label9, Me.買入車主電話_tb, Me.Label10, Me.買入車主地址_tb, Me.Label12, Me.進價_tb, Me.Label11})
            Me.GroupBox1.Controls.AddRange({Me.買入經手人_tb})
            Me.GroupBox2.Controls.AddRange({Me.Label17, Me.賣出日期_dtp, Me.查詢2_bt, Me.Label20, Me.賣出牌照號碼_tb, Me.Label19, Me.賣出顏色_tb, Me.Label18})
            Me.GroupBox2.Controls.AddRange({Me.賣出車主名稱_tb, Me.Label16, Me.賣出車主電話_tb, Me.Label15, Me.賣出車主地址_tb, Me.Label14, Me.售價_tb, Me.Label13})
            Me.GroupBox2.Controls.AddRange({Me.賣出經手人_tb})
            Me.Panel6.Controls.AddRange({Me.Label41, Me.出險公司_tb, Me.Label50, Me.入廠日期_dtp, Me.Label42, Me.應驗車日_dtp, Me.是否收稅_cb, Me.Label56})
            Me.Panel6.Controls.AddRange({Me.車主名稱_tb, Me.Button2, Me.Label55, Me.電話_tb, Me.Label53, Me.車號_tb, Me.Label54, Me.地址_tb})
            Me.Panel6.Controls.AddRange({Me.Label52, Me.車型_tb, Me.Label45, Me.年_tb, Me.Label43, Me.引擎號碼1_tb, Me.Label46, Me.輪胎尺寸_tb})
            Me.Panel6.Controls.AddRange({Me.Label33, Me.里程_tb, Me.Label44, Me.保養預示_tb, Me.Label47, Me.備註1_tb, Me.GroupBox3, Me.GroupBox4})
            Me.GroupBox3.Controls.AddRange({Me.Label57, Me.工資_tb, Me.Label58, Me.零件_tb, Me.Label40, Me.總計_tb, Me.Label38, Me.稅金_tb})
            Me.GroupBox3.Controls.AddRange({Me.Label36, Me.應收合計_tb})
            Me.GroupBox4.Controls.AddRange({Me.Label34, Me.現金_tb, Me.Label37, Me.支票_tb, Me.Label39, Me.信用卡_tb, Me.Label35, Me.賒帳_tb})
            Me.GroupBox4.Controls.AddRange({Me.全部_tb})
            Me.Panel2.Controls.AddRange({Me.收支單中新增一筆資料_bt, Me.收支單中新增一筆空白資料_bt, Me.刪除選中的一筆資料_bt, Me.申請_bt, Me.Label30, Me.TextBox1, Me.明細表_dgv})
            Me.Panel5.Controls.AddRange({Me.收支單中新增一筆資料1_bt, Me.收支單中新增一筆空白資料1_bt, Me.刪除選中的一筆資料1_bt, Me.申請1_bt, Me.庫存量1, Me.明細表1_dgv})
            Me.Panel3.Controls.AddRange({Me.Label25, Me.選擇供應商_cb, Me.查詢物_bt, Me.顯示成本_cb, Me.物料_dgv, Me.Label24, Me.料號_tb, Me.Label23})
            Me.Panel3.Controls.AddRange({Me.流水號_tb, Me.Label28, Me.品名, Me.成本, Me.狀態_tb, Me.料號1_tb, Me.供應商編號_tb, Me.庫存_dgv})
            Me.Panel7.Controls.AddRange({Me.註解1_tb, Me.註解2_tb, Me.註解3_tb, Me.註解4_tb, Me.Button3})
            Me.Name = "車輛銷售管理"
            Me.Text = "車輛銷售管理"
            Me.ClientSize = New Size(1400, 830)
        End Sub
    End Class
End Namespace
