' Draws group separator lines and applies row colors for eight month grids, 月2_dgv through 月9_dgv,
' with one RowPostPaint handler per grid and the same logic in each. After a row is painted, its
' handler compares the row's column 1 and column 2 text with the next row's text. A change in
' column 1 draws a blue rule along the row's bottom edge. Otherwise, a change in column 2 draws a
' red rule. When neither column changes, the handler walks every row of that grid and sets the
' background color from the 層級 column and the text color from the 第一階 column. The handlers share
' no state, and each one keeps its own pair of pens.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the grid has painted a row, so a line drawn here sits on top of the cell
    ''' contents. The handler reads 月2_dgv directly and never uses sender, so it serves only this
    ''' grid.
    ''' </summary>
    Private Sub 月2_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月2_dgv.RowPostPaint
        ' Static keeps both 2-pixel pens alive between calls. They are created on the first row
        ' paint of 月2_dgv and reused for every later row instead of being made once per row.
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)
        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer
        ' The last row has no row below it to compare with, so it gets neither a line nor the
        ' recoloring pass. Reading index e.RowIndex + 1 for that row would be out of range.
        If e.RowIndex = 月2_dgv.Rows.Count - 1 Then Exit Sub
        ' The comparison uses the ToString text, so each compared cell in columns 1 and 2 must
        ' hold a value. A column 1 change wins over a column 2 change, so a row that ends both
        ' groups gets only the blue line.
        If 月2_dgv.Item(1, e.RowIndex).Value.ToString <> 月2_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            ' Starts the line just right of the row headers when they are shown, or at the grid's
            ' left edge otherwise. IIf returns an Object, which is converted back to Integer.
            X = IIf(月2_dgv.RowHeadersVisible, 月2_dgv.RowHeadersWidth, 0)
            ' Gives the bottom pixel row of the painted row. With Top 66 and Height 22, Y = 66 +
            ' 22 - 1 = 87, so the line sits on the row boundary rather than inside the next row.
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The right end is the left start plus the width of all visible columns, moved left by
            ' the horizontal scroll. Example: headers 41 wide, visible columns 500 wide, scrolled
            ' 120 gives Z = 41 + 500 - 120 = 421, so the line follows the last column as the grid
            ' scrolls.
            Z = X + 月2_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月2_dgv.HorizontalScrollingOffset
            ' Drawn on e.Graphics, the line lasts only until this row is painted again, and this
            ' handler redraws it each time.
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月2_dgv.Item(2, e.RowIndex).Value.ToString <> 月2_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            ' Reached only when column 1 matches the next row but column 2 does not. It marks the
            ' boundary in red with the same geometry as the blue case.
            X = IIf(月2_dgv.RowHeadersVisible, 月2_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月2_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月2_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            ' Runs only when the row matches the next row in both columns, yet it restyles every
            ' row of the grid, not just e.RowIndex. The colors go into each row's
            ' DefaultCellStyle, so they stay in effect for later paints.
            For i As Integer = 0 To 月2_dgv.Rows.Count - 1
                ' 層級 is compared as an Object against 1 and 2. A row with any other level keeps
                ' whatever background it already had, because no branch resets it.
                If 月2_dgv("層級", i).Value = 1 Then
                    月2_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月2_dgv("層級", i).Value = 2 Then
                    月2_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If


                ' The text color comes from an exact match of the 第一階 text against four labels. A
                ' row that matches none of them keeps its current ForeColor.
                If 月2_dgv("第一階", i).Value.ToString = "資本" Then
                    月2_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月2_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月2_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月2_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月2_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月2_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月2_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as the 月2_dgv handler, but applies them to 月3_dgv and its own cells.
    ''' </summary>
    Private Sub 月3_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月3_dgv.RowPostPaint
        ' These static pens belong to this handler only. Each month grid's handler holds a
        ' separate pair.
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        ' Exits before any comparison, because the final row of 月3_dgv has no row after it.
        If e.RowIndex = 月3_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        ' Draws a blue rule when the column 1 text differs from the row below. For example, with
        ' A, A, B down column 1, only the second row gets the blue line.
        If 月3_dgv.Item(1, e.RowIndex).Value.ToString <> 月3_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月3_dgv.RowHeadersVisible, 月3_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The width counts only visible columns, so hidden columns do not stretch the line
            ' past the last shown column.
            Z = X + 月3_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月3_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月3_dgv.Item(2, e.RowIndex).Value.ToString <> 月3_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            ' Draws red only when column 1 is unchanged. For example, column 1 A, A with column 2
            ' x, y gives a red line under the first row.
            X = IIf(月3_dgv.RowHeadersVisible, 月3_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月3_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月3_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            ' The full-grid pass repeats for each qualifying row that is painted, and it sets the
            ' same colors again each time.
            For i As Integer = 0 To 月3_dgv.Rows.Count - 1
                ' Level 1 gets LightPink and level 2 gets LightGoldenrodYellow. The check for 1
                ' comes first, so the two colors never both apply to a row.
                If 月3_dgv("層級", i).Value = 1 Then
                    月3_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月3_dgv("層級", i).Value = 2 Then
                    月3_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                ' Each 第一階 cell is read through ToString, so every row in the grid needs a value
                ' there for the loop to finish.
                If 月3_dgv("第一階", i).Value.ToString = "資本" Then
                    月3_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月3_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月3_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月3_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月3_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月3_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月3_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月4_dgv with the same comparison order: column 1 first, then column 2, then the
    ''' recoloring pass.
    ''' </summary>
    Private Sub 月4_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月4_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月4_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        If 月4_dgv.Item(1, e.RowIndex).Value.ToString <> 月4_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月4_dgv.RowHeadersVisible, 月4_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            ' With row headers hidden, X = 0. With visible columns 620 wide and no scroll, Z =
            ' 620, so the line spans exactly the shown columns.
            Z = X + 月4_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月4_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月4_dgv.Item(2, e.RowIndex).Value.ToString <> 月4_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月4_dgv.RowHeadersVisible, 月4_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月4_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月4_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            For i As Integer = 0 To 月4_dgv.Rows.Count - 1
                ' The colors are set on the row's DefaultCellStyle, so a cell with its own style
                ' can still override them.
                If 月4_dgv("層級", i).Value = 1 Then
                    月4_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月4_dgv("層級", i).Value = 2 Then
                    月4_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 月4_dgv("第一階", i).Value.ToString = "資本" Then
                    月4_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月4_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月4_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月4_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月4_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月4_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月4_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月5_dgv and reads that grid directly, in the same order as the other month handlers.
    ''' </summary>
    Private Sub 月5_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月5_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月5_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        If 月5_dgv.Item(1, e.RowIndex).Value.ToString <> 月5_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月5_dgv.RowHeadersVisible, 月5_dgv.RowHeadersWidth, 0)
            ' For the first row, with Top 0 and Height 25, Y = 0 + 25 - 1 = 24, the last pixel
            ' inside that row.
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月5_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月5_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月5_dgv.Item(2, e.RowIndex).Value.ToString <> 月5_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月5_dgv.RowHeadersVisible, 月5_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月5_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月5_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            ' The loop bound includes the last row, so it is recolored here even though its own
            ' paint exits early.
            For i As Integer = 0 To 月5_dgv.Rows.Count - 1
                If 月5_dgv("層級", i).Value = 1 Then
                    月5_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月5_dgv("層級", i).Value = 2 Then
                    月5_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 月5_dgv("第一階", i).Value.ToString = "資本" Then
                    月5_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月5_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月5_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月5_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月5_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月5_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月5_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月6_dgv with the same blue, red and recoloring branches, which are mutually exclusive
    ''' for each painted row.
    ''' </summary>
    Private Sub 月6_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月6_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月6_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        ' Column 1 is read by index 1, not by name, so reordering the grid's columns changes which
        ' values define the blue groups.
        If 月6_dgv.Item(1, e.RowIndex).Value.ToString <> 月6_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月6_dgv.RowHeadersVisible, 月6_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月6_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月6_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月6_dgv.Item(2, e.RowIndex).Value.ToString <> 月6_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月6_dgv.RowHeadersVisible, 月6_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月6_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月6_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            For i As Integer = 0 To 月6_dgv.Rows.Count - 1
                ' Background depends only on 層級, independently of the 第一階 text color chosen just
                ' below.
                If 月6_dgv("層級", i).Value = 1 Then
                    月6_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月6_dgv("層級", i).Value = 2 Then
                    月6_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 月6_dgv("第一階", i).Value.ToString = "資本" Then
                    月6_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月6_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月6_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月6_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月6_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月6_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月6_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月7_dgv with the same logic as the other month grids.
    ''' </summary>
    Private Sub 月7_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月7_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月7_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        If 月7_dgv.Item(1, e.RowIndex).Value.ToString <> 月7_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月7_dgv.RowHeadersVisible, 月7_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Subtracting HorizontalScrollingOffset keeps the line's right end aligned with the
            ' last visible column after scrolling. With no scroll, the offset is 0.
            Z = X + 月7_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月7_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月7_dgv.Item(2, e.RowIndex).Value.ToString <> 月7_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月7_dgv.RowHeadersVisible, 月7_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月7_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月7_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            For i As Integer = 0 To 月7_dgv.Rows.Count - 1
                ' A row can get both a level background and a label text color, because the two
                ' checks are independent.
                If 月7_dgv("層級", i).Value = 1 Then
                    月7_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月7_dgv("層級", i).Value = 2 Then
                    月7_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 月7_dgv("第一階", i).Value.ToString = "資本" Then
                    月7_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月7_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月7_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月7_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月7_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月7_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月7_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月8_dgv with the same row comparison and styling.
    ''' </summary>
    Private Sub 月8_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月8_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月8_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        If 月8_dgv.Item(1, e.RowIndex).Value.ToString <> 月8_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月8_dgv.RowHeadersVisible, 月8_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月8_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月8_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月8_dgv.Item(2, e.RowIndex).Value.ToString <> 月8_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月8_dgv.RowHeadersVisible, 月8_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月8_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月8_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            For i As Integer = 0 To 月8_dgv.Rows.Count - 1
                If 月8_dgv("層級", i).Value = 1 Then
                    月8_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月8_dgv("層級", i).Value = 2 Then
                    月8_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                ' Matching is exact and case-sensitive, so surrounding spaces in a 第一階 value
                ' prevent a color change.
                If 月8_dgv("第一階", i).Value.ToString = "資本" Then
                    月8_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月8_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月8_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月8_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月8_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月8_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月8_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles 月9_dgv, the last of the eight month grids in this class, with the same steps.
    ''' </summary>
    Private Sub 月9_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 月9_dgv.RowPostPaint
        Static myBackBrush As New Pen(Color.Blue, 2)
        Static myBackBrush1 As New Pen(Color.Red, 2)

        If e.RowIndex = 月9_dgv.Rows.Count - 1 Then Exit Sub

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        ' With column 1 values 甲, 甲, 乙, only the second row ends a group, so only the second row
        ' gets the blue rule.
        If 月9_dgv.Item(1, e.RowIndex).Value.ToString <> 月9_dgv.Item(1, e.RowIndex + 1).Value.ToString Then
            X = IIf(月9_dgv.RowHeadersVisible, 月9_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月9_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月9_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush, X, Y, Z, Y)
        ElseIf 月9_dgv.Item(2, e.RowIndex).Value.ToString <> 月9_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            X = IIf(月9_dgv.RowHeadersVisible, 月9_dgv.RowHeadersWidth, 0)
            Y = e.RowBounds.Top + e.RowBounds.Height - 1
            Z = X + 月9_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 月9_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myBackBrush1, X, Y, Z, Y)
        Else
            For i As Integer = 0 To 月9_dgv.Rows.Count - 1
                If 月9_dgv("層級", i).Value = 1 Then
                    月9_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 月9_dgv("層級", i).Value = 2 Then
                    月9_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                ' Assigns the four label colors: green, black, blue and red.
                If 月9_dgv("第一階", i).Value.ToString = "資本" Then
                    月9_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                ElseIf 月9_dgv("第一階", i).Value.ToString = "上月結存" Then
                    月9_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                ElseIf 月9_dgv("第一階", i).Value.ToString = "歲入合計" Then
                    月9_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                ElseIf 月9_dgv("第一階", i).Value.ToString = "歲出合計" Then
                    月9_dgv.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                End If
            Next
        End If
    End Sub

End Class
End Namespace
