' Ledger-picking form: ledgers from a query fill a grid with a check column, and rows are
' pre-ticked from the shared selection, or all of them when PA45 is "全部". On confirm, the ticked
' ledger names go back into the shared 1-based array 帳本內容 with count 帳本數量. Load fills the grid
' before zeroing that count, so the pre-ticking reads the previous selection.
Namespace RALSATEC
Public Class 財務_選擇帳本

    Private Sub Set_清單()
        Dim ds As DataSet = New DataSet()

        清單_dgv.DataSource = Nothing
        ds.Clear()

        清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        清單_dgv.ColumnHeadersHeight = 25

        清單_dgv.AllowUserToAddRows = False
        清單_dgv.RowTemplate.Height = 30

        Call SQL_財務管理系統.SQL_多帳本選擇()
        da.Fill(ds)

        清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        清單_dgv.Columns("帳本").ReadOnly = True

        If PA45 = "全部" Then
            For i = 0 To 清單_dgv.Rows.Count - 1
                清單_dgv.Rows(i).Cells("選擇").Value = True
            Next
        Else

            For i = 0 To 清單_dgv.Rows.Count - 1

                ' Slots start at 1, so a count of zero ticks nothing.
                For j = 1 To 帳本數量
                    If 清單_dgv.Rows(i).Cells("帳本").Value = 帳本內容(j) Then
                        清單_dgv.Rows(i).Cells("選擇").Value = True
                    End If
                Next

            Next

        End If


    End Sub
    Private Sub 財務_選擇帳本_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run before the count reset below, because it still needs the previous count.
        Set_清單()
        帳本數量 = 0

    End Sub

    Private Sub 確認_bt_Click(sender As Object, e As EventArgs) Handles 確認_bt.Click
        Dim 記數 As Integer
        For i = 1 To 99
            帳本內容(i) = ""
        Next

        記數 = 1
        For i = 0 To 清單_dgv.Rows.Count - 1

            ' The count starts from zero set at Load; with 3 of 5 rows ticked, slots 1–3 are
            ' filled and the count is 3.
            If 清單_dgv.Rows(i).Cells("選擇").Value = True Then
                帳本數量 = 帳本數量 + 1
                帳本內容(記數) = 清單_dgv.Rows(i).Cells("帳本").Value.ToString
                記數 = 記數 + 1
            End If

        Next
        ' 全 is True only when every row was ticked.
        If 清單_dgv.Rows.Count = 帳本數量 Then
            全 = True
        Else
            全 = False
        End If
        Me.Close()

    End Sub

    Private Sub 全部選擇_bt_Click(sender As Object, e As EventArgs) Handles 全部選擇_bt.Click
        '全部選取
        For i = 0 To 清單_dgv.Rows.Count - 1
            清單_dgv.Rows(i).Cells("選擇").Value = True
        Next
    End Sub

    Private Sub 全部取消_bt_Click(sender As Object, e As EventArgs) Handles 全部取消_bt.Click
        '全部取消
        For i = 0 To 清單_dgv.Rows.Count - 1
            清單_dgv.Rows(i).Cells("選擇").Value = False
        Next
    End Sub
End Class
End Namespace
