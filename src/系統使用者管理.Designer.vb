Namespace RALSATEC
Partial Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ds = New DataSet
        ds1 = New DataSet
    End Sub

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

    '注意: 以下為 Windows Form 設計工具所需的程序
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.OpenFileDialog1 = New OpenFileDialog With {.InitialDirectory = Application.StartupPath, .FileName = "系統使用者權限表.xls", .Filter = "Excel|*.xls;*.xlsx|All Files|*.*"}
        Me.Panel1 = New Panel With {.Name = "Panel1", .Dock = DockStyle.Top, .Height = 150}
        Me.Label15 = New Label With {.Name = "Label15", .Text = "使用者資料", .Location = New Point(10, 15), .AutoSize = True}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "姓名", .Location = New Point(85, 15), .AutoSize = True}
        Me.姓名_tb = New TextBox With {.Name = "姓名_tb", .Location = New Point(145, 12), .Size = New Size(110, 25)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "帳號", .Location = New Point(265, 15), .AutoSize = True}
        Me.帳號_tb = New TextBox With {.Name = "帳號_tb", .Location = New Point(325, 12), .Size = New Size(110, 25)}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "密碼", .Location = New Point(445, 15), .AutoSize = True}
        Me.密碼_tb = New TextBox With {.Name = "密碼_tb", .Location = New Point(505, 12), .Size = New Size(110, 25)}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "ID卡號", .Location = New Point(625, 15), .AutoSize = True}
        Me.ID_tb = New TextBox With {.Name = "ID_tb", .Location = New Point(685, 12), .Size = New Size(110, 25)}
        Me.Label10 = New Label With {.Name = "Label10", .Text = "NAS帳號", .Location = New Point(805, 15), .AutoSize = True}
        Me.NAS帳號_tb = New TextBox With {.Name = "NAS帳號_tb", .Location = New Point(865, 12), .Size = New Size(110, 25)}
        Me.Label11 = New Label With {.Name = "Label11", .Text = "NAS密碼", .Location = New Point(985, 15), .AutoSize = True}
        Me.NAS密碼_tb = New TextBox With {.Name = "NAS密碼_tb", .Location = New Point(1045, 12), .Size = New Size(110, 25)}
        Me.Label16 = New Label With {.Name = "Label16", .Text = "組織", .Location = New Point(10, 50), .AutoSize = True}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "部門", .Location = New Point(85, 50), .AutoSize = True}
        Me.部門_cb = New ComboBox With {.Name = "部門_cb", .Location = New Point(145, 47), .Size = New Size(110, 25)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "處別", .Location = New Point(265, 50), .AutoSize = True}
        Me.處別_cb = New ComboBox With {.Name = "處別_cb", .Location = New Point(325, 47), .Size = New Size(110, 25)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "課別", .Location = New Point(445, 50), .AutoSize = True}
        Me.課別_cb = New ComboBox With {.Name = "課別_cb", .Location = New Point(505, 47), .Size = New Size(110, 25)}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "組別", .Location = New Point(625, 50), .AutoSize = True}
        Me.組別_cb = New ComboBox With {.Name = "組別_cb", .Location = New Point(685, 47), .Size = New Size(110, 25)}
        Me.Label9 = New Label With {.Name = "Label9", .Text = "職稱", .Location = New Point(805, 50), .AutoSize = True}
        Me.職稱_cb = New ComboBox With {.Name = "職稱_cb", .Location = New Point(865, 47), .Size = New Size(110, 25)}
        Me.級別_cb = New ComboBox With {.Name = "級別_cb", .Location = New Point(985, 47), .Size = New Size(110, 25)}
        Me.Label17 = New Label With {.Name = "Label17", .Text = "功能", .Location = New Point(10, 87), .AutoSize = True}
        Me.新增_bt = New Button With {.Name = "新增_bt", .Text = "新增準備", .Location = New Point(85, 82), .Size = New Size(95, 30)}
        Me.確認新增_bt = New Button With {.Name = "確認新增_bt", .Text = "確認新增", .Location = New Point(185, 82), .Size = New Size(95, 30)}
        Me.修改1_bt = New Button With {.Name = "修改1_bt", .Text = "修改", .Location = New Point(285, 82), .Size = New Size(95, 30)}
        Me.修改_bt = New Button With {.Name = "修改_bt", .Text = "修改存檔", .Location = New Point(385, 82), .Size = New Size(95, 30)}
        Me.刪除_bt = New Button With {.Name = "刪除_bt", .Text = "刪除", .Location = New Point(485, 82), .Size = New Size(95, 30)}
        Me.查詢_bt = New Button With {.Name = "查詢_bt", .Text = "查詢", .Location = New Point(585, 82), .Size = New Size(95, 30)}
        Me.顯示密碼_bt = New Button With {.Name = "顯示密碼_bt", .Text = "顯示密碼", .Location = New Point(685, 82), .Size = New Size(95, 30)}
        Me.隱藏密碼_bt = New Button With {.Name = "隱藏密碼_bt", .Text = "隱藏密碼", .Location = New Point(785, 82), .Size = New Size(95, 30)}
        Me.指定預設權限_bt = New Button With {.Name = "指定預設權限_bt", .Text = "指定預設權限", .Location = New Point(885, 82), .Size = New Size(95, 30)}
        Me.導出_bt = New Button With {.Name = "導出_bt", .Text = "列印成EXCEL", .Location = New Point(985, 82), .Size = New Size(95, 30)}
        Me.Label12 = New Label With {.Name = "Label12", .Text = "間距", .Location = New Point(10, 121), .AutoSize = True}
        Me.小間距1_ch = New CheckBox With {.Name = "小間距1_ch", .Text = "小間距", .Location = New Point(85, 118), .AutoSize = True}
        Me.中間距1_ch = New CheckBox With {.Name = "中間距1_ch", .Text = "中間距", .Location = New Point(165, 118), .AutoSize = True}
        Me.大間距1_ch = New CheckBox With {.Name = "大間距1_ch", .Text = "大間距", .Location = New Point(245, 118), .AutoSize = True}
        Me.Label20 = New Label With {.Name = "Label20", .Text = "預設權限", .Location = New Point(345, 121), .AutoSize = True}
        Me.預設權限_dgv = New DataGridView With {.Name = "預設權限_dgv", .Location = New Point(425, 115), .Size = New Size(300, 30)}
        Me.清單_dgv = New DataGridView With {.Name = "清單_dgv", .Dock = DockStyle.Fill, .ReadOnly = True, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Me.系統權限 = New TabControl With {.Name = "系統權限", .Dock = DockStyle.Right, .Width = 600}
        Me.TabPage1 = New TabPage With {.Name = "TabPage1", .Text = "權限 1-16", .AutoScroll = True}
        Me.TabPage2 = New TabPage With {.Name = "TabPage2", .Text = "權限 17-32", .AutoScroll = True}
        Me.TabPage3 = New TabPage With {.Name = "TabPage3", .Text = "權限 33-48", .AutoScroll = True}
        Me.TabPage4 = New TabPage With {.Name = "TabPage4", .Text = "權限 49-64", .AutoScroll = True}
        Me.TabPage5 = New TabPage With {.Name = "TabPage5", .Text = "權限 65-80", .AutoScroll = True}
        Me.TabPage6 = New TabPage With {.Name = "TabPage6", .Text = "權限 81-96", .AutoScroll = True}
        Me.TabPage7 = New TabPage With {.Name = "TabPage7", .Text = "權限 97-112", .AutoScroll = True}
        Me.TabPage8 = New TabPage With {.Name = "TabPage8", .Text = "權限 113-128", .AutoScroll = True}
        Me.CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CC01(001)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Text = "CC02(002)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox3 = New CheckBox With {.Name = "CheckBox3", .Text = "CC03(003)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox4 = New CheckBox With {.Name = "CheckBox4", .Text = "CC04(004)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox5 = New CheckBox With {.Name = "CheckBox5", .Text = "CC05(005)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox6 = New CheckBox With {.Name = "CheckBox6", .Text = "CC06(006)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox7 = New CheckBox With {.Name = "CheckBox7", .Text = "CC07(007)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox8 = New CheckBox With {.Name = "CheckBox8", .Text = "CC08(008)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox9 = New CheckBox With {.Name = "CheckBox9", .Text = "CC09(009)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox10 = New CheckBox With {.Name = "CheckBox10", .Text = "CC10(010)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox11 = New CheckBox With {.Name = "CheckBox11", .Text = "CC11(011)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox12 = New CheckBox With {.Name = "CheckBox12", .Text = "CC12(012)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox13 = New CheckBox With {.Name = "CheckBox13", .Text = "CC13(013)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox14 = New CheckBox With {.Name = "CheckBox14", .Text = "CC14(014)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox15 = New CheckBox With {.Name = "CheckBox15", .Text = "CC15(015)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox16 = New CheckBox With {.Name = "CheckBox16", .Text = "CC16(016)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox17 = New CheckBox With {.Name = "CheckBox17", .Text = "CC17(017)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox18 = New CheckBox With {.Name = "CheckBox18", .Text = "CC18(018)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox19 = New CheckBox With {.Name = "CheckBox19", .Text = "CC19(019)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox20 = New CheckBox With {.Name = "CheckBox20", .Text = "CC20(020)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox21 = New CheckBox With {.Name = "CheckBox21", .Text = "CC21(021)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox22 = New CheckBox With {.Name = "CheckBox22", .Text = "CC22(022)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox23 = New CheckBox With {.Name = "CheckBox23", .Text = "CC23(023)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox24 = New CheckBox With {.Name = "CheckBox24", .Text = "CC24(024)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox25 = New CheckBox With {.Name = "CheckBox25", .Text = "CC25(025)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox26 = New CheckBox With {.Name = "CheckBox26", .Text = "CC26(026)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox27 = New CheckBox With {.Name = "CheckBox27", .Text = "CC27(027)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox28 = New CheckBox With {.Name = "CheckBox28", .Text = "CC28(028)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox29 = New CheckBox With {.Name = "CheckBox29", .Text = "CC29(029)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox30 = New CheckBox With {.Name = "CheckBox30", .Text = "CC30(030)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox31 = New CheckBox With {.Name = "CheckBox31", .Text = "CC31(031)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox32 = New CheckBox With {.Name = "CheckBox32", .Text = "CC32(032)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox33 = New CheckBox With {.Name = "CheckBox33", .Text = "CC33(033)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox34 = New CheckBox With {.Name = "CheckBox34", .Text = "CC34(034)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox35 = New CheckBox With {.Name = "CheckBox35", .Text = "CC35(035)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox36 = New CheckBox With {.Name = "CheckBox36", .Text = "CC36(036)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox37 = New CheckBox With {.Name = "CheckBox37", .Text = "CC37(037)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox38 = New CheckBox With {.Name = "CheckBox38", .Text = "CC38(038)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox39 = New CheckBox With {.Name = "CheckBox39", .Text = "CC39(039)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox40 = New CheckBox With {.Name = "CheckBox40", .Text = "CC40(040)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox41 = New CheckBox With {.Name = "CheckBox41", .Text = "CC41(041)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox42 = New CheckBox With {.Name = "CheckBox42", .Text = "CC42(042)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox43 = New CheckBox With {.Name = "CheckBox43", .Text = "CC43(043)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox44 = New CheckBox With {.Name = "CheckBox44", .Text = "CC44(044)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox45 = New CheckBox With {.Name = "CheckBox45", .Text = "CC45(045)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox46 = New CheckBox With {.Name = "CheckBox46", .Text = "CC46(046)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox47 = New CheckBox With {.Name = "CheckBox47", .Text = "CC47(047)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox48 = New CheckBox With {.Name = "CheckBox48", .Text = "CC48(048)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox49 = New CheckBox With {.Name = "CheckBox49", .Text = "CC49(049)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox50 = New CheckBox With {.Name = "CheckBox50", .Text = "CC50(050)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox51 = New CheckBox With {.Name = "CheckBox51", .Text = "CC51(051)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox52 = New CheckBox With {.Name = "CheckBox52", .Text = "CC52(052)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox53 = New CheckBox With {.Name = "CheckBox53", .Text = "CC53(053)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox54 = New CheckBox With {.Name = "CheckBox54", .Text = "CC54(054)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox55 = New CheckBox With {.Name = "CheckBox55", .Text = "CC55(055)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox56 = New CheckBox With {.Name = "CheckBox56", .Text = "CC56(056)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox57 = New CheckBox With {.Name = "CheckBox57", .Text = "CC57(057)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox58 = New CheckBox With {.Name = "CheckBox58", .Text = "CC58(058)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox59 = New CheckBox With {.Name = "CheckBox59", .Text = "CC59(059)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox60 = New CheckBox With {.Name = "CheckBox60", .Text = "CC60(060)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox61 = New CheckBox With {.Name = "CheckBox61", .Text = "CC61(061)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox62 = New CheckBox With {.Name = "CheckBox62", .Text = "CC62(062)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox63 = New CheckBox With {.Name = "CheckBox63", .Text = "CC63(063)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox64 = New CheckBox With {.Name = "CheckBox64", .Text = "CC64(064)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox65 = New CheckBox With {.Name = "CheckBox65", .Text = "CC65(065)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox66 = New CheckBox With {.Name = "CheckBox66", .Text = "CC66(066)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox67 = New CheckBox With {.Name = "CheckBox67", .Text = "CC67(067)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox68 = New CheckBox With {.Name = "CheckBox68", .Text = "CC68(068)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox69 = New CheckBox With {.Name = "CheckBox69", .Text = "CC69(069)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox70 = New CheckBox With {.Name = "CheckBox70", .Text = "CC70(070)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox71 = New CheckBox With {.Name = "CheckBox71", .Text = "CC71(071)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox72 = New CheckBox With {.Name = "CheckBox72", .Text = "CC72(072)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox73 = New CheckBox With {.Name = "CheckBox73", .Text = "CC73(073)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox74 = New CheckBox With {.Name = "CheckBox74", .Text = "CC74(074)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox75 = New CheckBox With {.Name = "CheckBox75", .Text = "CC75(075)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox76 = New CheckBox With {.Name = "CheckBox76", .Text = "CC76(076)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox77 = New CheckBox With {.Name = "CheckBox77", .Text = "CC77(077)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox78 = New CheckBox With {.Name = "CheckBox78", .Text = "CC78(078)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox79 = New CheckBox With {.Name = "CheckBox79", .Text = "CC79(079)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox80 = New CheckBox With {.Name = "CheckBox80", .Text = "CC80(080)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox81 = New CheckBox With {.Name = "CheckBox81", .Text = "CC81(081)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox82 = New CheckBox With {.Name = "CheckBox82", .Text = "CC82(082)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox83 = New CheckBox With {.Name = "CheckBox83", .Text = "CC83(083)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox84 = New CheckBox With {.Name = "CheckBox84", .Text = "CC84(084)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox85 = New CheckBox With {.Name = "CheckBox85", .Text = "CC85(085)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox86 = New CheckBox With {.Name = "CheckBox86", .Text = "CC86(086)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox87 = New CheckBox With {.Name = "CheckBox87", .Text = "CC87(087)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox88 = New CheckBox With {.Name = "CheckBox88", .Text = "CC88(088)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox89 = New CheckBox With {.Name = "CheckBox89", .Text = "CC89(089)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox90 = New CheckBox With {.Name = "CheckBox90", .Text = "CC90(090)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox91 = New CheckBox With {.Name = "CheckBox91", .Text = "CC91(091)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox92 = New CheckBox With {.Name = "CheckBox92", .Text = "CC92(092)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox93 = New CheckBox With {.Name = "CheckBox93", .Text = "CC93(093)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox94 = New CheckBox With {.Name = "CheckBox94", .Text = "CC94(094)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox95 = New CheckBox With {.Name = "CheckBox95", .Text = "CC95(095)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox96 = New CheckBox With {.Name = "CheckBox96", .Text = "CC96(096)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox97 = New CheckBox With {.Name = "CheckBox97", .Text = "CC97(097)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox98 = New CheckBox With {.Name = "CheckBox98", .Text = "CC98(098)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox99 = New CheckBox With {.Name = "CheckBox99", .Text = "CC99(099)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox100 = New CheckBox With {.Name = "CheckBox100", .Text = "CC100(100)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox101 = New CheckBox With {.Name = "CheckBox101", .Text = "CC101(101)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox102 = New CheckBox With {.Name = "CheckBox102", .Text = "CC102(102)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox103 = New CheckBox With {.Name = "CheckBox103", .Text = "CC103(103)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox104 = New CheckBox With {.Name = "CheckBox104", .Text = "CC104(104)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox105 = New CheckBox With {.Name = "CheckBox105", .Text = "CC105(105)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox106 = New CheckBox With {.Name = "CheckBox106", .Text = "CC106(106)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox107 = New CheckBox With {.Name = "CheckBox107", .Text = "CC107(107)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox108 = New CheckBox With {.Name = "CheckBox108", .Text = "CC108(108)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox109 = New CheckBox With {.Name = "CheckBox109", .Text = "CC109(109)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox110 = New CheckBox With {.Name = "CheckBox110", .Text = "CC110(110)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox111 = New CheckBox With {.Name = "CheckBox111", .Text = "CC111(111)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox112 = New CheckBox With {.Name = "CheckBox112", .Text = "CC112(112)", .Location = New Point(290, 234), .AutoSize = True}
        Me.CheckBox113 = New CheckBox With {.Name = "CheckBox113", .Text = "CC113(113)", .Location = New Point(10, 10), .AutoSize = True}
        Me.CheckBox114 = New CheckBox With {.Name = "CheckBox114", .Text = "CC114(114)", .Location = New Point(10, 42), .AutoSize = True}
        Me.CheckBox115 = New CheckBox With {.Name = "CheckBox115", .Text = "CC115(115)", .Location = New Point(10, 74), .AutoSize = True}
        Me.CheckBox116 = New CheckBox With {.Name = "CheckBox116", .Text = "CC116(116)", .Location = New Point(10, 106), .AutoSize = True}
        Me.CheckBox117 = New CheckBox With {.Name = "CheckBox117", .Text = "CC117(117)", .Location = New Point(10, 138), .AutoSize = True}
        Me.CheckBox118 = New CheckBox With {.Name = "CheckBox118", .Text = "CC118(118)", .Location = New Point(10, 170), .AutoSize = True}
        Me.CheckBox119 = New CheckBox With {.Name = "CheckBox119", .Text = "CC119(119)", .Location = New Point(10, 202), .AutoSize = True}
        Me.CheckBox120 = New CheckBox With {.Name = "CheckBox120", .Text = "CC120(120)", .Location = New Point(10, 234), .AutoSize = True}
        Me.CheckBox121 = New CheckBox With {.Name = "CheckBox121", .Text = "CC121(121)", .Location = New Point(290, 10), .AutoSize = True}
        Me.CheckBox122 = New CheckBox With {.Name = "CheckBox122", .Text = "CC122(122)", .Location = New Point(290, 42), .AutoSize = True}
        Me.CheckBox123 = New CheckBox With {.Name = "CheckBox123", .Text = "CC123(123)", .Location = New Point(290, 74), .AutoSize = True}
        Me.CheckBox124 = New CheckBox With {.Name = "CheckBox124", .Text = "CC124(124)", .Location = New Point(290, 106), .AutoSize = True}
        Me.CheckBox125 = New CheckBox With {.Name = "CheckBox125", .Text = "CC125(125)", .Location = New Point(290, 138), .AutoSize = True}
        Me.CheckBox126 = New CheckBox With {.Name = "CheckBox126", .Text = "CC126(126)", .Location = New Point(290, 170), .AutoSize = True}
        Me.CheckBox127 = New CheckBox With {.Name = "CheckBox127", .Text = "CC127(127)", .Location = New Point(290, 202), .AutoSize = True}
        Me.CheckBox128 = New CheckBox With {.Name = "CheckBox128", .Text = "CC128(128)", .Location = New Point(290, 234), .AutoSize = True}
        Me.Panel1.Controls.AddRange(New Control() {Me.Label15, Me.Label1, Me.姓名_tb, Me.Label2, Me.帳號_tb, Me.Label3, Me.密碼_tb, Me.Label6})
        Me.Panel1.Controls.AddRange(New Control() {Me.ID_tb, Me.Label10, Me.NAS帳號_tb, Me.Label11, Me.NAS密碼_tb, Me.Label16, Me.Label4, Me.部門_cb})
        Me.Panel1.Controls.AddRange(New Control() {Me.Label5, Me.處別_cb, Me.Label7, Me.課別_cb, Me.Label8, Me.組別_cb, Me.Label9, Me.職稱_cb})
        Me.Panel1.Controls.AddRange(New Control() {Me.級別_cb, Me.Label17, Me.新增_bt, Me.確認新增_bt, Me.修改1_bt, Me.修改_bt, Me.刪除_bt, Me.查詢_bt})
        Me.Panel1.Controls.AddRange(New Control() {Me.顯示密碼_bt, Me.隱藏密碼_bt, Me.指定預設權限_bt, Me.導出_bt, Me.Label12, Me.小間距1_ch, Me.中間距1_ch, Me.大間距1_ch})
        Me.Panel1.Controls.AddRange(New Control() {Me.Label20, Me.預設權限_dgv})
        Me.TabPage1.Controls.AddRange(New Control() {Me.CheckBox1, Me.CheckBox2, Me.CheckBox3, Me.CheckBox4, Me.CheckBox5, Me.CheckBox6, Me.CheckBox7, Me.CheckBox8})
        Me.TabPage1.Controls.AddRange(New Control() {Me.CheckBox9, Me.CheckBox10, Me.CheckBox11, Me.CheckBox12, Me.CheckBox13, Me.CheckBox14, Me.CheckBox15, Me.CheckBox16})
        Me.TabPage2.Controls.AddRange(New Control() {Me.CheckBox17, Me.CheckBox18, Me.CheckBox19, Me.CheckBox20, Me.CheckBox21, Me.CheckBox22, Me.CheckBox23, Me.CheckBox24})
        Me.TabPage2.Controls.AddRange(New Control() {Me.CheckBox25, Me.CheckBox26, Me.CheckBox27, Me.CheckBox28, Me.CheckBox29, Me.CheckBox30, Me.CheckBox31, Me.CheckBox32})
        Me.TabPage3.Controls.AddRange(New Control() {Me.CheckBox33, Me.CheckBox34, Me.CheckBox35, Me.CheckBox36, Me.CheckBox37, Me.CheckBox38, Me.CheckBox39, Me.CheckBox40})
        Me.TabPage3.Controls.AddRange(New Control() {Me.CheckBox41, Me.CheckBox42, Me.CheckBox43, Me.CheckBox44, Me.CheckBox45, Me.CheckBox46, Me.CheckBox47, Me.CheckBox48})
        Me.TabPage4.Controls.AddRange(New Control() {Me.CheckBox49, Me.CheckBox50, Me.CheckBox51, Me.CheckBox52, Me.CheckBox53, Me.CheckBox54, Me.CheckBox55, Me.CheckBox56})
        Me.TabPage4.Controls.AddRange(New Control() {Me.CheckBox57, Me.CheckBox58, Me.CheckBox59, Me.CheckBox60, Me.CheckBox61, Me.CheckBox62, Me.CheckBox63, Me.CheckBox64})
        Me.TabPage5.Controls.AddRange(New Control() {Me.CheckBox65, Me.CheckBox66, Me.CheckBox67, Me.CheckBox68, Me.CheckBox69, Me.CheckBox70, Me.CheckBox71, Me.CheckBox72})
        Me.TabPage5.Controls.AddRange(New Control() {Me.CheckBox73, Me.CheckBox74, Me.CheckBox75, Me.CheckBox76, Me.CheckBox77, Me.CheckBox78, Me.CheckBox79, Me.CheckBox80})
        Me.TabPage6.Controls.AddRange(New Control() {Me.CheckBox81, Me.CheckBox82, Me.CheckBox83, Me.CheckBox84, Me.CheckBox85, Me.CheckBox86, Me.CheckBox87, Me.CheckBox88})
        Me.TabPage6.Controls.AddRange(New Control() {Me.CheckBox89, Me.CheckBox90, Me.CheckBox91, Me.CheckBox92, Me.CheckBox93, Me.CheckBox94, Me.CheckBox95, Me.CheckBox96})
        Me.TabPage7.Controls.AddRange(New Control() {Me.CheckBox97, Me.CheckBox98, Me.CheckBox99, Me.CheckBox100, Me.CheckBox101, Me.CheckBox102, Me.CheckBox103, Me.CheckBox104})
        Me.TabPage7.Controls.AddRange(New Control() {Me.CheckBox105, Me.CheckBox106, Me.CheckBox107, Me.CheckBox108, Me.CheckBox109, Me.CheckBox110, Me.CheckBox111, Me.CheckBox112})
        Me.TabPage8.Controls.AddRange(New Control() {Me.CheckBox113, Me.CheckBox114, Me.CheckBox115, Me.CheckBox116, Me.CheckBox117, Me.CheckBox118, Me.CheckBox119, Me.CheckBox120})
        Me.TabPage8.Controls.AddRange(New Control() {Me.CheckBox121, Me.CheckBox122, Me.CheckBox123, Me.CheckBox124, Me.CheckBox125, Me.CheckBox126, Me.CheckBox127, Me.CheckBox128})
        Me.系統權限.Controls.AddRange(New Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8})
        Me.Controls.AddRange(New Control() {Me.清單_dgv, Me.系統權限, Me.Panel1})
        Me.Text = "系統使用者管理"
        Me.ClientSize = New Size(1260, 720)
    End Sub
End Class
End Namespace
