' Draws group separator lines and row colours on 月10_dgv, 月11_dgv and 月12_dgv. It also keeps
' 主表_dgv and the grids 月1_dgv through 月12_dgv scrolled to the same top row. Each RowPostPaint
' handler compares the painted row with the row below it. A change in column index 1 gets a blue
' rule, and a change only in column index 2 gets a red rule. Otherwise the handler recomputes the
' whole grid's row styles from the 層級 and 第一階 columns. Each Scroll handler reads the scrolled
' grid's FirstDisplayedScrollingRowIndex and writes it into the other grids, so the grids line up
' visually only when their rows correspond one to one.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after 月10_dgv has painted a row and draws on e.Graphics over the finished row. The
    ''' cells at column indexes 1 and 2 of this row and the next must hold a Value that is not
    ''' Nothing, because ToString is called on them directly. Every row also needs values in 層級 and
    ''' 第一階 for the styling branch below.
    ''' </summary>
    Private Sub 月10_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月10_dgv.RowPostPaint

        'csdn 画分割线的方法
        Static 階x As New Pen(Color.Blue, 2)
        Static 階y As New Pen(Color.Red, 2)

        ' The comparisons below read row e.RowIndex + 1, so the final row is skipped; with 10
        ' rows, row 9 exits here and gets neither a rule nor a restyling pass.
        If e.RowIndex = 月10_dgv.Rows.Count - 1 Then Exit Sub   '最后一行

        ' Column index 1 is checked first, so a change there wins. For column-1 values "A", "A",
        ' "B", the boundary after the second row is blue whatever column 2 holds. The values are
        ' compared as text, so cells whose ToString output matches count as the same group.
        If 月10_dgv.Item(1, e.RowIndex).Value.ToString <> 月10_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            ' IIf evaluates both arguments and returns Object, which is converted to Integer here.
            ' The line therefore starts just right of the row headers, or at 0 when the headers
            ' are hidden.
            Dim rowheaderw As Integer = IIf(月10_dgv.RowHeadersVisible, 月10_dgv.RowHeadersWidth, 0)
            ' This is the bottom pixel row inside the row's own bounds. For example, Top 40 and
            ' Height 22 give Y = 61, so the rule overlays this row's last line and not the next
            ' row's first.
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The right end of the rule is the header width plus the visible column widths, less
            ' the horizontal scroll. For example, header 41, columns 600 and offset 150 give X =
            ' 491, so the line stops at the right edge of the displayed data.
            Dim X As Integer = rowheaderw + 月10_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月10_dgv.HorizontalScrollingOffset
            ' Draws a horizontal line from (rowheaderw, Y) to (X, Y) with the blue pen, marking a
            ' change in column index 1.
            e.Graphics.DrawLine(階x, rowheaderw, Y, X, Y)
        ElseIf 月10_dgv.Item(2, e.RowIndex).Value.ToString <> 月10_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            ' Reached only when column index 1 matches the next row but column index 2 differs.
            ' The same geometry is recomputed and drawn red, marking a sub-group boundary inside a
            ' column-1 group.
            Dim rowheaderw As Integer = IIf(月10_dgv.RowHeadersVisible, 月10_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim X As Integer = rowheaderw + 月10_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月10_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(階y, rowheaderw, Y, X, Y)
        Else
            ' When neither column changes, every row of the grid is restyled, not just row
            ' e.RowIndex. This loop therefore runs again for each painted row that sits inside a
            ' group.
            For index = 0 To 月10_dgv.Rows.Count - 1
                ' The back colour follows the 層級 value compared as a number: 1 gives light pink
                ' and 2 gives light goldenrod yellow. Any other level leaves the row's existing
                ' back colour as it was.
                If 月10_dgv.Item("層級", index).Value = 1 Then
                    月10_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月10_dgv.Item("層級", index).Value = 2 Then
                    月10_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                ' The fore colour is chosen from the exact text in 第一階, separately from the back
                ' colour. Only the four labels tested here change it; rows with other text keep
                ' the fore colour they already had.
                If 月10_dgv.Item("第一階", index).Value.ToString = "資本" Then
                    月10_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月10_dgv.Item("第一階", index).Value.ToString = "上月結存" Then
                    月10_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月10_dgv.Item("第一階", index).Value.ToString = "歲入合計" Then
                    月10_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月10_dgv.Item("第一階", index).Value.ToString = "歲出合計" Then
                    月10_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies the same separator and styling logic as the 月10_dgv handler to 月11_dgv, with its own
    ''' Static pens. An edit to any of these paint handlers has to be repeated in the others to keep
    ''' the grids looking alike.
    ''' </summary>
    Private Sub 月11_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月11_dgv.RowPostPaint

        'csdn 画分割线的方法
        Static 階x As New Pen(Color.Blue, 2)
        ' These are separate Static locals from those in the other paint handlers, so each handler
        ' creates and keeps its own pair.
        Static 階y As New Pen(Color.Red, 2)

        ' Guards the e.RowIndex + 1 lookups below, since the last row has no successor to compare
        ' against.
        If e.RowIndex = 月11_dgv.Rows.Count - 1 Then Exit Sub   '最后一行

        ' Draws a blue rule where column index 1 changes between this row and the next, compared
        ' by ToString text.
        If 月11_dgv.Item(1, e.RowIndex).Value.ToString <> 月11_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            Dim rowheaderw As Integer = IIf(月11_dgv.RowHeadersVisible, 月11_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' For example, with headers hidden (0), visible columns 480 and no horizontal scroll,
            ' X = 480, so the rule spans the full displayed width.
            Dim X As Integer = rowheaderw + 月11_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月11_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(階x, rowheaderw, Y, X, Y)
        ElseIf 月11_dgv.Item(2, e.RowIndex).Value.ToString <> 月11_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            Dim rowheaderw As Integer = IIf(月11_dgv.RowHeadersVisible, 月11_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim X As Integer = rowheaderw + 月11_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月11_dgv.HorizontalScrollingOffset
            ' This red rule appears only when column index 1 matched the next row and column index
            ' 2 did not.
            e.Graphics.DrawLine(階y, rowheaderw, Y, X, Y)
        Else
            ' Restyles every row of 月11_dgv with the same 層級 back-colour and 第一階 fore-colour rules
            ' as the 月10_dgv handler.
            For index = 0 To 月11_dgv.Rows.Count - 1
                ' Levels other than 1 and 2 leave the back colour untouched, so a row keeps any
                ' colour set on an earlier pass.
                If 月11_dgv.Item("層級", index).Value = 1 Then
                    月11_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月11_dgv.Item("層級", index).Value = 2 Then
                    月11_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 月11_dgv.Item("第一階", index).Value.ToString = "資本" Then
                    月11_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月11_dgv.Item("第一階", index).Value.ToString = "上月結存" Then
                    月11_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月11_dgv.Item("第一階", index).Value.ToString = "歲入合計" Then
                    月11_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月11_dgv.Item("第一階", index).Value.ToString = "歲出合計" Then
                    月11_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A third copy of the paint logic, bound to 月12_dgv. It keeps the same order: a column-1
    ''' change first, then a column-2 change, and otherwise a full restyle.
    ''' </summary>
    Private Sub 月12_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月12_dgv.RowPostPaint

        'csdn 画分割线的方法
        Static 階x As New Pen(Color.Blue, 2)
        ' Created once for this handler and reused on each later row paint.
        Static 階y As New Pen(Color.Red, 2)

        ' Stops for the final row, whose successor index would fall outside the row collection.
        If e.RowIndex = 月12_dgv.Rows.Count - 1 Then Exit Sub   '最后一行

        ' Column index 1 is tested before column index 2, so a boundary where both change is drawn
        ' once, in blue.
        If 月12_dgv.Item(1, e.RowIndex).Value.ToString <> 月12_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            Dim rowheaderw As Integer = IIf(月12_dgv.RowHeadersVisible, 月12_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The value is recomputed from the current horizontal offset on every paint, so the
            ' rule's end moves with sideways scrolling.
            Dim X As Integer = rowheaderw + 月12_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月12_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(階x, rowheaderw, Y, X, Y)
        ElseIf 月12_dgv.Item(2, e.RowIndex).Value.ToString <> 月12_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            Dim rowheaderw As Integer = IIf(月12_dgv.RowHeadersVisible, 月12_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim X As Integer = rowheaderw + 月12_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月12_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(階y, rowheaderw, Y, X, Y)
        Else
            ' Runs for each in-group row that is painted, and each pass sets the styles of all
            ' rows of 月12_dgv.
            For index = 0 To 月12_dgv.Rows.Count - 1
                If 月12_dgv.Item("層級", index).Value = 1 Then
                    月12_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月12_dgv.Item("層級", index).Value = 2 Then
                    月12_dgv.Rows(index).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                ' Matches on the exact text; a label with extra spaces or different characters
                ' leaves the fore colour unchanged.
                If 月12_dgv.Item("第一階", index).Value.ToString = "資本" Then
                    月12_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月12_dgv.Item("第一階", index).Value.ToString = "上月結存" Then
                    月12_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月12_dgv.Item("第一階", index).Value.ToString = "歲入合計" Then
                    月12_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月12_dgv.Item("第一階", index).Value.ToString = "歲出合計" Then
                    月12_dgv.Rows(index).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies 主表_dgv's top visible row index into each of the twelve monthly grids. Every line
    ''' rereads 主表_dgv, whose index is not changed here, so the order of the assignments does not
    ''' affect the result. The monthly grids need at least as many rows as the copied index, because
    ''' the property rejects an index outside a grid's row range.
    ''' </summary>
    Private Sub 主表_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 主表_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 主表_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub


    ''' <summary>
    ''' Uses 月1_dgv as the source: 主表_dgv and the other monthly grids are moved to 月1_dgv's top row.
    ''' The source grid's own line is simply omitted from the list.
    ''' </summary>
    Private Sub 月1_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月1_dgv.Scroll
        主表_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月1_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月2_dgv as the source. 主表_dgv takes the slot where 月2_dgv would stand in the sequence,
    ''' so each of the other twelve grids is assigned exactly once.
    ''' </summary>
    Private Sub 月2_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月2_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月2_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月3_dgv as the source. The source value is read fresh on each line and is not modified,
    ''' so every target ends on the same index.
    ''' </summary>
    Private Sub 月3_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月3_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月3_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月4_dgv as the source. Like the others, it relies on all grids holding rows at matching
    ''' positions, so one index shows the same item everywhere.
    ''' </summary>
    Private Sub 月4_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月4_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月4_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月5_dgv as the source and pushes its first displayed row index to 主表_dgv and the
    ''' remaining eleven monthly grids.
    ''' </summary>
    Private Sub 月5_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月5_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月5_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月6_dgv as the source. A target grid with fewer rows than the copied index cannot take
    ''' the value.
    ''' </summary>
    Private Sub 月6_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月6_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月6_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月7_dgv as the source and aligns the main grid and the other monthly grids to its top
    ''' visible row.
    ''' </summary>
    Private Sub 月7_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月7_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月7_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月8_dgv as the source. Only the vertical position is shared; horizontal scrolling of
    ''' each grid is left as it is.
    ''' </summary>
    Private Sub 月8_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月8_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月8_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月9_dgv as the source and sets the top visible row of every other grid to match it.
    ''' </summary>
    Private Sub 月9_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月9_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月9_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月10_dgv as the source. After this scroll, 月10_dgv repaints its newly visible rows,
    ''' which runs its RowPostPaint handler.
    ''' </summary>
    Private Sub 月10_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月10_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月11_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月10_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

    ''' <summary>
    ''' Uses 月11_dgv as the source and assigns its top row index to 主表_dgv, 月12_dgv and the other
    ''' monthly grids in turn.
    ''' </summary>
    Private Sub 月11_dgv_Scroll(sender As Object, e As ScrollEventArgs) Handles 月11_dgv.Scroll
        月1_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月2_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月3_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月4_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月5_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月6_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月7_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月8_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月9_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月10_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        主表_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
        月12_dgv.FirstDisplayedScrollingRowIndex = 月11_dgv.FirstDisplayedScrollingRowIndex() '滾到可視範圍最上行的行索引=0
    End Sub

End Class
End Namespace
