' Drives the organisation setup screen: a job-title grid plus four unit lists (部門, 處別, 課別, 組別),
' each filled into its own DataSet through the shared adapter da and connection conn. Clicking a
' unit row fills its textbox and reloads the list one level down, filtered by a prefix of that
' code, so the chain runs 部門 → 處別 → 課別 → 組別. The add and modify buttons put inputs in the shared
' PA/PA1 fields, call a SQL_資料庫管理系統 helper, then execute through CmdSet_For_dr between ConnOpen
' and conn.Close. When 組織指定_ch is ticked, unit clicks write into the selected title row, and 批量存檔
' saves every title row.
Namespace RALSATEC
''' <summary>
''' The three 間距 check boxes choose the title row height (25, 45 or 75 pixels). The five DGV位置
''' controls remember the last clicked row of each grid, so a reload puts the current cell back
''' there. 選擇項次_tb holds the title row index that unit clicks and double-clicks write into.
''' </summary>
Public Class 系統組織架構設定
    ''' <summary>
    ''' Rebinds the title grid from a fresh select. The grid is unbound and ds1 is cleared first, so
    ''' Fill does not append to the old rows. Row height follows the spacing boxes: large gives 75,
    ''' medium 45, otherwise 25. Columns 0–4 are made read-only and column 5 stays editable on
    ''' enter.
    ''' </summary>
    Private Sub Set_職稱清單()
        職稱_dgv.DataSource = Nothing : ds1.Clear() '資料初始化
        職稱_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 職稱_dgv.ColumnHeadersHeight = 25
        職稱_dgv.AllowUserToAddRows = False : 職稱_dgv.RowTemplate.Height = If(大間距1_ch.Checked, 75, If(中間距1_ch.Checked, 45, 25)) '允許新增列 / 列寬設定
        ' Fill reads whatever the shared adapter da holds, so this select helper has to run before
        ' it.
        SQL_資料庫管理系統.SQL_職稱清單() '-------------------------------------------------------SQL select
        ' The fixed column indexes below assume the select returns at least six columns in this
        ' order.
        da.Fill(ds1) : 職稱_dgv.DataSource = ds1.Tables(0) : conn.Close() '填入資料
        '
        職稱_dgv.Columns(0).FillWeight = 100 : 職稱_dgv.Columns(1).FillWeight = 120 : 職稱_dgv.Columns(2).FillWeight = 110
        職稱_dgv.Columns(3).FillWeight = 70 : 職稱_dgv.Columns(4).FillWeight = 200 : 職稱_dgv.Columns(5).FillWeight = 30
        '
        職稱_dgv.Columns(0).ReadOnly = True : 職稱_dgv.Columns(1).ReadOnly = True : 職稱_dgv.Columns(2).ReadOnly = True '唯讀
        職稱_dgv.Columns(3).ReadOnly = True : 職稱_dgv.Columns(4).ReadOnly = True : 職稱_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        '
        If DGV位置4.Value < 職稱_dgv.Rows.Count Then Else DGV位置4.Value = 職稱_dgv.Rows.Count - 1 '防呆設定
        ' Together with the clamp above: a saved position past the end is pulled back to the last
        ' row, so saved 7 with 5 rows becomes 4 and row 4, column 0 becomes current. Only a saved
        ' value above 0 moves the current cell.
        If DGV位置4.Value > 0 Then 職稱_dgv.CurrentCell = 職稱_dgv.Rows(DGV位置4.Value).Cells(0) '定位查詢欄位位置
    End Sub
    ''' <summary>
    ''' Loads the top-level 部門 list into ds2 with no prefix set. Column 0 is read-only, and the row
    ''' saved in DGV位置1 is restored.
    ''' </summary>
    Private Sub Set_部門清單()
        部門_dgv.DataSource = Nothing : ds2.Clear() '資料初始化
        部門_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 部門_dgv.ColumnHeadersHeight = 25 '允許使用者改變列的高度
        部門_dgv.AllowUserToAddRows = False '允許新增列
        SQL_資料庫管理系統.SQL_部門清單() '-------------------------------------------------------SQL select
        da.Fill(ds2) : 部門_dgv.DataSource = ds2.Tables(0) : conn.Close() '填入資料
        部門_dgv.Columns(0).FillWeight = 100 : 部門_dgv.Columns(0).ReadOnly = True '唯讀
        If DGV位置1.Value < 部門_dgv.Rows.Count Then Else DGV位置1.Value = 部門_dgv.Rows.Count - 1 '防呆設定
        If DGV位置1.Value > 0 Then 部門_dgv.CurrentCell = 部門_dgv.Rows(DGV位置1.Value).Cells(0) '定位查詢欄位位置
    End Sub
    ''' <summary>
    ''' Loads the 處別 entries under the chosen 部門. PA20 is set to the first character of 部門_tb just
    ''' before the select is issued, so "AB" gives PA20 "A".
    ''' </summary>
    Private Sub Set_處別清單()
        處別_dgv.DataSource = Nothing : ds.Clear() '資料初始化
        處別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 處別_dgv.ColumnHeadersHeight = 25 '允許使用者改變列的高度
        處別_dgv.AllowUserToAddRows = False '允許新增列
        '
        PA20 = Strings.Left(部門_tb.Text, 1) '取第一個字
        '
        SQL_資料庫管理系統.SQL_處別清單() '-------------------------------------------------------SQL select
        da.Fill(ds) : 處別_dgv.DataSource = ds.Tables(0) : conn.Close() '填入資料
        處別_dgv.Columns(0).FillWeight = 100 : 處別_dgv.Columns(0).ReadOnly = True '唯讀
        ' DGV位置2 is checked against the new, filtered row count, so moving to a 部門 with fewer 處別
        ' rows pulls the saved row back.
        If DGV位置2.Value < 處別_dgv.Rows.Count Then Else DGV位置2.Value = 處別_dgv.Rows.Count - 1 '防呆設定
        If DGV位置2.Value > 0 Then 處別_dgv.CurrentCell = 處別_dgv.Rows(DGV位置2.Value).Cells(0) '定位查詢欄位位置
    End Sub
    ''' <summary>
    ''' PA20 takes the first two characters of 處別_tb, so "A12" gives "A1". The prefix lengths grow
    ''' 1, 2, 3 down the 處別, 課別, 組別 levels, so each deeper list is selected by a longer prefix of
    ''' the code picked one level up.
    ''' </summary>
    Private Sub Set_課別清單()
        課別_dgv.DataSource = Nothing : ds7.Clear() '資料初始化
        課別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 課別_dgv.ColumnHeadersHeight = 25 '允許使用者改變列的高度
        課別_dgv.AllowUserToAddRows = False '允許新增列
        '
        PA20 = Strings.Left(處別_tb.Text, 2) '取前二個字
        '
        SQL_資料庫管理系統.SQL_課別清單() '-------------------------------------------------------SQL select
        da.Fill(ds7) : 課別_dgv.DataSource = ds7.Tables(0) : conn.Close() '填入資料
        課別_dgv.Columns(0).FillWeight = 100 : 課別_dgv.Columns(0).ReadOnly = True '唯讀
        ' Clamps against the 課別 rows just loaded, using DGV位置3.
        If DGV位置3.Value < 課別_dgv.Rows.Count Then Else DGV位置3.Value = 課別_dgv.Rows.Count - 1 '防呆設定
        If DGV位置3.Value > 0 Then 課別_dgv.CurrentCell = 課別_dgv.Rows(DGV位置3.Value).Cells(0) '定位查詢欄位位置
    End Sub
    ''' <summary>
    ''' Uses the same pattern keyed by the first three characters of 課別_tb, so "A12B" gives "A12".
    ''' It restores the row saved in DGV位置5.
    ''' </summary>
    Private Sub Set_組別清單()
        組別_dgv.DataSource = Nothing : ds8.Clear() '資料初始化
        組別_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 組別_dgv.ColumnHeadersHeight = 25 '允許使用者改變列的高度
        組別_dgv.AllowUserToAddRows = False '允許新增列
        '
        PA20 = Strings.Left(課別_tb.Text, 3) '取前三個字
        '
        SQL_資料庫管理系統.SQL_組別清單() '-------------------------------------------------------SQL select
        da.Fill(ds8) : 組別_dgv.DataSource = ds8.Tables(0) : conn.Close() '填入資料
        組別_dgv.Columns(0).FillWeight = 100 : 組別_dgv.Columns(0).ReadOnly = True '唯讀
        If DGV位置5.Value < 組別_dgv.Rows.Count Then Else DGV位置5.Value = 組別_dgv.Rows.Count - 1 '防呆設定
        If DGV位置5.Value > 0 Then 組別_dgv.CurrentCell = 組別_dgv.Rows(DGV位置5.Value).Cells(0) '定位查詢欄位位置
    End Sub

    '
    Private ReadOnly ds As New DataSet '處別
    ''' <summary>
    ''' Each grid has one DataSet, and each Set_ routine clears and refills only its own, so
    ''' reloading one list never unbinds another grid. ReadOnly fixes the reference, not the
    ''' contents.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet '職稱
    Private ReadOnly ds2 As New DataSet '部門
    Private ReadOnly ds7 As New DataSet '課別
    Private ReadOnly ds8 As New DataSet '組別
    '
    Private Sub 系統組織架構設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' RALSATEC is both the namespace and the MDI parent form; that form's 字體_NUD sets the grid
        ' font size.
        Me.MdiParent = RALSATEC '主表單設定
        Me.WindowState = FormWindowState.Maximized '表單最大化
        Me.AutoScroll = True '自動顯示捲軸
        '
        '
        SQL_電腦預設值.SQL_清單欄位查詢()
        ' The spacing preferences are read before any grid loads because Set_職稱清單 picks the row
        ' height from these boxes. If no record is read, the boxes keep their designer state.
        If Acdr.Read = True Then
            小間距1_ch.Checked = Acdr.Item("L_1_1")
            中間距1_ch.Checked = Acdr.Item("L_2_1")
            大間距1_ch.Checked = Acdr.Item("L_3_1")
        End If
        ' Access1 is closed whether or not a record was read.
        Access1.Close()
        '
        Set_職稱清單() '資料顯示設定
        ' The unit lists load in the same order 式共用1 uses. Each prefix comes from the unit
        ' textboxes as they stand at load, not from a clicked row.
        Set_部門清單()
        Set_課別清單()
        Set_組別清單()
        Set_處別清單()
        ' Row fonts are set after the data loads, from the parent form's 字體_NUD converted to
        ' Single. The style belongs to the grid, so later reloads keep it.
        MyModule1.清單字體大小調整()
        職稱_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CType(RALSATEC.字體_NUD.Value, Single))
        部門_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CType(RALSATEC.字體_NUD.Value, Single))
        處別_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CType(RALSATEC.字體_NUD.Value, Single))
        課別_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CType(RALSATEC.字體_NUD.Value, Single))

    End Sub
    '
    Private Sub 職稱_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 職稱_dgv.RowPostPaint
        '列嚴格的說總是從0索引開始
        Static pen As New Pen(Color.Blue, 2.0F)
        '
        If e.RowIndex <> 職稱_dgv.Rows.Count - 1 Then
            '
            If 職稱_dgv(1, e.RowIndex).Value.ToString = "02" Then '設定間距隔行
                ' A row whose column 1 holds "02" gets a 2-pixel blue divider; the static pen is
                ' created once and reused across paints. The line starts after the row header when
                ' it is shown and ends at the visible column width minus the horizontal scroll.
                ' With a header of 40, columns of 600 and a scroll of 100, it runs from x 40 to
                ' 540.
                Dim startX As Integer = CType(IIf(職稱_dgv.RowHeadersVisible, 職稱_dgv.RowHeadersWidth, 0), Integer)
                ' Top + Height - 1 is the last pixel row inside the row, so the line sits on its
                ' bottom border.
                Dim lineY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim endX As Integer = startX + 職稱_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 職稱_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(pen, startX, lineY, endX, lineY)
            Else
                ' Painting any other non-last row recolours every row by its 級別 cell: 01 is
                ' yellow, 02 green, 03 pink, 04 and 05 blue, and other values keep their colour.
                ' This loop runs on each such paint, not once per load.
                Dim a As Integer
                For a = 0 To 職稱_dgv.Rows.Count - 1 Step 1
                    If 職稱_dgv.Rows(a).Cells("級別").Value.ToString = "01" Then
                        職稱_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ElseIf 職稱_dgv.Rows(a).Cells("級別").Value.ToString = "02" Then
                        職稱_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightGreen
                    ElseIf 職稱_dgv.Rows(a).Cells("級別").Value.ToString = "03" Then
                        職稱_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 職稱_dgv.Rows(a).Cells("級別").Value.ToString = "04" Then
                        職稱_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightBlue
                    ElseIf 職稱_dgv.Rows(a).Cells("級別").Value.ToString = "05" Then
                        職稱_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightBlue
                    End If
                Next
            End If
        End If
    End Sub
    '
    Private Sub 職稱_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 職稱_dgv.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置4.Value = e.RowIndex '定位查詢欄位位置
        ' In assignment mode, double-clicking title column 0, 1, 2 or 3 copies 部門, 處別, 課別 or 組別
        ' text into that column. The target is the row held in 選擇項次_tb, which the preceding
        ' CellClick set. An empty textbox leaves the cell unchanged.
        If 組織指定_ch.Checked = True Then
            If e.ColumnIndex = 0 Then
                If 部門_tb.Text = "" Then
                Else : 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(0).Value = 部門_tb.Text : End If
            ElseIf e.ColumnIndex = 1 Then
                If 處別_tb.Text = "" Then
                Else : 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(1).Value = 處別_tb.Text : End If
            ElseIf e.ColumnIndex = 2 Then
                If 課別_tb.Text = "" Then
                Else : 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(2).Value = 課別_tb.Text : End If
            ElseIf e.ColumnIndex = 3 Then
                If 組別_tb.Text = "" Then
                Else : 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(3).Value = 組別_tb.Text : End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selecting a title row loads its name (column 4) and level (column 5) into the editors. It
    ''' also stores the row index as text in 選擇項次_tb; Val turns that text back into a row index
    ''' wherever a unit value is written.
    ''' </summary>
    Private Sub 職稱_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 職稱_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置4.Value = e.RowIndex '定位查詢欄位位置
        職稱_tb.Text = 職稱_dgv.Item(4, e.RowIndex).Value.ToString '捲軸顯示要修改資料
        級別_cb.Text = 職稱_dgv.Item(5, e.RowIndex).Value.ToString '捲軸顯示要修改資料
        選擇項次_tb.Text = e.RowIndex
    End Sub
    ''' <summary>
    ''' Picking a 部門 sets 部門_tb and reloads only the 處別 list under it. 課別 and 組別 keep their rows
    ''' until a 處別 is picked. In assignment mode the code is also written into column 0 of the
    ''' selected title row.
    ''' </summary>
    Private Sub 部門_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 部門_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置1.Value = e.RowIndex '定位查詢欄位位置
        部門_tb.Text = 部門_dgv.Item(0, e.RowIndex).Value.ToString '捲軸顯示要修改資料       
        Set_處別清單()
        If 組織指定_ch.Checked = True Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(0).Value = 部門_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub
    ''' <summary>
    ''' Picking a 處別 reloads 課別 under its two-character prefix. In assignment mode it writes into
    ''' title column 1.
    ''' </summary>
    Private Sub 處別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 處別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置2.Value = e.RowIndex '定位查詢欄位位置
        處別_tb.Text = 處別_dgv.Item(0, e.RowIndex).Value.ToString '捲軸顯示要修改資料
        Set_課別清單()
        If 組織指定_ch.Checked = True Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(1).Value = 處別_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub
    ''' <summary>
    ''' Picking a 課別 reloads 組別 under its three-character prefix. In assignment mode it writes into
    ''' title column 2.
    ''' </summary>
    Private Sub 課別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 課別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置3.Value = e.RowIndex '定位查詢欄位位置
        課別_tb.Text = 課別_dgv.Item(0, e.RowIndex).Value.ToString '捲軸顯示要修改資料       
        Set_組別清單()
        If 組織指定_ch.Checked = True Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(2).Value = 課別_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub
    ''' <summary>
    ''' 組別 is the lowest level, so no list is reloaded. Assignment mode writes into title column 3.
    ''' </summary>
    Private Sub 組別_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 組別_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub  '防呆
        DGV位置5.Value = e.RowIndex '定位查詢欄位位置
        組別_tb.Text = 組別_dgv.Item(0, e.RowIndex).Value.ToString '捲軸顯示要修改資料
        If 組織指定_ch.Checked = True Then 職稱_dgv.Rows(Val(選擇項次_tb.Text)).Cells(3).Value = 組別_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub
    '
    Private Sub SET_新增按鈕程式共用2()
        ' Executes the insert the caller's SQL helper prepared and reports success in the system
        ' language, Traditional Chinese or otherwise Indonesian. It then closes both conn and the
        ' reader dr.
        CmdSet_For_dr() '進入xx資料庫
        If 全域變數.系統語言 = "繁體中文" Then
            MsgBox("新增完成!!")
        Else
            MsgBox("Tambahkan selesai!!")
        End If
        conn.Close() '關閉 SQL
        dr.Close()
    End Sub
    Private Sub SET_修改按鈕程式共用1()
        ' Runs one prepared update and closes conn. Callers pair each call with 式共用3 to open the
        ' connection again.
        CmdSet_For_dr() '進入xx資料庫
        conn.Close() '關閉 SQL
    End Sub
    Private Sub SET_刪除按鈕程式共用1()
        ' Shared delete step for the unit lists. The caller has already set PA1 and called its SQL
        ' delete helper; confirming OK gates only ConnOpen and CmdSet_For_dr. On OK or Cancel
        ' alike, conn is closed and the four unit lists reload through 式共用1.
        Dim input As MsgBoxResult
        Dim PA400 As String
        If 全域變數.系統語言 = "繁體中文" Then
            PA400 = "確定要刪除該筆資料?"
        Else
            PA400 = "Apakah Anda yakin ingin menghapus data ini?"
        End If
        input = MsgBox(PA400, MsgBoxStyle.OkCancel)
        If input = MsgBoxResult.Ok Then '刪除資料
            ConnOpen() '開啟xx資料庫
            CmdSet_For_dr() '進入xx資料庫
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("刪除完成!!")
            Else
                MsgBox("Hapus selesai!!")
            End If
        End If
        conn.Close() '關閉 SQL
        '資料顯是
        式共用1()
    End Sub
    ''' <summary>
    ''' Reloads the four unit lists and clears PA and PA1. Each list reads its prefix from the unit
    ''' textboxes, which these reloads leave unchanged, so the filters stay as last picked.
    ''' </summary>
    Private Sub 式共用1()
        Set_部門清單()
        Set_課別清單()
        Set_組別清單()
        Set_處別清單()
        PA = ""
        PA1 = ""
    End Sub
    ''' <summary>
    ''' Releases the duplicate-check reader and connection and opens a fresh one, so the insert that
    ''' follows starts on a new connection.
    ''' </summary>
    Private Sub 式共用2()
        conn.Close() '關閉 SQL
        dr.Close()
        ConnOpen() '開啟xx資料庫
    End Sub
    Private Sub 式共用3()
        ' Opens the connection before each command. The matching close is in the step helpers or
        ' in the caller.
        ConnOpen() '開啟xx資料庫
    End Sub
    '
    '職稱
    Private Sub 職稱新增_bt_Click(sender As Object, e As EventArgs) Handles 職稱新增_bt.Click '職稱
        ' After the empty check, a duplicate query runs and dr.Read decides the branch. A hit only
        ' warns; otherwise two inserts follow, into the title list and then the default permission
        ' table, each after a connection reset. The title grid reloads and PA, PA1 are cleared on
        ' every path, including empty input.
        If 職稱_tb.Text = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            式共用3()
            SQL_資料庫管理系統.SQL_職稱重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then '判斷 找到資料
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("資料重複，請從新輸入或檢查!!")
                Else
                    MsgBox("Informasi digandakan, silakan masukkan kembali atau periksa!!")
                End If
                conn.Close() '關閉 SQL
                dr.Close()
            Else
                式共用2()
                SQL_資料庫管理系統.SQL_公司職稱清單_新增()
                ' The title insert runs here, and its reader and connection are released by the
                ' 式共用2 on the next line.
                CmdSet_For_dr()
                式共用2()
                SQL_資料庫管理系統.SQL_系統權限預設表_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 職稱修改_bt_Click(sender As Object, e As EventArgs) Handles 職稱修改_bt.Click '職稱
        If 職稱_tb.Text = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            Dim PA100 As String
            Dim PA200 As String
            Dim PA300 As String
            If 全域變數.系統語言 = "繁體中文" Then
                PA100 = "請輸入要修改的內容!!"
                PA200 = "資料修改"
                PA300 = "沒有輸入修改內容!!"
            Else
                PA100 = "Silakan masukkan konten yang akan dimodifikasi!!"
                PA200 = "Modifikasi data!!"
                PA300 = "Tidak ada pengeditan yang dimasukkan!!"
            End If
            ' The InputBox is seeded with the current title. Cancel returns an empty string, which
            ' is handled like an empty entry, and the new text stays in PA for the SQL helpers.
            PA = InputBox(PA100, PA200, 職稱_tb.Text)
            If PA = "" Then
                MsgBox(PA300)
            Else
                '
                式共用3() '資料修改區-------------------------------------------------------------
                ' A rename is written to four tables in turn: title list, default permissions,
                ' cross-department permissions and user permissions. Each gets its own open,
                ' execute and close.
                SQL_資料庫管理系統.SQL_公司職稱清單_修改()
                CmdSet_For_dr()
                conn.Close() '關閉 SQL
                '
                式共用3()
                SQL_資料庫管理系統.SQL_系統權限預設表_修改()
                CmdSet_For_dr()
                conn.Close() '關閉 SQL
                '
                式共用3()
                SQL_資料庫管理系統.SQL_系統跨部門權限表_修改()
                CmdSet_For_dr()
                conn.Close() '關閉 SQL
                '
                式共用3()
                SQL_資料庫管理系統.SQL_使用者權限管理表_修改()
                SET_修改按鈕程式共用1()
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("修改完成!!")
                Else
                    MsgBox("Modifikasi selesai!!")
                End If
            End If
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 級別修改_bt_Click(sender As Object, e As EventArgs) Handles 級別修改_bt.Click '級別
        ' A level change touches only two tables, the title list and user permissions. It asks for
        ' no new text; only an empty 職稱_tb stops it.
        If 職稱_tb.Text = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            '
            式共用3() '資料修改區-------------------------------------------------------------
            SQL_資料庫管理系統.SQL_公司職稱清單_修改級別()
            CmdSet_For_dr()
            conn.Close() '關閉 SQL
            '
            式共用3()
            SQL_資料庫管理系統.SQL_使用者權限管理表_修改級別()
            SET_修改按鈕程式共用1()
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("修改完成!!")
            Else
                MsgBox("Modifikasi selesai!!")
            End If
        End If
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 職稱刪除_bt_Click(sender As Object, e As EventArgs) Handles 職稱刪除_bt.Click '職稱
        Dim PA100 As String
        If 全域變數.系統語言 = "繁體中文" Then
            PA100 = "確定要刪除該筆資料?"
        Else
            PA100 = "Apakah Anda yakin ingin menghapus data ini?"
        End If
        Dim result As MsgBoxResult = MsgBox(PA100, MsgBoxStyle.OkCancel)
        ' Three delete helpers run only after OK. Afterwards the unit lists and the title grid are
        ' reloaded.
        If result = MsgBoxResult.Ok Then
            ' The deletes run in order: title list, default permissions, user permissions, each
            ' followed by closing conn. On Cancel nothing is deleted or reloaded.
            SQL_資料庫管理系統.SQL_公司職稱清單_刪除()
            conn.Close() '關閉 SQL
            SQL_資料庫管理系統.SQL_系統權限預設表_刪除()
            conn.Close() '關閉 SQL
            SQL_資料庫管理系統.SQL_使用者權限管理表_刪除()
            conn.Close() '關閉 SQL
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("刪除完成!!")
            Else
                MsgBox("hapus selesai!!")
            End If
            式共用1()
            Set_職稱清單()
        End If
    End Sub
    '
    Private Sub 批量存檔_bt_Click(sender As Object, e As EventArgs) Handles 批量存檔_bt.Click
        ' Works only in assignment mode. Each title row's cells are copied into PA1–PA6 and saved
        ' one row at a time, so 10 rows give 10 save calls. 資料數 is set to the row count for the
        ' progress bar.
        If 組織指定_ch.Checked = True Then
            Dim a As Integer
            For a = 0 To 職稱_dgv.Rows.Count - 1 Step 1
                資料數 = 職稱_dgv.Rows.Count '進度條開始
                MyModule1.進度條() '計算目前資料定位與資料總數 : 用在進度條
                ' Indexes 0–5 follow the column order bound in Set_職稱清單.
                PA1 = 職稱_dgv.Rows.Item(a).Cells(0).Value.ToString
                PA2 = 職稱_dgv.Rows.Item(a).Cells(1).Value.ToString
                PA3 = 職稱_dgv.Rows.Item(a).Cells(2).Value.ToString
                PA4 = 職稱_dgv.Rows.Item(a).Cells(3).Value.ToString
                PA5 = 職稱_dgv.Rows.Item(a).Cells(4).Value.ToString
                PA6 = 職稱_dgv.Rows.Item(a).Cells(5).Value.ToString
                '
                SQL_資料庫管理系統.SQL_公司職稱清單_存檔()
                conn.Close() '關閉 SQL
            Next
            ' Resetting the bar and 最終數 readies the next run. Unticking 組織指定_ch stops later unit
            ' clicks from editing the title grid.
            RALSATEC.ToolStripProgressBar1.Value = 0 '清除進度條
            最終數 = 0
            組織指定_ch.Checked = False
            '
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("修改完成!!")
            Else
                MsgBox("Modifikasi selesai!!")
            End If
        Else
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("組織指定必須打勾，才能使用批量存檔!!")
            Else
                MsgBox("Penunjukan organisasi harus dicentang untuk menggunakan pengarsipan massal!!")
            End If
        End If
    End Sub
    '部門
    Private Sub 部門新增_bt_Click(sender As Object, e As EventArgs) Handles 部門新增_bt.Click '部門
        ' Follows the title add flow, with PA1 carrying the 部門 text to both the duplicate check
        ' and the single insert. 式共用1 reloads all unit lists on every path.
        PA1 = 部門_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            式共用3()
            SQL_資料庫管理系統.SQL_部門重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then '判斷 找到資料
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("資料重複，請從新輸入或檢查!!")
                Else
                    MsgBox("Informasi digandakan, silakan masukkan kembali atau periksa!!")
                End If
                conn.Close() '關閉 SQL
                dr.Close()
            Else
                式共用2()
                SQL_資料庫管理系統.SQL_公司部門清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 部門修改_bt_Click(sender As Object, e As EventArgs) Handles 部門修改_bt.Click '部門
        ' A 部門 rename goes to three tables: the 部門 list, the title rows and user permissions. PA
        ' holds the entered text and PA1 the text from 部門_tb. The unit lists and title grid reload
        ' afterwards.
        PA1 = 部門_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            Dim PA100 As String
            Dim PA200 As String
            Dim PA300 As String
            If 全域變數.系統語言 = "繁體中文" Then
                PA100 = "請輸入要修改的內容!!"
                PA200 = "資料修改"
                PA300 = "沒有輸入修改內容!!"
            Else
                PA100 = "Silakan masukkan konten yang akan dimodifikasi!!"
                PA200 = "Modifikasi data!!"
                PA300 = "Tidak ada pengeditan yang dimasukkan!!"
            End If
            PA = InputBox(PA100, PA200, 部門_tb.Text)
            If PA = "" Then
                MsgBox(PA300)
            Else
                '
                式共用3() '資料修改區-------------------------------------------------------------
                SQL_資料庫管理系統.SQL_公司部門清單_修改部門()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_公司職稱清單_修改部門()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_使用者權限管理表_修改部門()
                SET_修改按鈕程式共用1()
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("修改完成!!")
                Else
                    MsgBox("Modifikasi selesai!!")
                End If
            End If
        End If
        '
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 部門刪除_bt_Click(sender As Object, e As EventArgs) Handles 部門刪除_bt.Click '部門
        ' PA1 must be set before the helper call because the SQL call comes before the
        ' confirmation inside SET_刪除按鈕程式共用1.
        PA1 = 部門_tb.Text
        SQL_資料庫管理系統.SQL_公司部門清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub
    '課別
    Private Sub 課別新增_bt_Click(sender As Object, e As EventArgs) Handles 課別新增_bt.Click
        ' Adds a 課別 using the same duplicate check and single insert as 部門.
        PA1 = 課別_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            式共用3()
            SQL_資料庫管理系統.SQL_課別重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then '判斷 找到資料
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("資料重複，請從新輸入或檢查!!")
                Else
                    MsgBox("Informasi digandakan, silakan masukkan kembali atau periksa!!")
                End If
                conn.Close() '關閉 SQL
                dr.Close()
            Else
                式共用2()
                SQL_資料庫管理系統.SQL_公司課別清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 課別修改_bt_Click(sender As Object, e As EventArgs) Handles 課別修改_bt.Click '課別
        ' Renames a 課別 across the 課別 list, title rows and user permissions, each step reopened by
        ' 式共用3.
        PA1 = 課別_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            Dim PA100 As String
            Dim PA200 As String
            Dim PA300 As String
            If 全域變數.系統語言 = "繁體中文" Then
                PA100 = "請輸入要修改的內容!!"
                PA200 = "資料修改"
                PA300 = "沒有輸入修改內容!!"
            Else
                PA100 = "Silakan masukkan konten yang akan dimodifikasi!!"
                PA200 = "Modifikasi data!!"
                PA300 = "Tidak ada pengeditan yang dimasukkan!!"
            End If
            PA = InputBox(PA100, PA200, 課別_tb.Text)
            If PA = "" Then
                MsgBox(PA300)
            Else
                式共用3() '資料修改區-------------------------------------------------------------
                SQL_資料庫管理系統.SQL_公司課別清單_修改課別()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_公司職稱清單_修改課別()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_使用者權限管理表_修改課別()
                SET_修改按鈕程式共用1()
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("修改完成!!")
                Else
                    MsgBox("Modifikasi selesai!!")
                End If
            End If
        End If
        '
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 課別刪除_bt_Click(sender As Object, e As EventArgs) Handles 課別刪除_bt.Click
        ' Deletes a 課別; the confirmation and reload happen in the shared delete step.
        PA1 = 課別_tb.Text
        SQL_資料庫管理系統.SQL_公司課別清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub
    '組別
    Private Sub 組別新增_bt_Click(sender As Object, e As EventArgs) Handles 組別新增_bt.Click
        ' Adds a 組別 with the same duplicate-check-then-insert flow, then reloads the unit lists.
        PA1 = 組別_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            式共用3()
            SQL_資料庫管理系統.SQL_組別重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then '判斷 找到資料
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("資料重複，請從新輸入或檢查!!")
                Else
                    MsgBox("Informasi digandakan, silakan masukkan kembali atau periksa!!")
                End If
                conn.Close() '關閉 SQL
                dr.Close()
            Else
                式共用2()
                SQL_資料庫管理系統.SQL_公司組別清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 組別修改_bt_Click(sender As Object, e As EventArgs) Handles 組別修改_bt.Click
        ' Renames a 組別 in the 組別 list, title rows and user permissions, then reloads both the unit
        ' lists and the title grid.
        PA1 = 組別_tb.Text
        If 組別_tb.Text = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            Dim PA100 As String
            Dim PA200 As String
            Dim PA300 As String
            If 全域變數.系統語言 = "繁體中文" Then
                PA100 = "請輸入要修改的內容!!"
                PA200 = "資料修改"
                PA300 = "沒有輸入修改內容!!"
            Else
                PA100 = "Silakan masukkan konten yang akan dimodifikasi!!"
                PA200 = "Modifikasi data!!"
                PA300 = "Tidak ada pengeditan yang dimasukkan!!"
            End If
            PA = InputBox(PA100, PA200, 組別_tb.Text)
            If PA = "" Then
                MsgBox(PA300)
            Else
                式共用3() '資料修改區-------------------------------------------------------------
                SQL_資料庫管理系統.SQL_公司組別清單_修改組別()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_公司職稱清單_修改組別()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_使用者權限管理表_修改組別()
                SET_修改按鈕程式共用1()
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("修改完成!!")
                Else
                    MsgBox("Modifikasi selesai!!")
                End If
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 組別刪除_bt_Click(sender As Object, e As EventArgs) Handles 組別刪除_bt.Click
        ' Deletes a 組別 named by 組別_tb through the shared delete step.
        PA1 = 組別_tb.Text
        SQL_資料庫管理系統.SQL_公司組別清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 處別新增_bt_Click(sender As Object, e As EventArgs) Handles 處別新增_bt.Click '處別
        ' 處別 uses the 處級-named helpers for its duplicate check, insert, rename and delete.
        PA1 = 處別_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            式共用3()
            SQL_資料庫管理系統.SQL_處級重複查詢()
            CmdSet_For_dr()
            If dr.Read = True Then '判斷 找到資料
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("資料重複，請從新輸入或檢查!!")
                Else
                    MsgBox("Informasi digandakan, silakan masukkan kembali atau periksa!!")
                End If
                conn.Close() '關閉 SQL
                dr.Close()
            Else
                式共用2()
                SQL_資料庫管理系統.SQL_公司處級清單_新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 處別修改_bt_Click(sender As Object, e As EventArgs) Handles 處別修改_bt.Click '處別
        ' Renames a 處別 in three tables, as the other unit levels do.
        PA1 = 處別_tb.Text
        If PA1 = "" Then '防呆
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            Dim PA100 As String
            Dim PA200 As String
            Dim PA300 As String
            If 全域變數.系統語言 = "繁體中文" Then
                PA100 = "請輸入要修改的內容!!"
                PA200 = "資料修改"
                PA300 = "沒有輸入修改內容!!"
            Else
                PA100 = "Silakan masukkan konten yang akan dimodifikasi!!"
                PA200 = "Modifikasi data!!"
                PA300 = "Tidak ada pengeditan yang dimasukkan!!"
            End If
            PA = InputBox(PA100, PA200, 處別_tb.Text)
            If PA = "" Then
                MsgBox(PA300)
            Else
                式共用3() '資料修改區-------------------------------------------------------------
                SQL_資料庫管理系統.SQL_公司處級清單_修改處級()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_公司職稱清單_修改處級()
                SET_修改按鈕程式共用1()
                '
                式共用3()
                SQL_資料庫管理系統.SQL_使用者權限管理表_修改處級()
                SET_修改按鈕程式共用1()
                If 全域變數.系統語言 = "繁體中文" Then
                    MsgBox("修改完成!!")
                Else
                    MsgBox("Modifikasi selesai!!")
                End If
            End If
        End If
        式共用1()
        Set_職稱清單()
        PA = ""
        PA1 = ""
    End Sub
    '
    Private Sub 處別刪除_bt_Click(sender As Object, e As EventArgs) Handles 處別刪除_bt.Click '處別
        ' Deletes a 處別 named by 處別_tb through the shared delete step.
        PA1 = 處別_tb.Text
        SQL_資料庫管理系統.SQL_公司處級清單_刪除()
        SET_刪除按鈕程式共用1()
        PA1 = ""
    End Sub
    '
    Private Sub 小間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True '設定間距
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        ' The three boxes act as one choice: a click sets the clicked box and clears the other
        ' two, even if it was already checked. The choice is saved and the title grid reloads,
        ' because RowTemplate.Height only applies to rows created by the next bind. These handlers
        ' answer Click, so setting Checked in code does not re-enter them.
        MyModule1.間距設定存檔_1()
        Set_職稱清單() '資料顯示設定
    End Sub
    '
    Private Sub 中間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False '設定間距
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        ' Saves medium spacing; the reload gives 45-pixel rows.
        MyModule1.間距設定存檔_2()
        Set_職稱清單() '資料顯示設定
    End Sub
    '
    Private Sub 大間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False '設定間距
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        ' Saves large spacing; the reload gives 75-pixel rows.
        MyModule1.間距設定存檔_3()
        Set_職稱清單() '資料顯示設定
    End Sub
End Class
End Namespace
