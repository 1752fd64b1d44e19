' Shows one permission-default table in two grids, each filled by the same query into its own
' dataset. 清單_dgv keeps its hidden CC columns as a lookup, and 清單1_dgv is the grid the user
' clicks. A click copies the matching row's CC flags into CheckBox1..權限數量, whose captions are
' copied at load from the same-named boxes on 系統使用者管理. Saving passes the clicked 職稱 through PA10
' and runs the update once for each of two table names in PA. The spacing boxes act as one
' exclusive choice that sets row height and rebuilds both grids.
Namespace RALSATEC
Partial Public Class 系統權限預設表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds 清單_dgv from scratch: unbind, clear the dataset, apply the spacing height, fill,
    ''' bind, then hide every permission column so only the first two stay visible.
    ''' </summary>
    Private Sub Set_權限清單()
        清單_dgv.DataSource = Nothing
        ds.Clear()

        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25
        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 25
        ' Exactly one spacing box checked picks 75, 45 or 25; any other combination keeps the 25
        ' set just above.
        If 小間距1_ch.Checked = False And 中間距1_ch.Checked = False And 大間距1_ch.Checked = True Then
            清單_dgv.RowTemplate.Height = 75
        ElseIf 小間距1_ch.Checked = False And 中間距1_ch.Checked = True And 大間距1_ch.Checked = False Then
            清單_dgv.RowTemplate.Height = 45
        ElseIf 小間距1_ch.Checked = True And 中間距1_ch.Checked = False And 大間距1_ch.Checked = False Then
            清單_dgv.RowTemplate.Height = 25
        End If
        ' The fill runs right after this call, and the connection is closed once the table is
        ' bound.
        SQL_資料庫管理系統.SQL_系統權限預設表()
        da.Fill(ds)
        清單_dgv.DataSource = ds.Tables(0)
        SQL_Module.conn.Close()
        清單_dgv.Columns(0).FillWeight = 150
        清單_dgv.Columns(1).FillWeight = 30
        ' Permission columns start at index 2, so with 權限數量 = 3 the loop hides columns 2, 3 and 4
        ' while their values remain readable by the click handler.
        For i As Integer = 0 To SQL_Module.權限數量 - 1
            清單_dgv.Columns(i + 2).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Same rebuild as Set_權限清單, but into ds1 and 清單1_dgv, with the first two columns made
    ''' read-only.
    ''' </summary>
    Private Sub Set_權限清單1()
        清單1_dgv.DataSource = Nothing
        ds1.Clear()

        清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單1_dgv.ColumnHeadersHeight = 25
        清單1_dgv.AllowUserToAddRows = False
        清單1_dgv.RowTemplate.Height = 25
        If 小間距1_ch.Checked = False And 中間距1_ch.Checked = False And 大間距1_ch.Checked = True Then
            清單1_dgv.RowTemplate.Height = 75
        ElseIf 小間距1_ch.Checked = False And 中間距1_ch.Checked = True And 大間距1_ch.Checked = False Then
            清單1_dgv.RowTemplate.Height = 45
        ElseIf 小間距1_ch.Checked = True And 中間距1_ch.Checked = False And 大間距1_ch.Checked = False Then
            清單1_dgv.RowTemplate.Height = 25
        End If
        SQL_資料庫管理系統.SQL_系統權限預設表()
        da.Fill(ds1)
        清單1_dgv.DataSource = ds1.Tables(0)
        SQL_Module.conn.Close()
        清單1_dgv.Columns(0).ReadOnly = True
        清單1_dgv.Columns(1).ReadOnly = True
        清單1_dgv.Columns(0).FillWeight = 150
        清單1_dgv.Columns(1).FillWeight = 30
        For i As Integer = 0 To SQL_Module.權限數量 - 1
            清單1_dgv.Columns(i + 2).Visible = False
        Next
    End Sub

    Private Sub 系統權限預設表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        Set_權限清單()
        Set_權限清單1()

        ' Find(...)(0) needs a control named CheckBox1 up to CheckBox<權限數量> on both this form and
        ' 系統使用者管理, or indexing the empty result throws.
        For i As Integer = 1 To 權限數量
            Dim cb = DirectCast(Me.Controls.Find("CheckBox" & i.ToString, True)(0), CheckBox)
            Dim cb1 = DirectCast(系統使用者管理.Controls.Find("CheckBox" & i.ToString, True)(0), CheckBox)
            cb.Text = cb1.Text
        Next

        MyModule1.清單字體大小調整()
        清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(RALSATEC.字體_NUD.Value))
        清單1_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(RALSATEC.字體_NUD.Value))
    End Sub


    Private Sub 職稱_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 清單1_dgv.RowPostPaint
        Using B = New Pen(Color.Blue, 2)
        ' The last row is skipped.
        If e.RowIndex = 清單1_dgv.Rows.Count - 1 Then
            Exit Sub
        Else
            ' A row whose column 1 holds "02" gets a blue line along its bottom edge; with row
            ' headers 41 wide, 500 of visible columns and a scroll offset of 100, the line runs
            ' from x 41 to 441, and a row at top 50 with height 25 puts it at y 74.
            If 清單1_dgv.Item(1, e.RowIndex).Value.ToString = "02" Then
                Dim 起始_X As Integer = CInt(IIf(清單1_dgv.RowHeadersVisible, 清單1_dgv.RowHeadersWidth, 0))
                Dim 起始_Y As Integer = CInt(e.RowBounds.Top + e.RowBounds.Height - 1)
                Dim 結束_X As Integer = CInt(起始_X + 清單1_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 清單1_dgv.HorizontalScrollingOffset)
                e.Graphics.DrawLine(B, 起始_X, 起始_Y, 結束_X, 起始_Y)
            Else
                ' Any other row repaints the back colour of every row by 級別, with "04" and "05"
                ' sharing light blue.
                For i As Integer = 0 To 清單1_dgv.Rows.Count - 1
                    If 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "01" Then
                        清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "02" Then
                        清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
                    ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "03" Then
                        清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "04" Then
                        清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                    ElseIf 清單1_dgv.Rows(i).Cells("級別").Value.ToString = "05" Then
                        清單1_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                    End If
                Next
            End If
        End If
        End Using
    End Sub

    Private Sub 清單1_dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 清單1_dgv.CellClick
        ' Header clicks report row -1 and are ignored.
        If e.RowIndex = -1 Then Exit Sub
        職稱 = 清單1_dgv.Rows(e.RowIndex).Cells("職稱").Value
        Dim 列 As DataGridViewRow = Nothing
        For Each r As DataGridViewRow In 清單_dgv.Rows
            If Object.Equals(r.Cells("職稱").Value, 清單1_dgv.Rows(e.RowIndex).Cells("職稱").Value) Then
                列 = r
                Exit For
            End If
        Next
        For i As Integer = 1 To 權限數量
            If i < 10 Then
                ' Pads the index to two digits so it matches the CC column names: i = 7 gives
                ' "07", and i = 12 stays "12".
                HH = "0" & i
            ElseIf i >= 10 Then
                HH = i
            End If
            Dim cb = DirectCast(Me.Controls.Find("CheckBox" & i.ToString, True)(0), CheckBox)
            ' The matching 清單_dgv row is found by 職稱, so the two grids may be sorted
            ' differently. The flag is read from 清單_dgv's hidden CC column.
            cb.Checked = 列.Cells("CC" & HH).Value
        Next
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        ' PA10 carries the 職稱 from the last grid click, and PA names the table for each of the two
        ' update calls before being reset.
        PA10 = 職稱
        PA = "系統權限預設表"
        SQL_系統權限預設表修改()
        PA = "使用者權限管理表"
        SQL_系統權限預設表修改()
        PA = ""
        ' Only 清單_dgv is reloaded, so its hidden CC columns hold the saved flags for the next
        ' click.
        Set_權限清單()
        If 系統語言 = "繁體中文" Then
            MsgBox("存檔完成!!")
        Else
            MsgBox("Arsip selesai!!")
        End If
    End Sub

    ''' <summary>
    ''' Bound to Click rather than CheckedChanged, so setting Checked in code does not re-enter
    ''' these handlers.
    ''' </summary>
    Private Sub 小間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        ' Saves the choice, then rebuilds both grids so their rows are created again with the new
        ' template height.
        MyModule1.間距設定存檔_1()
        Set_權限清單()
        Set_權限清單1()
    End Sub

    Private Sub 中間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        MyModule1.間距設定存檔_2()
        Set_權限清單()
        Set_權限清單1()
    End Sub

    Private Sub 大間距1_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        MyModule1.間距設定存檔_3()
        Set_權限清單()
        Set_權限清單1()
    End Sub
End Class
End Namespace
