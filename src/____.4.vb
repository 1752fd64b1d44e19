' Lists lamp prices together with a sort direction per lamp type. Double-clicking a cell in column
' 5 flips its direction. On save, each row's year, lamp type and direction are placed in the
' shared variables PA9, PA7 and PA8, and SQL_點燈_排序修改 is called once per row. The grid is then
' reloaded from the database.
Namespace RALSATEC
Public Class 排序選擇
    Private Sub 排序選擇_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_清單1()
    End Sub
    Private Sub Set_清單1()
        Dim ds = New DataSet
        控制表_dgv.DataSource = Nothing        '清空表單
        ds.Clear()
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25    'ColumnHeadersHeight設定直行標題文字高度
        控制表_dgv.AllowUserToAddRows = False  '使用者悔否增加欄位
        控制表_dgv.RowTemplate.Height = 25     '欄高
        Call SQL_業務管理系統.SQL_燈價格()
        '-----
        da.Fill(ds)  '這時資料表才會有資料 
        '-----
        控制表_dgv.DataSource = ds.Tables(0)
        ' Closes the shared connection once the adapter has filled the table.
        conn.Close()
        Dim font As New Font("微軟正黑體", 9) '設定文字大小

        控制表_dgv.RowsDefaultCellStyle.Font = font
        控制表_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        控制表_dgv.Columns(0).ReadOnly = True '禁止修改
        控制表_dgv.Columns(1).ReadOnly = True '禁止修改
        控制表_dgv.Columns(2).Visible = False '禁用顯示
        控制表_dgv.Columns(3).Visible = False '禁用顯示
        控制表_dgv.Columns(4).Visible = False '禁用顯示
        控制表_dgv.Columns(5).ReadOnly = True '禁止修改
        控制表_dgv.PerformLayout()

    End Sub

    Private Sub 控制表_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellDoubleClick
        '當 e.ColumnIndex = 5 時 觸發
        If e.ColumnIndex = 5 Then '點擊欄位
            If e.RowIndex >= 0 Then '點擊列位
                Dim y5 As String = 控制表_dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                ' Only the two known values toggle; any other text in the cell is left unchanged.
                If y5 = "順排" Then
                    控制表_dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "逆排"
                ElseIf y5 = "逆排" Then
                    控制表_dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "順排"
                End If

            End If
        End If
    End Sub


    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click

        ' PA9, PA7 and PA8 are overwritten just before each SQL_點燈_排序修改 call, one grid row per
        ' call.
        For y = 0 To 控制表_dgv.Rows.Count - 1
            PA9 = 控制表_dgv.Item("年度", y).Value.ToString
            PA7 = 控制表_dgv.Item("燈種", y).Value.ToString
            PA8 = 控制表_dgv.Item("排序", y).Value.ToString
            SQL_業務管理系統.SQL_點燈_排序修改()
        Next
        ' Reloading shows the stored directions as they now are in the database, not just the
        ' grid's edited values.
        Set_清單1()
        MsgBox("存檔完成!!")
    End Sub
End Class
End Namespace
