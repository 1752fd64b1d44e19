' A Windows Forms screen for viewing and editing exchange rates. On load it fills the rate boxes
' from two lookups and binds a history grid. 修改_bt unlocks the boxes, and 儲存修改_bt writes them for
' the picker's month. Clicking a grid row copies that row's rates back into the boxes. Each SQL_
' helper is followed by reads of the shared dr, or a da.Fill, and then by closing the shared conn.
Namespace RALSATEC
Public Class 匯率管理
    Dim ds As New DataSet
    Dim ds2 As DataSet
    ''' <summary>
    ''' The grid's columns are regenerated every time it is rebound, so these weights must be
    ''' reapplied after each Set_歷史匯率清單 call.
    ''' </summary>
    Private Sub Set_grid()
        Me.歷史匯率_dgv.Columns(0).FillWeight = 60
        Me.歷史匯率_dgv.Columns(1).FillWeight = 60
        Me.歷史匯率_dgv.Columns(2).FillWeight = 60
        Me.歷史匯率_dgv.Columns(3).FillWeight = 60
        Me.歷史匯率_dgv.Columns(4).FillWeight = 60
        Me.歷史匯率_dgv.Columns(5).FillWeight = 60
    End Sub
    Private Sub Set_日期()
        ' "MM" zero-pads the month, so March becomes "03".
        Me.年_tb.Text = Format(Me.DateTimePicker1.Value, "yyyy")
        Me.月_tb.Text = Format(Me.DateTimePicker1.Value, "MM")
    End Sub
    Private Sub Set_歷史匯率清單()
        ' The grid is detached before ds.Clear() so that it never shows a table being emptied. ds
        ' is reused, and Fill then reloads its first table.
        Me.歷史匯率_dgv.DataSource = Nothing
        ds.Clear()
        Me.歷史匯率_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.歷史匯率_dgv.ColumnHeadersHeight = 25
        Me.歷史匯率_dgv.AllowUserToAddRows = False
        SQL_匯率管理_歷史匯率清單()
        da.Fill(ds)
        歷史匯率_dgv.DataSource = ds.Tables(0)
        conn.Close()
    End Sub
    Private Sub DataGridView4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 歷史匯率_dgv.CellClick
        ' A row index of -1 is the header row.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            買進匯率_tb.Text = 歷史匯率_dgv.Item(2, e.RowIndex).Value.ToString
            賣出匯率_tb.Text = 歷史匯率_dgv.Item(3, e.RowIndex).Value.ToString
            目前匯率_tb.Text = 歷史匯率_dgv.Item(4, e.RowIndex).Value.ToString
            美金匯率_tb.Text = 歷史匯率_dgv.Item(5, e.RowIndex).Value.ToString
        End If
    End Sub
    ''' <summary>
    ''' Set_日期 runs first so that 年_tb and 月_tb match the picker before the lookup and the
    ''' update-or-insert helpers run.
    ''' </summary>
    Private Sub Set_日期寫入()
        Set_日期()
        SQL_匯率管理_查詢指定匯率()
        If dr.Read Then
            SQL_匯率管理_修改匯率()
            conn.Close()
        Else
            SQL_匯率管理_新增匯率()
            conn.Close()
        End If
        conn.Close()
        MsgBox("完成")
    End Sub
    Private Sub 匯率管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePicker1.Value = Today
        Set_日期()
        SQL_匯率管理_查詢人民幣匯率()
        If dr.Read Then
            目前匯率_tb.Text = dr("匯率").ToString
        End If
        ' If the lookup finds no row, the box falls back to "0.00".
        If 目前匯率_tb.Text = "" Then
            目前匯率_tb.Text = "0.00"
        End If
        conn.Close()
        dr.Close()
        SQL_匯率管理_查詢指定匯率()
        If dr.Read Then
            買進匯率_tb.Text = dr("買進匯率").ToString
            賣出匯率_tb.Text = dr("賣出匯率").ToString
            美金匯率_tb.Text = dr("美金匯率").ToString
        End If
        If 目前匯率_tb.Text = "" Then
            目前匯率_tb.Text = "0.00"
        End If
        conn.Close()
        dr.Close()
        Set_歷史匯率清單()
        Set_grid()

    End Sub

    ''' <summary>
    ''' Clearing the boxes fires the TextChanged handlers. They do nothing until both rate boxes
    ''' have text again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        目前匯率_tb.Enabled = True
        買進匯率_tb.Enabled = True
        賣出匯率_tb.Enabled = True
        美金匯率_tb.Enabled = True
        儲存修改_bt.Enabled = True
        取消_bt.Enabled = True
        目前匯率_tb.Text = ""
        買進匯率_tb.Text = ""
        賣出匯率_tb.Text = ""
        美金匯率_tb.Text = ""
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click
        目前匯率_tb.Enabled = False
        買進匯率_tb.Enabled = False
        賣出匯率_tb.Enabled = False
        美金匯率_tb.Enabled = False
        儲存修改_bt.Enabled = False
        取消_bt.Enabled = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 儲存修改_bt.Click
        ' 美金匯率_tb is not required here.
        If 目前匯率_tb.Text = "" Or 買進匯率_tb.Text = "" Or 賣出匯率_tb.Text = "" Then
            MsgBox("輸入資料有誤")
        Else
            ' When the box is unchecked, the picker is reset to today, so the write goes to the
            ' current month and the current rate is also updated. When it is checked, only the
            ' month shown in the picker is written.
            If 寫入歷史資料_cb.Checked = False Then
                DateTimePicker1.Value = Today
                Set_日期寫入()
                SQL_匯率管理_修改人民幣匯率()
                conn.Close()
                dr.Close()
            Else
                Set_日期寫入()
            End If
        End If
        目前匯率_tb.Enabled = False
        買進匯率_tb.Enabled = False
        賣出匯率_tb.Enabled = False
        美金匯率_tb.Enabled = False
        儲存修改_bt.Enabled = False
        取消_bt.Enabled = False

        Set_歷史匯率清單()
        Set_grid()
        Set_日期()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles 買進匯率_tb.TextChanged
        ' 目前匯率_tb gets the average of the two rates. For example, 30.1 and 30.3 give 30.2. Val
        ' reads only a leading number, so "abc" counts as 0.
        If 買進匯率_tb.Text <> "" And 賣出匯率_tb.Text <> "" Then
            目前匯率_tb.Text = (Val(買進匯率_tb.Text) + Val(賣出匯率_tb.Text)) / 2
        End If

    End Sub


    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles 賣出匯率_tb.TextChanged
        If 買進匯率_tb.Text <> "" And 賣出匯率_tb.Text <> "" Then
            目前匯率_tb.Text = (Val(買進匯率_tb.Text) + Val(賣出匯率_tb.Text)) / 2
        End If
    End Sub

    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged

        歷史匯率_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub

End Class
End Namespace
