' Shows warehouse stock as a master list and a per-item detail list in two grids. The radio
' buttons choose whether the master list holds zero or non-zero stock, and changing them rebuilds
' it through Set_清單. Clicking a master row copies its hidden key from column 0 into the shared PA
' value. Set_清單1 then loads that key's detail rows. Each load calls an SQL_ routine first and then
' uses the shared da and conn, so that order must be kept.
Namespace RALSATEC
Public Class 倉儲明細表查詢
    Dim ds1 As New DataSet
    Dim ds As New DataSet
    Private Sub 倉儲明細表查詢_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True '自動捲軸

        庫存非零_rb.Checked = True
        庫存為零_rb.Checked = False

        ' The non-zero radio button is set first, so the form opens showing items with stock.
        Set_清單()
    End Sub
    Private Sub Set_清單()
        明細表_dgv.DataSource = Nothing
        ' Emptying ds1 before refilling stops rows from the previous filter piling up, since Fill
        ' adds to the existing table.
        ds1.Clear()

        明細表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表_dgv.ColumnHeadersHeight = 25
        明細表_dgv.AllowUserToAddRows = False  '自動新增Row
        明細表_dgv.RowTemplate.Height = 35
        明細表_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        Dim NUM As String

        ' NUM is the comparison operator handed to the query routine: "<>" picks non-zero stock
        ' and "=" picks zero stock.
        If 庫存非零_rb.Checked = True And 庫存為零_rb.Checked = False Then
            NUM = "<>"
        ElseIf 庫存非零_rb.Checked = False And 庫存為零_rb.Checked = True Then
            NUM = "="
        End If

        SQL_倉儲管理系統_倉儲明細表(NUM)

        da.Fill(ds1)
        明細表_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        明細表_dgv.Columns(1).ReadOnly = True
        明細表_dgv.Columns(2).ReadOnly = True
        明細表_dgv.Columns(3).ReadOnly = True
        明細表_dgv.Columns(4).ReadOnly = True

        明細表_dgv.Columns(0).Visible = False

        明細表_dgv.Columns(1).FillWeight = 150
        明細表_dgv.Columns(2).FillWeight = 60
        明細表_dgv.Columns(3).FillWeight = 100
        明細表_dgv.Columns(4).FillWeight = 60
        明細表_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
    End Sub

    Private Sub 明細表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細表_dgv.CellClick
        ' A header click gives RowIndex -1 and is ignored, so no key is read from a missing row.
        If e.RowIndex = -1 Then Exit Sub
        PA = 明細表_dgv.Item(0, e.RowIndex).Value.ToString
        Set_清單1()
    End Sub
    Private Sub Set_清單1()
        明細表1_dgv.DataSource = Nothing
        ds.Clear()

        明細表1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表1_dgv.ColumnHeadersHeight = 25
        明細表1_dgv.AllowUserToAddRows = False  '自動新增Row
        明細表1_dgv.RowTemplate.Height = 35
        明細表1_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        SQL_倉儲管理系統_倉儲明細表明細(PA)

        da.Fill(ds)
        明細表1_dgv.DataSource = ds.Tables(0)
        conn.Close()

        明細表1_dgv.Columns(1).ReadOnly = True
        明細表1_dgv.Columns(2).ReadOnly = True
        明細表1_dgv.Columns(3).ReadOnly = True
        明細表1_dgv.Columns(0).ReadOnly = True

        明細表1_dgv.Columns(0).FillWeight = 100
        明細表1_dgv.Columns(1).FillWeight = 100
        明細表1_dgv.Columns(2).FillWeight = 100
        明細表1_dgv.Columns(3).FillWeight = 100

        明細表1_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        明細表1_dgv.Columns(2).DefaultCellStyle.Format = "#,##0"

        ' PA is cleared after the detail load so a later query cannot reuse this key.
        PA = ""
    End Sub

    Private Sub 庫存非零_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 庫存非零_rb.Click
        庫存非零_rb.Checked = True
        庫存為零_rb.Checked = False
        ' Both buttons are set explicitly before reloading, so exactly one filter is active.
        Set_清單()
    End Sub

    Private Sub 庫存為零_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 庫存為零_rb.Click
        庫存非零_rb.Checked = False
        庫存為零_rb.Checked = True
        Set_清單()
    End Sub
End Class
End Namespace
