' A form for editing lamp data year by year. It fills a control grid and a lamp-type price grid
' through helpers in SQL_業務管理系統, which take their input from the shared parameters PA, PA1, PA2
' and PA3 and hand results back through da, dr and conn. Choosing a year puts it in PA and reloads
' both grids. The save buttons send each grid row back one at a time through those parameters and
' then reload the grids.
Namespace RALSATEC
Public Class 燈種編輯
    ''' <summary>
    ''' Loads the control grid for the year held in PA and totals its 燈數 column into 合計數_tb. Columns
    ''' 0, 1, 2, 4 and 6 are locked and columns 1 and 5 are hidden, so column 3 and any column past
    ''' 6 stay editable.
    ''' </summary>
    Private Sub Set_清單1()
        ' 建立Dataset空間並顯示在dgv中
        Dim ds As New DataSet()
        Me.控制表_dgv.DataSource = Nothing
        ds.Clear()

        Me.控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.控制表_dgv.ColumnHeadersHeight = 25  ' 這裡可以設定title的高度
        Me.控制表_dgv.AllowUserToAddRows = False
        Me.控制表_dgv.RowTemplate.Height = 25  ' 這裡可以設定每一行cell的高度，這個屬性會影響指定顯示行

        SQL_業務管理系統.SQL_登牆清單()

        ' da holds the query prepared by SQL_登牆清單; the table is bound to the grid before conn is
        ' closed.
        da.Fill(ds)
        Me.控制表_dgv.DataSource = ds.Tables(0)
        conn.Close()

        Dim f As New Font("微軟正黑體", 9)
        Me.控制表_dgv.RowsDefaultCellStyle.Font = f

        Me.控制表_dgv.Columns("燈數").DefaultCellStyle.Format = "#,##0"
        Me.控制表_dgv.Columns("燈數").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Columns are picked by position here, so a change in the query's column order changes
        ' which columns are hidden or locked.
        Me.控制表_dgv.Columns(1).Visible = False
        Me.控制表_dgv.Columns(3).FillWeight = 160
        合計數_tb.Text = 0

        Dim rd As Integer = 0
        For i As Integer = 0 To 控制表_dgv.Rows.Count - 1
            ' Each row's value is added into an Integer. For example, rows of 1200 and 35 give
            ' 1235, shown as "1,235".
            rd += 控制表_dgv.Item("燈數", i).Value
        Next
        Me.合計數_tb.Text = Format(rd, "#,##0")

        Me.控制表_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        控制表_dgv.Columns(0).ReadOnly = True
        控制表_dgv.Columns(1).ReadOnly = True
        控制表_dgv.Columns(2).ReadOnly = True
        控制表_dgv.Columns(4).ReadOnly = True
        控制表_dgv.Columns(5).Visible = False
        控制表_dgv.Columns(6).ReadOnly = True
    End Sub

    Private Sub Set_清單2()
        ' 建立Dataset空間並顯示在dgv中
        Dim ds As New DataSet()
        Me.價格表_dgv.DataSource = Nothing
        ds.Clear()

        Me.價格表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.價格表_dgv.ColumnHeadersHeight = 25  ' 這裡可以設定title的高度
        Me.價格表_dgv.AllowUserToAddRows = False
        Me.價格表_dgv.RowTemplate.Height = 25  ' 這裡可以設定每一行cell的高度，這個屬性會影響指定顯示行

        SQL_業務管理系統.SQL_燈價格()

        da.Fill(ds)
        Me.價格表_dgv.DataSource = ds.Tables(0)
        conn.Close()

        Dim f As New Font("微軟正黑體", 9)
        Me.價格表_dgv.RowsDefaultCellStyle.Font = f

        Me.價格表_dgv.Columns("價格").DefaultCellStyle.Format = "#,##0"
        Me.價格表_dgv.Columns("價格").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        '20220616 統一針對包含NULL作整理
        For i As Integer = 0 To 價格表_dgv.Rows.Count - 1
            ' Null prices become 0 in the grid, so the save loop writes "0" instead of the empty
            ' string that DBNull.ToString gives.
            If IsDBNull(價格表_dgv.Item("價格", i).Value) Then
                價格表_dgv.Item("價格", i).Value = 0
            End If
        Next

        Me.價格表_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        價格表_dgv.Columns(0).ReadOnly = True
        價格表_dgv.Columns(1).ReadOnly = True
        價格表_dgv.Columns("科目編號").Visible = False
        價格表_dgv.Columns("排序").Visible = False
    End Sub

    ''' <summary>
    ''' The 科目 and 編號 lists are filled side by side from one reader, so the same index in both lists
    ''' belongs to one record. 科目_cb_SelectedIndexChanged depends on this pairing.
    ''' </summary>
    Private Sub 年份_下拉表單資料載入()
        SQL_業務管理系統.SQL_燈年份()
        年度_cb.Items.Clear()
        While dr.Read
            年度_cb.Items.Add(dr("年度"))
        End While
        conn.Close()

        SQL_業務管理系統.SQL_燈科目讀取()
        科目_cb.Items.Clear()
        編號_cb.Items.Clear()
        While dr.Read
            科目_cb.Items.Add(dr("會計科目"))
            編號_cb.Items.Add(dr("編號"))
        End While
        conn.Close()
    End Sub

    Private Sub 燈種編輯_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        價格表_dgv.BringToFront()
    End Sub

    Private Sub 燈種編輯_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        年份_下拉表單資料載入()
        年度_cb.Text = Year(Today()) - 1911
    End Sub

    Private Sub 價格表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 價格表_dgv.CellClick
        ' A click on the header row has RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            燈種_tb.Text = (價格表_dgv.Item("燈種", e.RowIndex).Value.ToString)
        End If
    End Sub

    Private Sub 年度_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年度_cb.SelectedIndexChanged
        ' PA must be set before the reloads, because the list queries read it.
        PA = 年度_cb.Text
        Set_清單1()
        Set_清單2()
    End Sub

    Private Sub 科目_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 科目_cb.SelectedIndexChanged
        編號_cb.SelectedIndex = 科目_cb.SelectedIndex
    End Sub

    ''' <summary>
    ''' Saves every price row for the chosen year. When 統一_ch is checked, every lamp type also gets
    ''' the account number in 編號_cb. Otherwise only the type in 燈種_tb, the last price row clicked,
    ''' gets it.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        If 年度_cb.Text = "" Then
            Exit Sub
        Else
            PA = 年度_cb.Text
        End If

        For i As Integer = 0 To 價格表_dgv.Rows.Count - 1
            PA1 = 價格表_dgv.Item("燈種", i).Value.ToString
            PA2 = 價格表_dgv("價格", i).Value.ToString
            SQL_業務管理系統.SQL_燈價格修改()

            ' PA1 still holds the current row's lamp type, so the account update applies to that
            ' row.
            If 統一_ch.Checked = True Then
                PA3 = 編號_cb.Text
                SQL_業務管理系統.SQL_燈價格修改_科目()
            End If
        Next

        If 統一_ch.Checked = False Then
            PA1 = 燈種_tb.Text
            PA3 = 編號_cb.Text
            SQL_業務管理系統.SQL_燈價格修改_科目()
        End If

        PA = 年度_cb.Text
        Set_清單1()
        Set_清單2()
        MsgBox("存檔完成!!")
    End Sub

    ''' <summary>
    ''' SQL_燈年份刪除 runs once, before the loop, and then each control row is sent to SQL_燈年份新增 with
    ''' its 區編 and 燈種.
    ''' </summary>
    Private Sub 存檔1_bt_Click(sender As Object, e As EventArgs) Handles 存檔1_bt.Click
        If 年度_cb.Text = "" Then
            Exit Sub
        Else
            PA = 年度_cb.Text
            SQL_業務管理系統.SQL_燈年份刪除()
        End If

        For i As Integer = 0 To 控制表_dgv.Rows.Count - 1
            PA1 = 控制表_dgv.Item("區編", i).Value.ToString
            PA2 = 控制表_dgv.Item("燈種", i).Value.ToString
            SQL_業務管理系統.SQL_燈年份新增()
        Next

        PA = 年度_cb.Text
        Set_清單1()
        Set_清單2()
        MsgBox("存檔完成!!")
    End Sub

    ''' <summary>
    ''' Hands the year to the 排序選擇 dialog through PA and, after the dialog closes, reloads only the
    ''' control grid.
    ''' </summary>
    Private Sub 排序編輯_bt_Click(sender As Object, e As EventArgs) Handles 排序編輯_bt.Click
        PA = 年度_cb.Text
        排序選擇.ShowDialog()
        Set_清單1()
    End Sub
End Class
End Namespace
