' Shows supplier categories in a grid and adds, updates or deletes them through shared SQL helper
' routines. 清單1 fills the grid from the shared adapter after the category query is prepared, and
' every edit handler calls it again to refresh. Edits hand their values over in the shared fields
' PA1 to PA3 before calling a helper, so those fields must be set first. Clicking a row loads its
' code and name into the text boxes, and row painting draws a blue line between rows with
' different codes.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Namespace RALSATEC
Public Class 供應商類別管理
    ''' <summary>
    ''' Reused on every reload, so it is cleared before each fill to avoid stacking old rows.
    ''' </summary>
    ReadOnly ds As New DataSet

    Private Sub 清單1()
        類別清單_dgv.DataSource = Nothing
        ds.Clear()
        類別清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        類別清單_dgv.ColumnHeadersHeight = 25
        類別清單_dgv.AllowUserToAddRows = False    '隱藏最後一筆空白列
        類別清單_dgv.RowTemplate.Height = 35   '列高
        SQL_採購管理系統.SQL_供應商類別()
        列印用SQL = SQL1
        ' Relies on the shared adapter that the preceding helper call prepared.
        da.Fill(ds)
        類別清單_dgv.DataSource = ds.Tables(0)
        類別清單_dgv.Columns(0).FillWeight = 50     '設定寬度
        類別清單_dgv.Columns(1).FillWeight = 50
        類別清單_dgv.Columns(2).FillWeight = 200
    End Sub

    Private Sub 供應商類別管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        類別編號_tb.Enabled = False
        Call 清單1()
    End Sub

    Private Sub 類別清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 類別清單_dgv.CellClick

        ' Header clicks arrive with RowIndex -1 and have no cell to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        類別編號_tb.Text = 類別清單_dgv(0, e.RowIndex).Value.ToString
        ' The name comes from the last row whose code and second column match. If no row matches,
        ' 類別1_tb keeps its earlier text.
        For A As Integer = 0 To 類別清單_dgv.Rows.Count - 1
            If 類別清單_dgv(0, A).Value.ToString = 類別編號_tb.Text And 類別清單_dgv(1, A).Value.ToString = A1_lb.Text Then 類別1_tb.Text = 類別清單_dgv(2, A).Value.ToString
        Next
    End Sub
    Private Sub 類別清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 類別清單_dgv.RowPostPaint
        Using linePen As Pen = New Pen(Color.Blue, 2)

        '确定最后一行的话直接返回
        If e.RowIndex = 類別清單_dgv.Rows.Count - 1 Then
            Return
        End If
        ' A line goes under a row only when the next row's code differs. For example, a 41 px row
        ' header, 300 px of visible columns and no scroll give a line from x=41 to x=341.
        If 類別清單_dgv(0, e.RowIndex).Value.ToString <> 類別清單_dgv(0, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer
            ' 取表头宽度
            startX = IIf(類別清單_dgv.RowHeadersVisible, 類別清單_dgv.RowHeadersWidth, 0)
            ' 取当前行最后一个单元格的下边缘
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' 画线的长度（表格显示区域宽度）
            Dim lineLength As Integer = startX + 類別清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 類別清單_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(linePen, startX, startY, lineLength, startY)
        End If
        End Using
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click

        ' Reads the latest code through the shared reader. With no record it starts from N0000, so
        ' the first new code is N0001.
        Call SQL_供應商類別管理_最後一筆資料()
        If dr.Read() Then
            類別編號_tb.Text = dr("編碼").ToString
        Else
            類別編號_tb.Text = "N0000"
        End If
        conn.Close()
        Dim row1 As Integer
        ' Takes the last four characters as a number and adds one. For example, N0042 becomes 43,
        ' and the branches pad it back to N0043.
        row1 = Double.Parse(Microsoft.VisualBasic.Right(類別編號_tb.Text, 4)) + 1
        If row1 < 10 Then
            類別編號_tb.Text = "N000" & CStr(row1)
        ElseIf row1 > 9 And row1 < 100 Then
            類別編號_tb.Text = "N00" & CStr(row1)
        ElseIf row1 > 99 And row1 < 1000 Then
            類別編號_tb.Text = "N0" & CStr(row1)
        ElseIf row1 > 999 Then
            類別編號_tb.Text = "N" & CStr(row1)
        End If

        ' The insert helper reads these shared fields, so they must be filled before the call.
        PA1 = 類別編號_tb.Text
        PA2 = A1_lb.Text
        PA3 = 類別1_tb.Text
        Call SQL_供應商類別管理_新增()
        Call 清單1()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        ' An empty code means no row was selected or added yet.
        If 類別編號_tb.Text = "" Then
            If 系統語言 = "繁體中文" Then
                MsgBox("沒有選擇資料!!")
            Else
                MsgBox("No Data Selected!!")
            End If
            Exit Sub
        End If
        PA1 = 類別編號_tb.Text
        PA2 = A1_lb.Text
        PA3 = 類別1_tb.Text
        Call SQL_供應商類別管理_修改()
        Call 清單1()
        If 系統語言 = "繁體中文" Then
            MsgBox("存檔完成!!")
        Else
            MsgBox("Save complete!!")
        End If
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 類別編號_tb.Text = "" Then
            If 系統語言 = "繁體中文" Then
                MsgBox("沒有選擇資料!!")
            Else
                MsgBox("No Data Selected!!")
            End If
            Exit Sub
        End If

        ' Only the code is needed to delete.
        PA1 = 類別編號_tb.Text
        Call SQL_供應商類別管理_刪除()
        Call 清單1()
        If 系統語言 = "繁體中文" Then
            MsgBox("刪除完成!!")
        Else
            MsgBox("Delete complete!!")
        End If
    End Sub
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(新增_bt, "新增")
    End Sub
    Private Sub 修改_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改_bt.MouseEnter
        ToolTip1.SetToolTip(修改_bt, "修改存檔")
    End Sub
    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(刪除_bt, "刪除")
    End Sub
End Class
End Namespace
