' Runs an automatic lamp-lighting form: it lists lighting orders, shows the order's people in a
' grid with one checkbox per lamp type for the chosen year, and writes the checked lamps back as
' detail rows. Every query goes through SQL_業務管理系統 routines and the shared dr, da and conn, with
' inputs placed in shared fields such as PA, PA1, PA2 and SQL2 before each call, and conn is
' closed after each read. Helper grids hold the lookup results: lamp types in 明細表1_dgv, accounts
' in 明細表2_dgv, receipts in 收款_dgv, remaining counts in 剩餘燈_dgv and per-order checks in 控制表1_dgv.
' Clicking an order picks its year and rebuilds the grid through Set_清單2; confirming walks the
' checked cells, inserts them and then reloads both lists.
Imports System.Data.SqlClient
Namespace RALSATEC
Public Class 自動點燈系統
    ''' <summary>
    ''' Last serial built by Set_流水號, in the form "D" followed by eight digits; it is copied to PA7
    ''' before each detail insert.
    ''' </summary>
    Dim 新流水1 As String

    ''' <summary>
    ''' Loads the year list, defaults the year to the current ROC year, then builds the control list
    ''' and the detail grid; 明細表_dgv is disabled here, so its rows are filled by code.
    ''' </summary>
    Private Sub 自動點燈系統_Load(sender As Object, e As EventArgs) Handles Me.Load
        明細表_dgv.BringToFront()
        '-------------------------------------------------------------------->點燈年份
        Call SQL_業務管理系統.SQL_燈年份()
        年度_cb.Items.Clear()
        ' Each reader row adds one year entry, and conn is closed only after the reader has been
        ' drained.
        Do While dr.Read
            年度_cb.Items.Add(dr("年度"))
        Loop
        conn.Close()
        Dim 西元年 As Integer = Date.Now.Year
        ' The year is kept in the ROC calendar: for example 2024 − 1911 = 113, which becomes the
        ' combo text.
        Dim 民國年 As Integer = 西元年 - 1911
        年度_cb.Text = 民國年.ToString
        '--------------------------------------->共用資料
        明細表_dgv.Enabled = False

        ' Set_清單2 reads 年度_cb.Text and 單號_tb.Text itself, so the year has to be set before this
        ' call.
        Set_清單1()  '-------------------------------------------------------------->控制表data
        Set_清單2()  '-------------------------------------------------------------->明細表data
        '--------------------------------------->共用資料
        PA = 年度_cb.Text
        Set_清單7()  '-------------------------------------------------------------->剩餘燈數
        Set_清單3()  '-------------------------------------------------------------->自動點燈用燈種
        Set_清單4()  '-------------------------------------------------------------->自動點燈用科目
    End Sub


    ''' <summary>
    ''' Changing the year refreshes the remaining counts, lamp types and accounts, and rebuilds 明細表_dgv.
    ''' </summary>
    Private Sub 年度_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年度_cb.SelectedIndexChanged
        ' PA must hold the year before the reloads below; Set_清單2 at the end also reassigns PA and
        ' PA1 and rebuilds the grid columns from the refreshed lamp types.
        PA = 年度_cb.Text
        Set_清單7()  '-------------------------------------------------------------->剩餘燈數
        Set_清單3()  '-------------------------------------------------------------->自動點燈用燈種
        Set_清單4()  '-------------------------------------------------------------->自動點燈用科目
        Set_清單2()  '-------------------------------------------------------------->明細表data
    End Sub


    ''' <summary>
    ''' Loads the control list into 控制表_dgv, leaves only columns 0 and 8 visible, then drops each
    ''' order for which 控制表1_dgv, reloaded per order by Set_清單8, has no row with any of CH1–CH10 set
    ''' to True.
    ''' </summary>
    Private Sub Set_清單1()
        Dim ds As New DataSet
        控制表_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 30
        控制表_dgv.AllowUserToAddRows = False
        控制表_dgv.RowTemplate.Height = 30
        Call SQL_業務管理系統.SQL_自動點燈_控制表清單()
        da.Fill(ds)
        控制表_dgv.DataSource = ds.Tables(0)
        conn.Close()
        ''-------------------------------DATAGRIDVIEW SET--
        Dim FontSun_sub As New Font("微軟正黑體", 9)   '-----------Font設置
        控制表_dgv.RowsDefaultCellStyle.Font = FontSun_sub

        控制表_dgv.Columns(0).FillWeight = 60       '----FillWeight(預設是100)，100% AutoSizeColumnsMode繪填滿表單
        控制表_dgv.Columns(8).FillWeight = 40
        控制表_dgv.Columns(11).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(1).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(2).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(10).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(3).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(4).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(5).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(6).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(7).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.Columns(9).Visible = False      '------------------欄位顯示與不顯示
        控制表_dgv.PerformLayout()
        '«««««««««««««««判斷所有點燈記錄（是否有未點燈的）««««««««««««««««««««««««««««««««««««««««««««««««««««««««
        Dim ROW_List As New List(Of Integer)
        ' For each listed order, PA2 carries its 單號 into Set_清單8, which replaces 控制表1_dgv's data,
        ' so that grid holds only the current order's rows during this pass.
        For ROW1 As Integer = 0 To 控制表_dgv.Rows.Count - 1
            PA2 = 控制表_dgv.Rows(ROW1).Cells("單號").Value.ToString
            Call Set_清單8()             '----------------------------------------------------查未點控制表
            Dim 全未點 As Boolean = True
            ' An order with no rows at all is treated the same as one whose rows are all unlit, so
            ' it is removed too.
            If 控制表1_dgv.Rows.Count = 0 Then
                全未點 = True
            Else
                For ROW2 As Integer = 0 To 控制表1_dgv.Rows.Count - 1
                    Dim rowreal = 控制表1_dgv.Rows(ROW2)
                    Dim isPointed As Boolean = False  '--------------------檢查每一個 CH1 ~ CH10
                    ' Example: a row with CH1 = DBNull, CH2 = False and CH3 = True counts as lit
                    ' at CH3; DBNull cells are skipped because Convert.ToBoolean throws on DBNull.
                    For channel As Integer = 1 To 10
                        Dim columnName As String = "CH" & channel.ToString
                        If Not IsDBNull(rowreal.Cells(columnName).Value) Then
                            If Convert.ToBoolean(rowreal.Cells(columnName).Value) Then   '---檢查是否為 TRUE
                                isPointed = True
                                Exit For   '-----------------------------------只要有一個 TRUE，就表示已點
                            End If
                        End If
                    Next
                    ' One lit row is enough to keep the order, so the outer scan stops at the
                    ' first one.
                    If isPointed = True Then    '--------------------只要任一行有點，就剔除這筆
                        全未點 = False
                        Exit For
                    End If
                Next
            End If

            If 全未點 Then
                ' These grid row indexes are used as DataTable row indexes below, which relies on
                ' the freshly bound grid still being in table order.
                ROW_List.Add(ROW1)
            End If
        Next
        ' Removing from the highest index down keeps the lower indexes in ROW_List pointing at the
        ' same rows. The rows go from the bound table: under Mono, Rows.RemoveAt on a bound grid
        ' drops the wrong row.
        For i As Integer = ROW_List.Count - 1 To 0 Step -1
            CType(控制表_dgv.DataSource, DataTable).Rows.RemoveAt(ROW_List(i))
        Next
        '«««««««««««««««判斷所有點燈記錄««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««««
    End Sub


    ''' <summary>
    ''' Rebuilds 明細表_dgv from scratch: refreshes the helper grids for the year and order, builds
    ''' fixed columns plus one checkbox column per lamp type row in 明細表1_dgv, then adds one row per
    ''' receipt in 收款_dgv with its CH flags copied into those checkboxes.
    ''' </summary>
    Private Sub Set_清單2()
        ' Under Mono, clearing the columns under a current cell throws.
        明細表_dgv.CurrentCell = Nothing
        明細表_dgv.Columns.Clear()
        '################################################################################################################# 
        Dim ds As New DataSet
        明細表_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        明細表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表_dgv.ColumnHeadersHeight = 30
        明細表_dgv.AllowUserToAddRows = False
        明細表_dgv.RowTemplate.Height = 30
        ' PA and PA1 are reassigned from the controls before the helper reloads; 點燈確認_bt_Click
        ' leaves PA holding the order number, and this resets it to the year.
        PA = 年度_cb.Text
        PA1 = 單號_tb.Text
        Call Set_清單7()             '----------------------------------------------------更新剩餘燈
        Call Set_清單6()             '----------------------------------------------------更新未安燈
        Call Set_清單5()             '----------------------------------------------------明細表-收款資料清單
        ' Set_清單3 must run before the column build, since the checkbox column count and their
        ' header names come from 明細表1_dgv's rows.
        Call Set_清單3()             '----------------------------------------------------更新可用的燈種總表
        Call Set_清單4()             '----------------------------------------------------更新可用的科目總表
        '++++++++++++++++++++++++++++++++產生新的dgv  DataGridViewCheckBoxColumn+++++++++++++++++++++++++
        SQL2 = ""
        ' SQL2 gets one exclusion per account in 明細表2_dgv, with single quotes doubled; e.g.
        ' accounts A01 and O'B give " AND (編號 NOT LIKE N'A01') AND (編號 NOT LIKE N'O''B')". With no
        ' accounts SQL2 stays empty.
        For rowQ_科目 As Integer = 0 To 明細表2_dgv.Rows.Count - 1
            SQL2 = SQL2 & " AND (編號 NOT LIKE N'" & 明細表2_dgv("科目編號", rowQ_科目).Value.ToString.Replace("'", "''") & "')"
        Next
        Call SQL_業務管理系統.SQL_燈科目讀取1()
        科目_cb.Items.Clear()
        編號_cb.Items.Clear()
        ' 科目_cb and 編號_cb are filled in step from the same rows, so the same index in both combos
        ' refers to one account record.
        Do While dr.Read
            科目_cb.Items.Add(dr("會計科目"))
            編號_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()

        '=========================================
        '列出資料表中所有欄位，建立到dataGridView中
        '=========================================
        Dim strNAME As String


        ' Fixed columns take indexes 0–7 in this order: 姓名, 查, 性別, 生肖, 會計科目, 課目編號, 內容, 非點燈收款. The
        ' checkbox columns therefore start at index 8, which the CH copy below and 點燈確認_bt_Click
        ' rely on.
        strNAME = "姓名"
        Dim column1 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 30}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column1)

        strNAME = "查"
        Dim column1_查 As New DataGridViewImageColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 15}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column1_查)

        strNAME = "性別"
        Dim column2 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 20}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column2)

        strNAME = "生肖"
        Dim column2_ As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 20}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column2_)

        strNAME = "會計科目"
        Dim column3 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 40}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column3)

        strNAME = "課目編號"
        Dim column4 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 40}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column4)

        strNAME = "內容"
        Dim column5 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 130}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column5)

        strNAME = "非點燈收款"
        Dim column6 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 50}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column6)

        For i = 0 To 明細表1_dgv.Rows.Count - 1     '--------------------------------------------------20220905
            ' Each checkbox column is named and titled by column 0 of its lamp type row; two lamp
            ' type rows with the same value would give two columns with the same Name.
            strNAME = 明細表1_dgv(0, i).Value.ToString
            Dim dgvCBColumn As New DataGridViewCheckBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 20}
            明細表_dgv.Columns.Add(dgvCBColumn)
        Next


        ' 金額 and 項 follow the checkboxes, at indexes 8+n and 9+n for n lamp types.
        strNAME = "金額"
        Dim column7 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 40}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column7)

        strNAME = "項"
        Dim column8 As New DataGridViewTextBoxColumn With {.HeaderText = strNAME, .Name = strNAME, .FillWeight = 40}  '上下字距太大，所以增加 40乘 100%
        明細表_dgv.Columns.Add(column8)


        ''-------------------------------DATAGRIDVIEW SET--
        Dim FontSun_sub As New Font("微軟正黑體", 9)   '-----------Font設置
        明細表_dgv.ColumnHeadersDefaultCellStyle.Font = FontSun_sub
        明細表_dgv.RowsDefaultCellStyle.Font = FontSun_sub
        明細表_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        明細表_dgv.Columns("金額").ReadOnly = True    '------------------不可編輯
        明細表_dgv.Columns("會計科目").ReadOnly = True    '------------------不可編輯
        明細表_dgv.Columns("性別").ReadOnly = True    '------------------不可編輯
        明細表_dgv.Columns("生肖").ReadOnly = True    '------------------不可編輯

        明細表_dgv.Columns("課目編號").Visible = False    '------------------欄位顯示與不顯示 2022011
        明細表_dgv.Columns("項").Visible = False    '------------------欄位顯示與不顯示 2022011
        明細表_dgv.Columns("查").Visible = False    '------------------欄位顯示與不顯示 2022011
        明細表_dgv.Columns("會計科目").Visible = False    '------------------欄位顯示與不顯示 2022011
        明細表_dgv.Columns("內容").Visible = False    '------------------欄位顯示與不顯示
        明細表_dgv.Columns("非點燈收款").Visible = False    '------------------欄位顯示與不顯示
        明細表_dgv.Columns("金額").Visible = False    '------------------欄位顯示與不顯示
        明細表_dgv.PerformLayout()

        明細表_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"    '------------------數字千位號
        明細表_dgv.Columns("非點燈收款").DefaultCellStyle.Format = "#,##0"    '------------------數字千位號

        明細表_dgv.Columns("非點燈收款").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    '-------靠右
        明細表_dgv.Columns("非點燈收款").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight    '-------靠右

        明細表_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    '-------靠右
        明細表_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight    '-------靠右

        明細表_dgv.Columns("姓名").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '-------置中
        明細表_dgv.Columns("姓名").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter    '-------置中

        ' 查 is an image column so each row can show the search icon set in Set_明細; Zoom scales the
        ' icon to the cell.
        Dim column_img As DataGridViewImageColumn = DirectCast(明細表_dgv.Columns("查"), DataGridViewImageColumn)
        column_img.ImageLayout = DataGridViewImageCellLayout.Zoom

        If 收款_dgv.Rows.Count > 0 Then
            ' totak_celu is the lamp type count plus 5, so each test totak_celu >= 5+k below means
            ' there are at least k lamp types, and CHk goes to column 7+k, the k-th checkbox.
            Dim totak_celu As Integer = 明細表1_dgv.Rows.Count + 5
            ' Set_明細 inserts a blank row at index 0 and each receipt is written into that row, so
            ' receipts appear in reverse order: with three receipts the last one is on top and 項
            ' reads 3, 2, 1 from the top down.
            For row_house As Integer = 0 To 收款_dgv.Rows.Count - 1              '-------------------------20220904
                Call Set_明細()
                明細表_dgv("姓名", 0).Value = 收款_dgv("姓名", row_house).Value.ToString   '-------------------20220904
                明細表_dgv("會計科目", 0).Value = 收款_dgv("會計科目", row_house).Value.ToString   '-------------------20220904
                明細表_dgv("課目編號", 0).Value = 收款_dgv("科目編號", row_house).Value.ToString   '-------------------20220904
                明細表_dgv("內容", 0).Value = 收款_dgv("內容", row_house).Value.ToString   '-------------------20220904
                明細表_dgv("非點燈收款", 0).Value = CInt(收款_dgv("非點燈收款", row_house).Value.ToString)   '-------------------20220904
                明細表_dgv("性別", 0).Value = 收款_dgv("性別", row_house).Value.ToString   '-------------------20220904
                明細表_dgv("生肖", 0).Value = 收款_dgv("生肖", row_house).Value.ToString   '-------------------20220904

                ' Example: with 3 lamp types totak_celu is 8, so CH1–CH3 go to columns 8–10 and
                ' CH4 onward are skipped, since column 11 is already 金額.
                If totak_celu >= 6 Then                                             '-------------------------20220904
                    If 收款_dgv("CH1", row_house).Value = True Then
                        明細表_dgv(8, 0).Value = True
                    End If
                End If
                If totak_celu >= 7 Then                                             '-------------------------20220904
                    If 收款_dgv("CH2", row_house).Value = True Then
                        明細表_dgv(9, 0).Value = True
                    End If
                End If
                If totak_celu >= 8 Then                                             '-------------------------20220904
                    If 收款_dgv("CH3", row_house).Value = True Then
                        明細表_dgv(10, 0).Value = True
                    End If
                End If
                If totak_celu >= 9 Then                                             '-------------------------20220904
                    If 收款_dgv("CH4", row_house).Value = True Then
                        明細表_dgv(11, 0).Value = True
                    End If
                End If
                If totak_celu >= 10 Then                                             '-------------------------20220904
                    If 收款_dgv("CH5", row_house).Value = True Then
                        明細表_dgv(12, 0).Value = True
                    End If
                End If
                If totak_celu >= 11 Then                                             '-------------------------20220904
                    If 收款_dgv("CH6", row_house).Value = True Then
                        明細表_dgv(13, 0).Value = True
                    End If
                End If
                If totak_celu >= 12 Then                                             '-------------------------20220904
                    If 收款_dgv("CH7", row_house).Value = True Then
                        明細表_dgv(14, 0).Value = True
                    End If
                End If
                If totak_celu >= 13 Then                                             '-------------------------20220904
                    If 收款_dgv("CH8", row_house).Value = True Then
                        明細表_dgv(15, 0).Value = True
                    End If
                End If
                If totak_celu >= 14 Then                                             '-------------------------20220904
                    If 收款_dgv("CH9", row_house).Value = True Then
                        明細表_dgv(16, 0).Value = True
                    End If
                End If
                If totak_celu >= 15 Then                                             '-------------------------20220904
                    If 收款_dgv("CH10", row_house).Value = True Then
                        明細表_dgv(17, 0).Value = True
                    End If
                End If


            Next
        End If

        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Loads lamp types and prices into 明細表1_dgv; its row order fixes the order of the checkbox
    ''' columns in 明細表_dgv, and its 燈種, 價格 and 排序 columns are read when confirming.
    ''' </summary>
    Private Sub Set_清單3()
        '################################################################################################################# 
        Dim ds As New DataSet
        明細表1_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        明細表1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表1_dgv.ColumnHeadersHeight = 30
        明細表1_dgv.AllowUserToAddRows = False
        明細表1_dgv.RowTemplate.Height = 30
        Call SQL_業務管理系統.SQL_燈價格查詢()
        da.Fill(ds)
        明細表1_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Loads the account list into 明細表2_dgv; Set_清單2 reads its 科目編號 column to build SQL2.
    ''' </summary>
    Private Sub Set_清單4()
        '################################################################################################################# 
        Dim ds As New DataSet
        明細表2_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        明細表2_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表2_dgv.ColumnHeadersHeight = 30
        明細表2_dgv.AllowUserToAddRows = False
        明細表2_dgv.RowTemplate.Height = 30
        Call SQL_業務管理系統.SQL_燈科目查詢()
        da.Fill(ds)
        明細表2_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Loads receipt rows into 收款_dgv; Set_清單2 reads columns 姓名, 會計科目, 科目編號, 內容, 非點燈收款, 性別, 生肖 and
    ''' CH1–CH10 from it.
    ''' </summary>
    Private Sub Set_清單5()
        '################################################################################################################# 

        Dim ds As New DataSet
        收款_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        收款_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        收款_dgv.ColumnHeadersHeight = 30
        收款_dgv.AllowUserToAddRows = False
        收款_dgv.RowTemplate.Height = 30

        Call SQL_業務管理系統.SQL_點燈_收款查詢()
        da.Fill(ds)
        收款_dgv.DataSource = ds.Tables(0)
        conn.Close()

        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Loads the unlit list into 未安燈_dgv, using the same bind-then-close pattern as the other
    ''' loaders.
    ''' </summary>
    Private Sub Set_清單6()
        '################################################################################################################# 

        Dim ds As New DataSet
        未安燈_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        未安燈_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        未安燈_dgv.ColumnHeadersHeight = 30
        未安燈_dgv.AllowUserToAddRows = False
        未安燈_dgv.RowTemplate.Height = 30
        Call SQL_業務管理系統.SQL_點燈_未安查詢()
        da.Fill(ds)
        未安燈_dgv.DataSource = ds.Tables(0)
        conn.Close()

        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Loads remaining lamp counts into 剩餘燈_dgv and writes them into 剩餘燈_lb, taking column 0 as the
    ''' lamp type and column 1 as the count.
    ''' </summary>
    Private Sub Set_清單7()
        '################################################################################################################# 
        Dim ds As New DataSet
        剩餘燈_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        剩餘燈_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        剩餘燈_dgv.ColumnHeadersHeight = 30
        剩餘燈_dgv.AllowUserToAddRows = False
        剩餘燈_dgv.RowTemplate.Height = 30

        Call SQL_業務管理系統.SQL_點燈_剩餘查詢()
        da.Fill(ds)
        剩餘燈_dgv.DataSource = ds.Tables(0)
        conn.Close()
        剩餘燈_lb.Text = PA & "  年燈種 剩餘數量   "
        ' Example: for year 113 with one row ("X", 1200) the label reads "113  年燈種 剩餘數量   -   X
        ' 1,200   "; CInt needs column 1 to hold a number.
        For i = 0 To 剩餘燈_dgv.Rows.Count - 1
            剩餘燈_lb.Text &= "-   " & 剩餘燈_dgv(0, i).Value.ToString & " " & Format(CInt(剩餘燈_dgv(1, i).Value.ToString), "#,##0") & "   "
        Next
        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Reloads 控制表1_dgv with the control rows for the order number in PA2; Set_清單1 calls it once
    ''' per listed order and reads its CH1–CH10 columns.
    ''' </summary>
    Private Sub Set_清單8()
        '################################################################################################################# 
        Dim ds As New DataSet
        控制表1_dgv.DataSource = Nothing
        ds.Clear()
        '############設置顯示##############
        控制表1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表1_dgv.ColumnHeadersHeight = 30
        控制表1_dgv.AllowUserToAddRows = False
        控制表1_dgv.RowTemplate.Height = 30
        ''------------------------------------拉出未點
        Call SQL_業務管理系統.SQL_自動點燈_未點控制表搜尋()
        da.Fill(ds)
        控制表1_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '################################################################################################################# 
    End Sub


    ''' <summary>
    ''' Inserts a blank detail row at the top of 明細表_dgv, numbers it one above the previous top
    ''' row's 項, and resets its values and search icon; callers then fill row 0.
    ''' </summary>
    Private Sub Set_明細()
        Dim 必填 As Integer
        If 明細表_dgv.Rows.Count = 0 Then
            必填 = 1
        End If
        明細表_dgv.Rows.Insert(0) '-----新增一行
        ' After the insert the previous top row is at index 1; e.g. if it had 項 = 4 the new row
        ' gets 5. With an empty grid 必填 stays 1.
        If 明細表_dgv.Rows.Count > 1 Then
            必填 = CInt(明細表_dgv("項", 1).Value) + 1   '-----------新增前項目後+1
        End If
        For row_house As Integer = 5 To 明細表1_dgv.Rows.Count + 4   '--------20220905
            明細表_dgv(row_house, 0).Value = False
        Next
        明細表_dgv("非點燈收款", 0).Value = 0
        明細表_dgv("金額", 0).Value = 0
        明細表_dgv("項", 0).Value = 必填
        明細表_dgv("姓名", 0).Value = ""
        明細表_dgv("會計科目", 0).Value = ""      '--------------20220811
        明細表_dgv("課目編號", 0).Value = ""
        明細表_dgv("內容", 0).Value = ""
        明細表_dgv("生肖", 0).Value = ""
        明細表_dgv("性別", 0).Value = ""
        ''---------------------------------------------------------明細查詢 按鈕
        明細表_dgv.Rows(0).Cells("查").Value = My.Resources.Search
    End Sub


    ''' <summary>
    ''' Clicking a control row selects that order, taking 單號 from column 0 and the group from hidden
    ''' column 10, then sets its year and rebuilds the detail grid.
    ''' </summary>
    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        ' RowIndex -1 is the header row, which has no order.
        If e.RowIndex = -1 Then Exit Sub

        單號_tb.Text = 控制表_dgv(0, e.RowIndex).Value.ToString
        群組編號_cb.Text = 控制表_dgv(10, e.RowIndex).Value.ToString

        ' PA20 carries the order number into the year lookup; when the order has a year it
        ' replaces 年度_cb.Text.
        PA20 = 單號_tb.Text
        Call SQL_業務管理系統.SQL_點燈_單號年度查詢()
        If dr.Read Then
            年度_cb.Text = dr("年度").ToString
        Else
            ' With no year on record and none chosen, the current ROC year is used; e.g.
            ' "2024/05/01" gives 2024 − 1911 = 113.
            If 年度_cb.Text = "" Then
                年度_cb.Text = CInt(Strings.Left(Format(Today, "yyyy/MM/dd"), 4)) - 1911
            End If
        End If
        conn.Close()

        ' Set_清單2 reads 單號_tb and 年度_cb as set above, so it must come last.
        Set_清單2()  '-------------------------------------------------------------->明細表data
    End Sub


    ''' <summary>
    ''' Writes the lamps for the current order: marks the control record, deletes the order's detail
    ''' rows, then inserts one detail row per checked lamp cell, each with a fresh serial and a
    ''' position from the search query.
    ''' </summary>
    Private Sub 點燈確認_bt_Click(sender As Object, e As EventArgs) Handles 點燈確認_bt.Click
        ' And evaluates both sides; both must hold: a year chosen and at least one detail row.
        If 年度_cb.Text <> "" And 明細表_dgv.Rows.Count > 0 Then
            Call CB選擇清單(年度_cb, 年度_cb.Text)

            ' PA now holds the order number, not the year, for the update and delete that follow;
            ' Set_清單2 later restores it from 年度_cb.
            PA = 單號_tb.Text
            '----------------------------------------------------------------------------------Update控制表
            Call SQL_業務管理系統.SQL_點燈_控制表已點燈修改()
            Call SQL_業務管理系統.SQL_點燈_明細表刪除()
            conn.Close()

            ' PA2 (name) and PA6 (year) are set once per detail row; PA3, PA4, PA21 and PA7 are
            ' set per checked lamp.
            For row_house As Integer = 0 To 明細表_dgv.Rows.Count - 1

                PA2 = 明細表_dgv("姓名", row_house).Value.ToString
                PA6 = 年度_cb.Text
                ' Checkbox columns start at 8, so column row_sub maps to lamp type row row_sub −
                ' 8; e.g. with 2 lamp types, columns 8 and 9 map to rows 0 and 1.
                For row_sub As Integer = 8 To 7 + 明細表1_dgv.Rows.Count
                    If 明細表_dgv(row_sub, row_house).Value = True Then

                        ' Set_流水號 runs before each insert and reads the stored serial, so each
                        ' inserted row gets the next number.
                        Call Set_流水號()
                        PA3 = 明細表1_dgv("燈種", row_sub - 8).Value.ToString
                        PA4 = 明細表1_dgv("價格", row_sub - 8).Value.ToString
                        '<<<<<<<<排序<<<<<<<<<
                        If 明細表1_dgv("排序", row_sub - 8).Value.ToString = "順排" Then
                            ' 排序 "順排" gives an empty order suffix; any other value gives "DESC"
                            ' for the position search.
                            PA21 = ""
                        Else
                            PA21 = "DESC"                                                               '-----倒排
                        End If

                        Call SQL_業務管理系統.SQL_點燈自動搜尋位置()                                     '-----點燈編號
                        ' When the search returns no position the lamp is not inserted and the
                        ' loop goes on; the success message still shows.
                        If dr.Read Then
                            PA5 = dr("編號").ToString
                            Call SQL_業務管理系統.SQL_點燈明細新增()
                        End If
                        conn.Close()
                    End If
                Next

            Next
            ' After success the order number is cleared, so the Set_清單2 call below rebuilds with
            ' an empty PA1.
            MsgBox("點燈成功!!")
            單號_tb.Text = ""
            Call Set_清單1()  '-------------------------------------------------------------->控制表data
            Call Set_清單2()  '-------------------------------------------------------------->明細表data

        Else
            MsgBox("年度未選擇或明細表無資料")
        End If
    End Sub


    ''' <summary>
    ''' Builds the next serial from the one returned by the serial query and stores it in 新流水1 and
    ''' PA7.
    ''' </summary>
    Private Sub Set_流水號()            '--------流水號
        Call SQL_業務管理系統.SQL_點燈_明細表流水號查詢()
        ' With no serial row the value falls back to "D00000000".
        If dr.Read Then
            Dim 流水號 As String = dr("流水號").ToString
            ' Substring(1) drops the leading letter; Integer.Parse throws if the rest is not
            ' digits.
            Dim 目前數字 As Integer = Integer.Parse(流水號.Substring(1))  ' 取出數字部分並轉換為整數
            Dim 新數字 As Integer = 目前數字 + 1    ' 將數字加一
            ' Example: "D00000041" → 41 → 42 → "D00000042". PadLeft does not cut, so 99999999 + 1
            ' gives nine digits, "D100000000".
            Dim 新的編號 As String = 新數字.ToString().PadLeft(8, "0"c)  ' 將數字轉換為 8 位數字的字串
            新流水1 = "D" & 新的編號  '-------------流水號格式"D00000001"
        Else
            新流水1 = "D00000000"
        End If
        PA7 = 新流水1
        conn.Close()
    End Sub
End Class
End Namespace
