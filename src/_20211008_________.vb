' Manages system users in an MDI child form: it binds a user list and a default-permission list to
' two grids, and fills linked organisation combo boxes where each level is filtered by a prefix of
' the level above it. Every loader follows the same order: call an SQL_ helper, read or fill the
' results, then close conn before the next query. PA20 carries the parent prefix into the
' cascading queries, and PA carries the chosen title into the organisation lookup. Choosing a
' title or level keeps the two combos on the same index, reloads the permission grid and copies
' that title's organisation into the combos.
Namespace RALSATEC
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the default-permission grid for the current selection; the grid is detached and ds1
    ''' emptied first so the refill starts from no rows.
    ''' </summary>
    Private Sub Set_權限清單()
        預設權限_dgv.DataSource = Nothing
        ds1.Clear()
        預設權限_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        預設權限_dgv.ColumnHeadersHeight = 25
        預設權限_dgv.AllowUserToAddRows = False
        預設權限_dgv.RowTemplate.Height = 35     '設定DataGridView列高

        SQL_系統權限預設表_單一讀取()
        ' Fill adds rows to the table already in ds1, so without the Clear above each reload would
        ' stack duplicates.
        da.Fill(ds1)
        預設權限_dgv.DataSource = ds1.Tables(0)

        conn.Close()    '關閉資料庫連結
    End Sub

    Private Sub Set_使用者清單()
        清單_dgv.DataSource = Nothing
        ds.Clear()
        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 35     '設定DataGridView列高
        ' Row height is changed only when exactly one spacing box is ticked (small 25, medium 45,
        ' large 75); any other mix keeps the 35 set above.
        If 小間距1_ch.Checked = False And 中間距1_ch.Checked = False And 大間距1_ch.Checked = True Then
            清單_dgv.RowTemplate.Height = 75     '設定DataGridView列高
        ElseIf 小間距1_ch.Checked = False And 中間距1_ch.Checked = True And 大間距1_ch.Checked = False Then
            清單_dgv.RowTemplate.Height = 45     '設定DataGridView列高
        ElseIf 小間距1_ch.Checked = True And 中間距1_ch.Checked = False And 大間距1_ch.Checked = False Then
            清單_dgv.RowTemplate.Height = 25     '設定DataGridView列高
        End If

        SQL_系統使用者管理_使用者清單()
        da.Fill(ds)
        清單_dgv.DataSource = ds.Tables(0)

        conn.Close()    '關閉資料庫連結

        ' Columns exist only once DataSource is bound, so the column layout has to run after the
        ' fill.
        Set_grid()

    End Sub
    ''' <summary>
    ''' Expects at least 13 + 權限數量 columns; e.g. with 權限數量 = 5, columns 13 to 17 are the permission
    ''' columns and are hidden, and columns 1, 2, 8, 10 and 11 are hidden as well.
    ''' </summary>
    Private Sub Set_grid()
        清單_dgv.Columns(0).FillWeight = 100
        清單_dgv.Columns(1).Visible = False
        清單_dgv.Columns(2).Visible = False
        清單_dgv.Columns(3).FillWeight = 80
        清單_dgv.Columns(4).FillWeight = 80
        清單_dgv.Columns(5).FillWeight = 70
        清單_dgv.Columns(6).FillWeight = 50
        清單_dgv.Columns(7).FillWeight = 150
        清單_dgv.Columns(8).Visible = False
        清單_dgv.Columns(9).FillWeight = 40
        清單_dgv.Columns(10).FillWeight = 80
        清單_dgv.Columns(11).FillWeight = 80
        清單_dgv.Columns(10).Visible = False
        清單_dgv.Columns(11).Visible = False
        清單_dgv.Columns(12).Visible = True
        For i = 0 To 權限數量 - 1
            清單_dgv.Columns(i + 13).Visible = False
        Next
        ' Mono fills the columns again only on a layout, not on a change of FillWeight or Visible.
        清單_dgv.PerformLayout()

        ' While show-password is enabled and hide-password is disabled, the password cell values
        ' themselves are overwritten with asterisks, not just their display.
        If 顯示密碼_bt.Enabled = True And 隱藏密碼_bt.Enabled = False Then
            For i = 0 To 清單_dgv.Rows.Count - 1
                清單_dgv.Item(2, i).Value = "**********"
            Next
        End If


        ' Colours each row by its 級別 code: 01 yellow, 02 green, 03 pink, 04 and 05 both blue; any
        ' other code keeps the default colour.
        For i = 0 To 清單_dgv.Rows.Count - 1
            If 清單_dgv.Rows(i).Cells("級別").Value.ToString = "01" Then
                清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "02" Then
                清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "03" Then
                清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "04" Then
                清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "05" Then
                清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
            End If
        Next

    End Sub

    ''' <summary>
    ''' Unticks CheckBox1 through CheckBox權限數量, searching nested containers too; each of these boxes
    ''' must exist or found(0) fails.
    ''' </summary>
    Private Sub Set_格式設定()
        隱藏密碼_bt.Enabled = False
        Dim found() As Control
        ' For example, with 權限數量 = 3 this clears CheckBox1, CheckBox2 and CheckBox3.
        For i = 1 To 權限數量
            found = Me.Controls.Find("CheckBox" & i.ToString, True)
            Dim aaa = DirectCast(found(0), CheckBox)
            aaa.Checked = False
        Next i

    End Sub
    Private Sub ComboBox2下拉表單資料載入()

        SQL_系統使用者管理_下拉清單_職稱()

        級別_cb.Items.Clear()
        職稱_cb.Items.Clear()
        ' Title and level are added from the same row, so index i in 職稱_cb matches index i in
        ' 級別_cb, and both change handlers depend on that.
        Do While dr.Read() = True
            職稱_cb.Items.Add(dr("職稱"))
            級別_cb.Items.Add(dr("級別"))
        Loop

        conn.Close()    '關閉資料庫連結

    End Sub
    Private Sub ComboBox1下拉表單資料載入()

        SQL_系統使用者管理_下拉清單_部門()

        部門_cb.Items.Clear()

        Do While dr.Read() = True '讀取多筆SQL資料
            部門_cb.Items.Add(dr("部門"))
        Loop

        conn.Close()    '關閉資料庫連結

    End Sub
    Private Sub ComboBox5下拉表單資料載入()

        ' The division query is filtered by the first character of the department text;
        ' Strings.Left returns the whole text if it is shorter and an empty string for empty text.
        PA20 = Strings.Left(部門_cb.Text, 1)

        SQL_系統使用者管理_下拉清單_處別()


        處別_cb.Items.Clear()

        Do While dr.Read() = True '讀取多筆SQL資料
            處別_cb.Items.Add(dr("處"))
        Loop

        conn.Close()    '關閉資料庫連結


    End Sub

    Private Sub ComboBox3下拉表單資料載入()

        ' The section query takes a two-character prefix of the division text; e.g. "AB..." gives
        ' "AB".
        PA20 = Strings.Left(處別_cb.Text, 2)

        SQL_系統使用者管理_下拉清單_課別()

        課別_cb.Items.Clear()

        Do While dr.Read() = True '讀取多筆SQL資料
            課別_cb.Items.Add(dr("課別"))
        Loop

        conn.Close()    '關閉資料庫連結

    End Sub

    Private Sub ComboBox4下拉表單資料載入()

        ' The group query takes a three-character prefix of the section text; e.g. "ABC..." gives
        ' "ABC".
        PA20 = Strings.Left(課別_cb.Text, 3)

        SQL_系統使用者管理_下拉清單_組別()

        組別_cb.Items.Clear()

        Do While dr.Read() = True   '讀取多筆SQL資料
            組別_cb.Items.Add(dr("組別")) '利用迴圈把所有符合的語法加入
        Loop

        conn.Close()    '關閉資料庫連結

    End Sub

    Private Sub 系統使用者管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = RALSATEC
        WindowState = FormWindowState.Maximized
        AutoScroll = True

        SQL_清單欄位查詢()

        ' PA is cleared so the queries made during load are not filtered by a leftover title.
        PA = ""

        確認新增_bt.Enabled = False
        級別_cb.Visible = False
        預設權限_dgv.Visible = False
        姓名_tb.Enabled = False
        帳號_tb.Enabled = False
        密碼_tb.Enabled = False
        修改_bt.Enabled = False
        ID_tb.Enabled = False


        ' The department, title, section, group and division lists are loaded in that order, each
        ' using whatever text its parent combo holds at this point.
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        ComboBox3下拉表單資料載入()
        ComboBox4下拉表單資料載入()
        ComboBox5下拉表單資料載入()

        Set_格式設定()
        Set_使用者清單()
        ' Set_使用者清單 has already called Set_grid; this call applies the column layout and colours
        ' again.
        Set_grid()

        ' The grid font size follows the parent form's 字體_NUD value, both here and on every
        ' resize.
        MyModule1.清單字體大小調整()
        清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", RALSATEC.字體_NUD.Value)

    End Sub

    Private Sub 系統使用者管理_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged    '調整清單字體大小
        MyModule1.清單字體大小調整()
        清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", RALSATEC.字體_NUD.Value)
    End Sub

    Private Sub 部門_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 部門_cb.SelectedIndexChanged
        ' Choosing a department refreshes the division list for the new department.
        ComboBox5下拉表單資料載入()
    End Sub

    Private Sub 處別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 處別_cb.SelectedIndexChanged
        ComboBox3下拉表單資料載入()
    End Sub

    Private Sub 課別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 課別_cb.SelectedIndexChanged
        ComboBox4下拉表單資料載入()
    End Sub

    Private Sub 職稱_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 職稱_cb.SelectedIndexChanged
        級別_cb.SelectedIndex = 職稱_cb.SelectedIndex
        Set_權限清單()

        PA = 職稱_cb.Text

        ' PA holds the title only for this lookup and is reset straight after it.
        SQL_系統使用者管理_組織帶入()
        PA = ""
        Dim 部值, 處值, 課值, 組值 As String
        ' When no row is found, the four values stay Nothing and the four combos are left blank.
        If dr.Read Then
            部值 = dr("部")
            處值 = dr("處")
            課值 = dr("課")
            組值 = dr("組")
        End If
        ' conn is closed before the combo texts are set, so any loader run by those assignments
        ' can query again; parent levels are set before child levels.
        conn.Close()
        部門_cb.Text = 部值
        處別_cb.Text = 處值
        課別_cb.Text = 課值
        組別_cb.Text = 組值

    End Sub

    Private Sub 級別_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 級別_cb.SelectedIndexChanged
        職稱_cb.SelectedIndex = 級別_cb.SelectedIndex
        Set_權限清單()
    End Sub

    ''' <summary>
    ''' Draws a separator under each row whose 級別 differs from the next row's, which marks group
    ''' edges when rows are ordered by level.
    ''' </summary>
    Private Sub 清單_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 清單_dgv.RowPostPaint
        '如果是最后一行，就不绘制分组线
        If (e.RowIndex = 清單_dgv.Rows.Count - 1) Then
            ' The last row has no next row to compare with, so it gets no separator.
            Return
        End If
        If (清單_dgv.Item("級別", e.RowIndex).Value.ToString <> 清單_dgv.Item("級別", e.RowIndex + 1).Value.ToString) Then
            '绘制分组线
            Dim left As Integer = CInt(IIf(清單_dgv.RowHeadersVisible, 清單_dgv.RowHeadersWidth, 0))
            ' Draws on the row's bottom pixel: top 100 and height 35 give y = 134.
            Dim top As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Ends the line at the visible columns' right edge after scrolling: row headers 41
            ' wide, columns 800 wide and offset 100 give 741.
            Dim right As Integer = left + 清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 清單_dgv.HorizontalScrollingOffset
            Using pen As New Pen(Color.Blue, 2.0F)
                e.Graphics.DrawLine(pen, left, top, right, top)
            End Using
        Else
            ' For rows with the same level as the next row, every row is recoloured with the same
            ' mapping Set_grid uses.
            For i = 0 To 清單_dgv.Rows.Count - 1
                If 清單_dgv.Rows(i).Cells("級別").Value.ToString = "01" Then
                    清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "02" Then
                    清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "03" Then
                    清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "04" Then
                    清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf 清單_dgv.Rows(i).Cells("級別").Value.ToString = "05" Then
                    清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                End If
            Next
        End If
    End Sub

End Class
End Namespace
