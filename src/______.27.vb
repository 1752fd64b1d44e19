' Implements a form that assigns department-level authority to each user across the organisation
' hierarchy. Picking a user in 清單_dgv copies that user into the text boxes and rebuilds 設定_dgv,
' where each row is a unit and the 授權 check box column marks the grant. 部門權限指定_bt and 選定權限取消_bt
' only change the grid's check boxes; nothing is written until 存檔_bt or 批量刷新_bt runs the
' check-then-update-or-insert loop. The SQL_ routines exchange data through shared variables
' (PA1–PA5, BL1, PA, da, dr, conn), so each call must be staged and its connection closed in the
' order shown. 表頭 holds language-specific column names, and all name-based cell lookups depend on
' it.
Namespace RALSATEC
Public Class 部門權限設定
    Private ReadOnly ds2 As New DataSet
    ''' <summary>
    ''' Message texts for MsgBox, filled by 載入系統語言 in the current language; only indexes 1 to 6 are
    ''' assigned and read.
    ''' </summary>
    Private ReadOnly 對話框(6) As String
    ''' <summary>
    ''' Rebinds 清單_dgv from a fresh DataSet each time, so repeated calls replace the table rather
    ''' than append to it; row colours for this grid come only from 清單_dgv_RowPostPaint.
    ''' </summary>
    Private Sub Set_使用者清單()                                                        '[載入]-[使用者清單]
        '初始設定
        Dim ds1 As New DataSet
        清單_dgv.DataSource = Nothing
        ds1.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 35

        '載入[使用者清單]，帶出[使用者清單]
        SQL_跨部門主管權限設定_清單()

        ' SQL_跨部門主管權限設定_清單 leaves its query in the shared da, so Fill must come straight after it.
        da.Fill(ds1)
        清單_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        '詳細設定
        清單_dgv.Columns(0).FillWeight = 100
        清單_dgv.Columns(1).FillWeight = 150
        清單_dgv.Columns(2).FillWeight = 40
        清單_dgv.Columns(3).Visible = False
        清單_dgv.Columns(4).Visible = False
        清單_dgv.Columns(5).Visible = False
        清單_dgv.Columns(6).Visible = False
        清單_dgv.Columns(7).Visible = False
    End Sub                                                    '[載入]-[使用者清單]
    ''' <summary>
    ''' Rebuilds 設定_dgv for the user whose name, account and level are currently in 姓名_tb, 帳號_tb and
    ''' 級別_tb, so those boxes must be set before calling. It also sets Label2 to "Have Files" or "No
    ''' Files", which the callers read afterwards to decide whether to pre-tick grants.
    ''' </summary>
    Private Sub Set_設定清單()                                                        '[載入]-[設定清單]
        '初始設定
        Dim ds1 As New DataSet
        設定_dgv.DataSource = Nothing
        ds1.Clear()
        設定_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        設定_dgv.ColumnHeadersHeight = 25
        設定_dgv.AllowUserToAddRows = False
        設定_dgv.RowTemplate.Height = 35
        ' The height changes only when exactly one spacing box is checked: large gives 75, medium
        ' 45 and small 25. With none or more than one checked, the 35 set just above stays.
        If 小間距1_ch.Checked = False And 中間距1_ch.Checked = False And 大間距1_ch.Checked = True Then
            設定_dgv.RowTemplate.Height = 75
        ElseIf 小間距1_ch.Checked = False And 中間距1_ch.Checked = True And 大間距1_ch.Checked = False Then
            設定_dgv.RowTemplate.Height = 45
        ElseIf 小間距1_ch.Checked = True And 中間距1_ch.Checked = False And 大間距1_ch.Checked = False Then
            設定_dgv.RowTemplate.Height = 25
        End If

        '先設定好[權限設定]所需用到的數值
        PA1 = 姓名_tb.Text
        ' Name and account are staged in PA1 and PA2 right before the existence check below.
        PA2 = 帳號_tb.Text

        '開始判斷[設定表單]是否已經有過設定過
        SQL_跨部門主管權限設定_確認有無資料()

        ' A row from the check means this user already has saved settings, so the saved-settings
        ' query is used. Otherwise the default query is used, and the click handlers later
        ' pre-tick the user's own unit.
        If dr.Read = True Then
            conn.Close()

            '當已有設定過時，取消預選項
            PA3 = 級別_tb.Text
            SQL_跨部門主管權限設定_已設定過()
            ' Label2 acts as a flag: 清單_dgv_CellContentClick and 批量刷新_bt_Click compare its text
            ' with "No Files" to decide whether to pre-tick rows, so these exact strings must stay
            ' in sync with them.
            Label2.Text = "Have Files"
        Else
            conn.Close()

            '當還沒設定過時，預設為[級別C]時，與其他人同等級只能管自己
            '但[處別]、[課別]與[組別]為NA時，可以選定級別
            PA3 = 級別_tb.Text
            SQL_跨部門主管權限設定_未設定過()
            Label2.Text = "No Files"
        End If

        ' Both branches leave their query in da, so one Fill serves either case.
        da.Fill(ds1)
        設定_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        '詳細設定
        設定_dgv.Columns(0).FillWeight = 100
        設定_dgv.Columns(1).FillWeight = 100
        設定_dgv.Columns(2).FillWeight = 100
        設定_dgv.Columns(3).FillWeight = 100
        設定_dgv.Columns(4).FillWeight = 160
        設定_dgv.Columns(5).FillWeight = 60
        設定_dgv.Columns(6).FillWeight = 40
        設定_dgv.Columns(7).FillWeight = 40

        ' Colours rows by the level cell: "01" yellow, "02" green, "03" pink, and "04" and "05"
        ' both blue; any other value keeps the default colour.
        For v1 = 0 To 設定_dgv.Rows.Count - 1
            If 設定_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "01" Then
                設定_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf 設定_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "02" Then
                設定_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf 設定_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "03" Then
                設定_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 設定_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "04" Then
                設定_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf 設定_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "05" Then
                設定_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightBlue
            End If

            '避免因為前面資料表(Infra_Priority_Set，尚未設定權限，值為NULL，將false給顯示出來，反而會出現問題)
            If IsDBNull(設定_dgv.Rows(v1).Cells(表頭(144)).Value) Then
                設定_dgv.Rows(v1).Cells(表頭(144)).Value = False
            End If
        Next
    End Sub                                                    '[載入]-[設定清單]
    ''' <summary>
    ''' The form opens maximised inside the RALSATEC MDI parent. Only the user list is loaded here;
    ''' 設定_dgv stays empty until a user is clicked.
    ''' </summary>
    Private Sub 部門權限設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = RALSATEC
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
        '狀態載入及設定
        介面 = "H703"
        載入系統語言()

        ' Restores the saved row-spacing choice from Acdr before any grid is built, so the first
        ' Set_設定清單 call uses it; if no record is read, the boxes keep their designer state.
        SQL_清單欄位查詢()
        If Acdr.Read = True Then
            小間距1_ch.Checked = CBool(Acdr("L_1_1"))
            中間距1_ch.Checked = CBool(Acdr("L_2_1"))
            大間距1_ch.Checked = CBool(Acdr("L_3_1"))
        End If
        Access1.Close()
        '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑

        'List清單載入及設定
        Set_使用者清單()
        ' The fixed font set after this call uses the size in RALSATEC.字體_NUD for both grids.
        MyModule1.清單字體大小調整()

        清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(RALSATEC.字體_NUD.Value))
        設定_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(RALSATEC.字體_NUD.Value))

    End Sub
    ''' <summary>
    ''' Any value of 系統語言 other than "繁體中文" falls into the Indonesian branch. Because cells are
    ''' looked up by 表頭 names, the grids must be reloaded after this runs so their column names
    ''' match the new strings.
    ''' </summary>
    Private Sub 載入系統語言()
        If 系統語言 = "繁體中文" Then
            '設定畫面
            批量刷新_bt.Text = "批量刷新"
            Text = "部門權限設定"
            '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
            '對話框內容
            對話框(1) = "需要先選擇需橫跨管理的部門。"
            對話框(2) = "請先選擇需要 [橫跨管理] 的部門。"
            對話框(3) = "沒有選擇授權人員。"
            對話框(4) = "存檔完成。"
            對話框(5) = "確定要重置權限?"
            對話框(6) = "權限重置完成。"

            '按鈕設定
            部門權限指定_bt.Text = "部門權限指定"
            選定權限取消_bt.Text = "選定權限取消"
            存檔_bt.Text = "存檔"
            '表頭宣告
            表頭(4) = "姓名"
            表頭(9) = "職稱"
            表頭(138) = "級別"
            表頭(139) = "部"
            表頭(140) = "處"
            表頭(141) = "課"
            表頭(142) = "組"
            表頭(143) = "時效"
            表頭(144) = "授權"
            '標籤設定
            級別_lb.Text = "      級別"
            刪除_bt.Text = "刪除"
            '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
        Else
            '設定畫面
            批量刷新_bt.Text = "Menyegarkan"
            Text = "Pengaturan Otoritas Departemen"
            '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
            '對話框內容
            對話框(1) = "Anda perlu memilih departemen yang perlu manajemen rentang."
            對話框(2) = "Silakan pilih departemen yang membutuhkan [Across Management] terlebih dahulu."
            對話框(3) = "Tidak ada personel resmi yang dipilih."
            對話框(4) = "Arsip selesai."
            對話框(5) = "Anda yakin ingin menyetel ulang izin?"
            對話框(6) = "Penyetelan ulang izin selesai."

            '按鈕設定
            部門權限指定_bt.Text = "Penugasan otoritas departemen"
            選定權限取消_bt.Text = "Batalkan izin yang dipilih"
            存檔_bt.Text = "Simpan"
            '表頭宣告
            表頭(4) = "Nama"
            表頭(9) = "Judul Pekerjaan"
            表頭(138) = "Tingkat"
            表頭(139) = "Departemen"
            表頭(140) = "Tempat"
            表頭(141) = "Kelas"
            表頭(142) = "Kelompok"
            表頭(143) = "Penuaan"
            表頭(144) = "Otorisasi"


            '標籤設定
            級別_lb.Text = "Tingkat"
            刪除_bt.Text = "Menghapus"
            '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
        End If
    End Sub                                                   '載入系統語言
    ''' <summary>
    ''' Reloads both grids after switching language so that column names match the new 表頭 values
    ''' used in every Cells(表頭(n)) lookup.
    ''' </summary>
    Private Sub 語轉扭_bt_Click(sender As Object, e As EventArgs) Handles 語轉扭_bt.Click
        介面 = "H703"
        載入系統語言()

        '新增網頁的清單設定
        Set_使用者清單()
        '新增網頁的設定清單(公用)
        Set_設定清單()
    End Sub                                                '語系轉換

    ''' <summary>
    ''' Draws a separator under rows whose level is "03" and, for any other row, reapplies the level
    ''' colours to every row of the grid; Set_使用者清單 does no colouring itself.
    ''' </summary>
    Private Sub 清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 清單_dgv.RowPostPaint        '資料橫列
        '橫列間的一個橫線製作(主要是可以明確找到相同的橫列變化)
        If e.RowIndex = 清單_dgv.Rows.Count - 1 Then
            Exit Sub
        End If
        If 清單_dgv.Item(表頭(138), e.RowIndex).Value.ToString = "03" Then
            ' Example: with a 41-pixel row header, 800 pixels of visible columns and a 100-pixel
            ' horizontal scroll, the line runs from x=41 to x=741 along the bottom pixel row of
            ' the current row.
            Dim v_x3 As Integer = IIf(清單_dgv.RowHeadersVisible, 清單_dgv.RowHeadersWidth, 0)
            Dim v_y3 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim v_r4 As Integer = v_x3 + 清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 清單_dgv.HorizontalScrollingOffset
            Using v_dv3 As New Pen(Color.Blue, 2)
                e.Graphics.DrawLine(v_dv3, v_x3, v_y3, v_r4, v_y3)
            End Using
        Else
            For v1 = 0 To 清單_dgv.Rows.Count - 1
                If 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "01" Then
                    清單_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                ElseIf 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "02" Then
                    清單_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "03" Then
                    清單_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "04" Then
                    清單_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString = "05" Then
                    清單_dgv.Rows(v1).DefaultCellStyle.BackColor = Color.LightBlue
                End If
            Next
        End If
    End Sub                                '資料橫列間置入橫線
    ''' <summary>
    ''' Fires on any cell click. Header clicks (row -1) are ignored because they have no data row to
    ''' copy.
    ''' </summary>
    Private Sub 清單_dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單_dgv.CellClick         '改變文字
        If e.RowIndex = -1 Then Exit Sub

        '將選定的使用者資訊，顯示在頁面上
        級別_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells(表頭(138)).Value.ToString
        姓名_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells(表頭(4)).Value.ToString
        部門_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("部門").Value.ToString
        處別_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("處別").Value.ToString
        課別_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("課別").Value.ToString
        組別_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("組別").Value.ToString
        帳號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("帳號").Value.ToString

        '開始帶出[設定清單]
        Set_設定清單()

        '1.這邊會將設定清單內已經有授權過的地方給顯示出來(如果還沒有授權過，那這邊就不會出現)

        If Label2.Text = "No Files" Then
            '進行判斷，已經設定過的塊，直接設定代表已經授權過了
            For v1 = 0 To 設定_dgv.Rows.Count - 1
                ' The depth of the match follows how many of 處別, 課別 and 組別 are "NA". For example,
                ' 處別 "A" with 課別 and 組別 both "NA" ticks every row whose 部 and 處 match, whatever
                ' their 課 and 組.
                If 處別_tb.Text = "NA" And 課別_tb.Text = "NA" And 組別_tb.Text = "NA" Then
                    If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門_tb.Text Then
                        設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                    End If
                ElseIf 課別_tb.Text = "NA" And 組別_tb.Text = "NA" Then
                    If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別_tb.Text Then
                        設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                    End If
                ElseIf 組別_tb.Text = "NA" Then
                    If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別_tb.Text Then
                        設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                    End If
                Else
                    If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(142)).Value.ToString = 組別_tb.Text Then
                        設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                    End If
                End If
            Next
        End If
    End Sub                                      '設定部門、處別、組別、課別、帳號
    ''' <summary>
    ''' Draws a blue separator wherever the second column's value changes between this row and the
    ''' next, which visually groups runs of equal values.
    ''' </summary>
    Private Sub 設定_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 設定_dgv.RowPostPaint    '設定橫列
        '橫列間的一個橫線製作(主要是可以明確找到相同的橫列變化)
        ' The last row is skipped because the test below reads row e.RowIndex + 1.
        If e.RowIndex = 設定_dgv.Rows.Count - 1 Then
            Exit Sub
        End If
        ' For example, second-column values "X", "X", "Y" produce a line only under the second
        ' row. A row whose value is "NA" never gets a line.
        If 設定_dgv.Item(1, e.RowIndex).Value.ToString = 設定_dgv.Item(1, e.RowIndex + 1).Value.ToString Or 設定_dgv.Item(1, e.RowIndex).Value.ToString = "NA" Then
            Exit Sub
        Else
            Dim v_x3 As Integer = IIf(設定_dgv.RowHeadersVisible, 設定_dgv.RowHeadersWidth, 0)
            Dim v_y3 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim v_r4 As Integer = v_x3 + 設定_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 設定_dgv.HorizontalScrollingOffset
            Using v_dv3 As New Pen(Color.Blue, 2)
                e.Graphics.DrawLine(v_dv3, v_x3, v_y3, v_r4, v_y3)
            End Using
        End If
    End Sub                                '橫列間置入橫線
    ''' <summary>
    ''' CellEndEdit fires after editing any cell, so the 時效 value of that row is re-normalised even
    ''' when a different column was edited.
    ''' </summary>
    Private Sub 設定_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 設定_dgv.CellEndEdit             'Excel日期轉換
        '時效欄位後，將資料列修改Excel格式，變為yyyy/mm/dd
        Dim v_line As String = 設定_dgv.Item("時效", e.RowIndex).Value.ToString
        ' A DBNull 時效 also turns into "" through ToString and is stored back as an empty string.
        If v_line = "" Then
            設定_dgv.Rows(e.RowIndex).Cells("時效").Value = ""
            Exit Sub
        End If
        ' Any text IsDate accepts is read by CDate into the hidden DateTimePicker2 and rewritten as
        ' yyyy/MM/dd. Anything unparseable is cleared rather than kept.
        If IsDate(v_line) Then
            DateTimePicker2.Value = CDate(v_line)
            設定_dgv.Rows(e.RowIndex).Cells("時效").Value = Format(DateTimePicker2.Value, "yyyy/MM/dd")
        Else
            設定_dgv.Rows(e.RowIndex).Cells("時效").Value = ""
        End If
    End Sub                               'Excel日期轉換
    ''' <summary>
    ''' Copies the clicked unit into the 級別1/部門1/處別1/課別1/組別1 boxes, which the assign and cancel
    ''' buttons use as their target.
    ''' </summary>
    Private Sub 設定_dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 設定_dgv.CellClick          '改變文字
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        級別1_tb.Text = 設定_dgv.Rows(e.RowIndex).Cells(表頭(138)).Value.ToString
        部門1_tb.Text = 設定_dgv.Rows(e.RowIndex).Cells(表頭(139)).Value.ToString
        處別1_tb.Text = 設定_dgv.Rows(e.RowIndex).Cells(表頭(140)).Value.ToString
        課別1_tb.Text = 設定_dgv.Rows(e.RowIndex).Cells(表頭(141)).Value.ToString
        組別1_tb.Text = 設定_dgv.Rows(e.RowIndex).Cells(表頭(142)).Value.ToString
    End Sub                            '設定級別、部門、處別、課別、組別
    ''' <summary>
    ''' Ticks 授權 on every row inside the unit chosen in 設定_dgv. It changes only the grid;
    ''' 存檔_bt_Click must run to persist it.
    ''' </summary>
    Private Sub 跨部門權限指定_bt_Click(sender As Object, e As EventArgs) Handles 部門權限指定_bt.Click          '跨部門主管綁定
        '權限衝突設定
        If 部門1_tb.Text = "" Then
            MsgBox(對話框(1))
            Exit Sub
        End If
        '設定表單內容
        For v1 = 0 To 設定_dgv.Rows.Count - 1
            ' Here a level counts as unset when its text ends in "NA" (the last two characters).
            ' Example: 處別1 "A", 課別1 "xNA", 組別1 "NA" matches rows on 部 and 處 only.
            If Microsoft.VisualBasic.Right(處別1_tb.Text, 2) = "NA" And Microsoft.VisualBasic.Right(課別1_tb.Text, 2) = "NA" And Microsoft.VisualBasic.Right(組別1_tb.Text, 2) = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                End If
            ElseIf Microsoft.VisualBasic.Right(課別1_tb.Text, 2) = "NA" And Microsoft.VisualBasic.Right(組別1_tb.Text, 2) = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                End If
            ElseIf Microsoft.VisualBasic.Right(組別1_tb.Text, 2) = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                End If
            Else
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(142)).Value.ToString = 組別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = True
                End If
            End If

        Next
    End Sub                     '跨部門主管綁定
    ''' <summary>
    ''' Clears 授權 for the chosen unit. It changes only the grid, and it needs a unit picked in
    ''' 設定_dgv first.
    ''' </summary>
    Private Sub 選定權限取消_bt_Click(sender As Object, e As EventArgs) Handles 選定權限取消_bt.Click            '權限取消
        If 部門1_tb.Text = "" Then
            MsgBox(對話框(2))
            Exit Sub
        End If
        For v1 = 0 To 設定_dgv.Rows.Count - 1
            ' Unlike the assign handler, this test needs each level to equal "NA" exactly, so a
            ' value merely ending in "NA" is matched as a real unit here.
            If 處別1_tb.Text = "NA" And 課別1_tb.Text = "NA" And 組別1_tb.Text = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = False
                End If
            ElseIf 課別1_tb.Text = "NA" And 組別1_tb.Text = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = False
                End If
            ElseIf 組別1_tb.Text = "NA" Then
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = False
                End If
            Else
                If 設定_dgv.Rows(v1).Cells(表頭(139)).Value.ToString = 部門1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(140)).Value.ToString = 處別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(141)).Value.ToString = 課別1_tb.Text And 設定_dgv.Rows(v1).Cells(表頭(142)).Value.ToString = 組別1_tb.Text Then
                    設定_dgv.Rows(v1).Cells(表頭(144)).Value = False
                End If
            End If
        Next
    End Sub                          '權限取消

    ''' <summary>
    ''' Writes every row of 設定_dgv for the selected user, one row at a time, advancing the shared
    ''' progress bar for each row.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click        '存檔
        If 姓名_tb.Text = "" Then
            MsgBox(對話框(3))
            Exit Sub
        End If
        '設定表單內容
        For v1 = 0 To 設定_dgv.Rows.Count - 1
            資料數 = 設定_dgv.Rows.Count
            MyModule1.進度條()

            PA4 = 設定_dgv.Rows(v1).Cells("職稱").Value.ToString
            PA1 = 姓名_tb.Text
            PA2 = 帳號_tb.Text
            PA5 = 設定_dgv.Rows(v1).Cells("時效").Value.ToString
            ' CBool works here because Set_設定清單 has already replaced DBNull grant cells with
            ' False.
            BL1 = CBool(設定_dgv.Rows(v1).Cells(表頭(144)).Value)

            ' The existence check leaves its result in dr; the connection is closed before the
            ' update or insert so that the next routine starts from a closed connection.
            SQL_跨部門主管權限設定_存檔前確認()
            If dr.Read = True Then
                conn.Close()
                SQL_跨部門主管權限設定_修改()
                conn.Close()
            Else
                conn.Close()
                SQL_跨部門主管權限設定_新增()
                conn.Close()
            End If
        Next
        ' Resets the progress bar and 最終數 so the next save starts counting from zero.
        RALSATEC.ToolStripProgressBar1.Value = 0
        最終數 = 0
        MsgBox(對話框(4))
    End Sub                                   '存檔
    ''' <summary>
    ''' Deletes the settings of the user named in 姓名_tb only after OK is pressed, then reloads
    ''' 設定_dgv so the grid reflects the removal.
    ''' </summary>
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click         '刪除
        '確認是否有選到人~這樣才能刪除
        If 姓名_tb.Text = "" Then
            MsgBox(對話框(3))
            Exit Sub
        End If
        '確認安全性，問是否要刪除
        Dim result = MsgBox(對話框(5), MsgBoxStyle.OkCancel)
        ' The deletion routine reads the name from PA, so PA must be set before that call.
        If result = vbOK Then
            'OK按鈕所到處理內容
            PA = 姓名_tb.Text
            SQL_跨部門主管權限設定_刪除()
            conn.Close()
            MsgBox(對話框(6))
            Set_設定清單()
        Else
            Exit Sub
        End If
    End Sub                                       '刪除
    ''' <summary>
    ''' Repeats, for each user in 清單_dgv, the same steps as clicking that user and pressing save:
    ''' fill the text boxes, rebuild 設定_dgv, pre-tick the user's own unit when there are no saved
    ''' settings, then update or insert every row. The text boxes are overwritten on every pass and
    ''' end up showing the last user.
    ''' </summary>
    Private Sub 批量刷新_bt_Click(sender As Object, e As EventArgs) Handles 批量刷新_bt.Click         '批量存檔與刷新
        '開始一行一行進行，最後再進行存檔
        For v1 = 0 To 清單_dgv.Rows.Count - 1
            '顯示備用
            級別_tb.Text = 清單_dgv.Rows(v1).Cells(表頭(138)).Value.ToString
            姓名_tb.Text = 清單_dgv.Rows(v1).Cells(表頭(4)).Value.ToString
            部門_tb.Text = 清單_dgv.Rows(v1).Cells("部門").Value.ToString
            處別_tb.Text = 清單_dgv.Rows(v1).Cells("處別").Value.ToString
            課別_tb.Text = 清單_dgv.Rows(v1).Cells("課別").Value.ToString
            組別_tb.Text = 清單_dgv.Rows(v1).Cells("組別").Value.ToString
            帳號_tb.Text = 清單_dgv.Rows(v1).Cells("帳號").Value.ToString

            '開始帶出[設定清單]
            Set_設定清單()

            '1.這邊會將設定清單內已經有授權過的地方給顯示出來(如果還沒有授權過，那這邊就不會出現)

            If Label2.Text = "No Files" Then
                '進行判斷，已經設定過的塊，直接設定代表已經授權過了
                For v2 = 0 To 設定_dgv.Rows.Count - 1
                    ' Same depth rule as the single-user click: the number of "NA" levels decides
                    ' how many columns must match.
                    If 處別_tb.Text = "NA" And 課別_tb.Text = "NA" And 組別_tb.Text = "NA" Then
                        If 設定_dgv.Rows(v2).Cells(表頭(139)).Value.ToString = 部門_tb.Text Then
                            設定_dgv.Rows(v2).Cells(表頭(144)).Value = True
                        End If
                    ElseIf 課別_tb.Text = "NA" And 組別_tb.Text = "NA" Then
                        If 設定_dgv.Rows(v2).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(140)).Value.ToString = 處別_tb.Text Then
                            設定_dgv.Rows(v2).Cells(表頭(144)).Value = True
                        End If
                    ElseIf 組別_tb.Text = "NA" Then
                        If 設定_dgv.Rows(v2).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(140)).Value.ToString = 處別_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(141)).Value.ToString = 課別_tb.Text Then
                            設定_dgv.Rows(v2).Cells(表頭(144)).Value = True
                        End If
                    Else
                        If 設定_dgv.Rows(v2).Cells(表頭(139)).Value.ToString = 部門_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(140)).Value.ToString = 處別_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(141)).Value.ToString = 課別_tb.Text And 設定_dgv.Rows(v2).Cells(表頭(142)).Value.ToString = 組別_tb.Text Then
                            設定_dgv.Rows(v2).Cells(表頭(144)).Value = True
                        End If
                    End If
                Next
            End If

            '開始存檔
            For v2 = 0 To 設定_dgv.Rows.Count - 1
                資料數 = 設定_dgv.Rows.Count
                ' 資料數 is set to this user's row count before each step, so the progress bar
                ' restarts for every user.
                MyModule1.進度條()

                PA4 = 設定_dgv.Rows(v2).Cells("職稱").Value.ToString
                PA1 = 姓名_tb.Text
                PA2 = 帳號_tb.Text
                PA5 = 設定_dgv.Rows(v2).Cells("時效").Value.ToString
                BL1 = CBool(設定_dgv.Rows(v2).Cells(表頭(144)).Value)

                SQL_跨部門主管權限設定_存檔前確認()
                If dr.Read = True Then
                    conn.Close()
                    SQL_跨部門主管權限設定_修改()
                    conn.Close()
                Else
                    conn.Close()
                    SQL_跨部門主管權限設定_新增()
                    conn.Close()
                End If
            Next
            ' The progress bar is reset once per user, while the completion message appears only
            ' once after all users are saved.
            RALSATEC.ToolStripProgressBar1.Value = 0
            最終數 = 0
        Next
        MsgBox(對話框(4))
    End Sub                              '批量存檔與刷新
    ''' <summary>
    ''' The three spacing handlers react to Click and force exactly one box checked, like radio
    ''' buttons. They save the choice through MyModule1 and then rebuild 設定_dgv, because
    ''' RowTemplate.Height only affects rows created after it changes.
    ''' </summary>
    Private Sub 小間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        MyModule1.間距設定存檔_1()
        ' Rebinding creates new rows, so the height chosen in Set_設定清單 for the small spacing
        ' applies to them.
        Set_設定清單()
    End Sub                        '橫列的設定
    Private Sub 中間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        MyModule1.間距設定存檔_2()
        Set_設定清單()
    End Sub                        '橫列的設定
    Private Sub 大間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        MyModule1.間距設定存檔_3()
        Set_設定清單()
    End Sub                        '橫列的設定
End Class
End Namespace
