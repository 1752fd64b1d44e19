' Builds a sales report form with two halves, each shown as grids and a chart. One half groups
' totals by the first grid column, pages through the results 15 at a time and charts amount
' against a scaled count. The other half charts amounts per day of a chosen month, or per month of
' the year when the month is blank. Load picks 狀態 and 價 once, and every SQL_ helper call reuses
' them. Each helper call is followed by da.Fill and conn.Close. Both year and month combo changes
' rebuild both halves: Set_清單1 runs first, then Set_清單2.
Namespace RALSATEC
Public Class 車輛銷售報表
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' NUM1 holds the last chart page index for 車種_dgv. NUM2 holds the page currently drawn by 彙總1.
    ''' NUM3 holds the largest value in column 2.
    ''' </summary>
    Dim NUM1 As Integer
    Dim NUM2 As Integer
    Dim NUM3 As Integer
    Dim 狀態 As String
    Dim 價 As String
    Dim 車 As String

    Private Sub 車輛銷售報表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ShowDialog blocks until 線路選擇 closes, so 車廠型態 is read below only after that dialog is
        ' done.
        If CC(104) = False Then
            車廠型態 = False
        Else
            線路選擇.ShowDialog()
            線路選擇.BringToFront()
        End If
        MdiParent = RALSATEC
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        ' 狀態 and 價 are fixed here for the life of the form and passed to every SQL_ report query.
        If 車廠型態 = True Then
            狀態 = "車輛買賣"
            價 = "賣出售價"
        Else
            狀態 = "保養維修"
            價 = "買入進價"
        End If
        ' The combo boxes must be filled first, because Set_清單1 and Set_清單2 build PA58 from their
        ' text.
        ComboBox1下拉表單資料載入()
        Set_清單1()
        Set_清單2()

    End Sub
    Private Function IsVerticalScrollBarVisible(dgv As DataGridView) As Boolean
        ' This estimates whether the grid has a vertical scrollbar: it is scrolled past the first
        ' row, or not every row fits in view.
        Return dgv.FirstDisplayedScrollingRowIndex > 0 OrElse dgv.DisplayedRowCount(False) < dgv.Rows.Count
    End Function

    Private Sub ComboBox1下拉表單資料載入()
        ' The helper reads through the shared reader dr until it is exhausted, then closes conn
        ' again.
        conn.Close()
        SQL_營運報表_年份查詢()
        年份清單_cb.Items.Clear()
        While dr.Read
            年份清單_cb.Items.Add(dr("年份"))
        End While
        conn.Close()
        年份清單_cb.Text = Year(Today)

        月份清單_cb.Items.Clear()
        月份清單_cb.Items.Add("")
        Dim currentMonth As Integer = DateTime.Now.Month
        For month As Integer = 1 To 12
            ' The list is "", then "01".."12". The blank item means the whole year, and Set_清單2
            ' branches on it.
            Dim monthString As String = month.ToString("D2") ' "D2" 格式化月份为两位数
            月份清單_cb.Items.Add(monthString)
            ' Setting SelectedItem raises 月份清單_cb.SelectedIndexChanged, so both reports are
            ' already built once during Load before Load calls them itself.
            If month = currentMonth Then
                月份清單_cb.SelectedItem = monthString ' 选择当前月份
            End If
        Next

    End Sub

    ''' <summary>
    ''' This fills 車種_dgv with per-row count (column 1) and 總價 (column 2). It fills 合計1_dgv with a
    ''' single totals row, resets paging and redraws Chart2. The local ds and ds1 hide the class
    ''' fields of the same names.
    ''' </summary>
    Private Sub Set_清單1()
        Dim ds As New DataSet
        Dim ds1 As New DataSet

        車種_dgv.DataSource = Nothing
        ds.Clear()
        合計1_dgv.DataSource = Nothing
        ds1.Clear()

        車種_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        車種_dgv.ColumnHeadersHeight = 25
        車種_dgv.AllowUserToAddRows = False
        車種_dgv.RowTemplate.Height = 20


        合計1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        合計1_dgv.ColumnHeadersHeight = 25
        合計1_dgv.AllowUserToAddRows = False
        合計1_dgv.RowTemplate.Height = 20
        合計1_dgv.ScrollBars = ScrollBars.None
        合計1_dgv.ColumnHeadersVisible = False

        ' For example, "2024" and "03" give "202403". A blank month gives just "2024".
        PA58 = 年份清單_cb.Text & 月份清單_cb.Text


        ' 合計1_dgv is given 車種合計's table, and its first row is overwritten below, so that query
        ' must return at least one row.
        SQL_車輛銷售報表_車種(價, 狀態)
        da.Fill(ds)
        車種_dgv.DataSource = ds.Tables(0)
        conn.Close()


        SQL_車輛銷售報表_車種合計(價, 狀態)
        da.Fill(ds1)
        合計1_dgv.DataSource = ds1.Tables(0)
        conn.Close()


        車種_dgv.Columns(0).FillWeight = 40 '設定寬度加權比
        車種_dgv.Columns(1).FillWeight = 20
        車種_dgv.Columns(2).FillWeight = 40
        車種_dgv.Columns("總價").DefaultCellStyle.Format = "#,##0"
        車種_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        車種_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        車種_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        車種_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        合計1_dgv.Columns(0).FillWeight = 40 '設定寬度加權比
        合計1_dgv.Columns(1).FillWeight = 20
        合計1_dgv.Columns(2).FillWeight = 40
        合計1_dgv.Columns("總價").DefaultCellStyle.Format = "#,##0"
        合計1_dgv.Columns("次數").DefaultCellStyle.Format = "#,##0"
        合計1_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        合計1_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        合計1_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        合計1_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ''================================== 合計
        NUM3 = 0
        合計1_dgv.Rows(0).Cells(0).Value = "合計:"
        合計1_dgv.Rows(0).Cells(1).Value = "0"
        合計1_dgv.Rows(0).Cells(2).Value = "0"

        ' The cells start as the string "0". The late-bound += turns the sum numeric as grid
        ' values are added. The result is the totals of count and amount across every row.
        For i As Integer = 0 To 車種_dgv.Rows.Count - 1
            合計1_dgv.Rows(0).Cells(1).Value += 車種_dgv.Rows(i).Cells(1).Value: '數量
            合計1_dgv.Rows(0).Cells(2).Value += 車種_dgv.Rows(i).Cells(2).Value '總價
            If 車種_dgv.Rows(i).Cells(2).Value > NUM3 Then
                NUM3 = 車種_dgv.Rows(i).Cells(2).Value '計算最大值
            End If
        Next


        ''================================== Chart
        If 車種_dgv.Rows.Count Mod 15 = 0 Then
            ' This gives the last zero-based page of 15 rows. For 30 rows: 30 Mod 15 = 0, so
            ' 30/15-1 = 1, giving pages 0 and 1. For 31 rows: 31\15 = 2. For 0 rows it gives -1,
            ' but then the paging buttons are hidden.
            NUM1 = 車種_dgv.Rows.Count / 15 - 1
        Else
            NUM1 = 車種_dgv.Rows.Count \ 15
        End If
        ' Any reload starts the chart again at the first page.
        NUM2 = 0


        ' Narrowing by 17 pixels keeps the totals grid's columns lined up with the main grid when
        ' its scrollbar takes space.
        If IsVerticalScrollBarVisible(車種_dgv) Then
            合計1_dgv.Size = New Size(車種_dgv.Size.Width - 17, 合計1_dgv.Size.Height)
        Else
            合計1_dgv.Size = New Size(車種_dgv.Size.Width, 合計1_dgv.Size.Height)
        End If

        If 車種_dgv.Rows.Count > 0 Then
            彙總1() '彙總表圖形
            下一頁_bt.Visible = True
            上一頁_bt.Visible = True
        Else
            ' With no rows there is nothing to page, so the old series are removed and paging is
            ' hidden.
            Chart2.Series.Clear()
            下一頁_bt.Visible = False
            上一頁_bt.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' This builds 日期_dgv as a complete calendar: every day of the month, or every month of the
    ''' year. Each entry starts at 0 and takes 總價 from the matching 計算_dgv row. It then sums 日期_dgv
    ''' into 合計2_dgv and draws Chart1.
    ''' </summary>
    Private Sub Set_清單2()
        Dim ds As New DataSet
        Dim ds1 As New DataSet

        計算_dgv.DataSource = Nothing
        ds.Clear()
        合計2_dgv.DataSource = Nothing
        ds1.Clear()

        計算_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        計算_dgv.ColumnHeadersHeight = 25
        計算_dgv.AllowUserToAddRows = False
        計算_dgv.RowTemplate.Height = 20

        合計2_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        合計2_dgv.ColumnHeadersHeight = 25
        合計2_dgv.AllowUserToAddRows = False
        合計2_dgv.RowTemplate.Height = 20
        合計2_dgv.ScrollBars = ScrollBars.None
        合計2_dgv.ColumnHeadersVisible = False


        ' PA58 here is still the value Set_清單1 left. Set_清單2 always runs right after it, so both
        ' queries see the same year and month.
        SQL_車輛銷售報表_日期合計(價, 狀態)
        da.Fill(ds1)
        合計2_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        合計2_dgv.Columns("總價").DefaultCellStyle.Format = "#,##0"
        合計2_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        合計2_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        ''================================== 計算檔
        Dim 年份 = 年份清單_cb.Text
        Dim 月份 = 月份清單_cb.Text
        If 月份 <> "" Then
            PA58 = 年份清單_cb.Text & 月份清單_cb.Text
            SQL_車輛銷售報表_日期(價, 狀態)
            da.Fill(ds)
            計算_dgv.DataSource = ds.Tables(0)
            conn.Close()

            ''==================================
            Dim daysTable As New DataTable()
            daysTable.Columns.Add("日期", GetType(String))
            daysTable.Columns.Add("金額", GetType(Decimal))

            ' The year and month strings convert implicitly to Integer. For example, "2024" and
            ' "02" give 29 rows, "20240201" through "20240229".
            Dim daysInMonth As Integer = DateTime.DaysInMonth(年份, 月份) '  月份天數
            For i = 1 To daysInMonth
                Dim year As String = 年份
                Dim month As String = 月份.PadLeft(2, "0"c)
                Dim day As String = i.ToString.PadLeft(2, "0"c)
                Dim date_ As String = year & month & day

                daysTable.Rows.Add(date_, 0)
            Next

            日期_dgv.DataSource = daysTable
            日期_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            日期_dgv.ColumnHeadersHeight = 25
            日期_dgv.AllowUserToAddRows = False
            日期_dgv.RowTemplate.Height = 20
            日期_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
            日期_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            日期_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Each calendar row is matched to the 計算_dgv row whose 日期 equals it. Days with no
            ' match keep their 0.
            For i = 0 To 日期_dgv.Rows.Count - 1
                For x = 0 To 計算_dgv.Rows.Count - 1
                    If 日期_dgv.Rows(i).Cells("日期").Value = 計算_dgv.Rows(x).Cells("日期").Value Then
                        日期_dgv.Rows(i).Cells("金額").Value = 計算_dgv.Rows(x).Cells("總價").Value
                    End If
                Next
            Next
            ''==================================


        Else

            ' With no month chosen, the query uses the year alone. The calendar becomes 12 rows,
            ' "202401" through "202412", matched against 計算_dgv's 日期 column.
            PA58 = 年份清單_cb.Text
            SQL_車輛銷售報表_日期年(價, 狀態)
            da.Fill(ds)
            計算_dgv.DataSource = ds.Tables(0)
            conn.Close()

            ''==================================
            Dim monthsTable As New DataTable()
            monthsTable.Columns.Add("月份", GetType(String))
            monthsTable.Columns.Add("金額", GetType(Decimal))

            For month As Integer = 1 To 12
                Dim year As String = 年份
                Dim month_ As String = month.ToString.PadLeft(2, "0"c)
                Dim monthString As String = year & month_

                monthsTable.Rows.Add(monthString, 0)
            Next

            日期_dgv.DataSource = monthsTable
            日期_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            日期_dgv.ColumnHeadersHeight = 25
            日期_dgv.AllowUserToAddRows = False
            日期_dgv.RowTemplate.Height = 20
            日期_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
            日期_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            日期_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            For i = 0 To 日期_dgv.Rows.Count - 1
                For x = 0 To 計算_dgv.Rows.Count - 1
                    If 日期_dgv.Rows(i).Cells("月份").Value = 計算_dgv.Rows(x).Cells("日期").Value Then
                        日期_dgv.Rows(i).Cells("金額").Value = 計算_dgv.Rows(x).Cells("總價").Value
                    End If
                Next
            Next
            ''==================================

        End If
        ''================================== 合計

        合計2_dgv.Rows(0).Cells(0).Value = "合計:"
        合計2_dgv.Rows(0).Cells(1).Value = "0"

        ' Column 1 of 日期_dgv is 金額, so this sums the amounts of the filled calendar.
        For i As Integer = 0 To 日期_dgv.Rows.Count - 1
            合計2_dgv.Rows(0).Cells(1).Value += 日期_dgv.Rows(i).Cells(1).Value: '數量
        Next

        If IsVerticalScrollBarVisible(日期_dgv) Then
            合計2_dgv.Size = New Size(日期_dgv.Size.Width - 17, 合計2_dgv.Size.Height)
        Else
            合計2_dgv.Size = New Size(日期_dgv.Size.Width, 合計2_dgv.Size.Height)
        End If

        ' A zero total skips the chart and clears the old one instead.
        If 合計2_dgv.Rows(0).Cells(1).Value <> 0 Then
            彙總()
        Else
            Chart1.Series.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Redraws Chart1 as one column per 日期_dgv row. The last two characters of the key are the X
    ''' label: "01".."31" in month mode, "01".."12" in year mode.
    ''' </summary>
    Private Sub 彙總()
        Chart1.Series.Clear()

        Chart1.Series.Add("金額")
        Chart1.Series("金額").ChartType = DataVisualization.Charting.SeriesChartType.Column
        Chart1.ChartAreas(0).BackColor = Color.Transparent ' 設置ChartArea的背景色為透明
        Chart1.Legends(0).BackColor = Color.Transparent '設定標頭的圖層為透明
        Chart1.ChartAreas(0).AxisY.LabelStyle.Font = New Font("Arial", 8)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = "#,##0"

        For i = 0 To 日期_dgv.Rows.Count - 1
            Dim dateText As String = 日期_dgv.Rows(i).Cells(0).Value.ToString()
            Dim day As String = dateText.Substring(dateText.Length - 2)
            Chart1.Series("金額").Points.AddXY(day, CLng(日期_dgv.Rows(i).Cells(1).Value.ToString()))
        Next

    End Sub

    ''' <summary>
    ''' Draws one page of up to 15 車種_dgv rows, with amount as columns and count as a line.
    ''' </summary>
    Private Sub 彙總1()
        Chart2.Series.Clear()
        Chart2.Series.Add("金額")
        Chart2.Series("金額").ChartType = DataVisualization.Charting.SeriesChartType.Column
        Chart2.Series.Add("次數")
        Chart2.Series("次數").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart2.ChartAreas(0).BackColor = Color.Transparent ' 設置ChartArea的背景色為透明
        Chart2.Legends(0).BackColor = Color.Transparent '設定標頭的圖層為透明
        Chart2.ChartAreas(0).AxisY.LabelStyle.Font = New Font("Arial", 8)
        Chart2.ChartAreas(0).AxisY.LabelStyle.Format = "#,##0"
        Chart2.ChartAreas(0).AxisY.Minimum = 0

        ' This is average amount per unit: total 總價 divided by total count. For example, 1,000,000
        ' over 20 units gives 50,000. A row with 3 units then plots at 150,000, on the same scale
        ' as the amount columns.
        Dim 單價次數 As Double = 合計1_dgv.Rows(0).Cells(2).Value / 合計1_dgv.Rows(0).Cells(1).Value

        ' For NUM2 = 1 this covers rows 15..29. The bound check stops the last page, which may be
        ' partial, from reading past the end.
        For i = 15 * NUM2 To 15 * (NUM2 + 1) - 1
            If i < 車種_dgv.Rows.Count Then
                Chart2.Series("金額").Points.AddXY(車種_dgv.Rows(i).Cells(0).Value.ToString, CLng(車種_dgv.Rows(i).Cells(2).Value.ToString))
                Chart2.Series("次數").Points.AddXY(車種_dgv.Rows(i).Cells(0).Value.ToString, CLng(車種_dgv.Rows(i).Cells(1).Value.ToString) * 單價次數)
            End If

        Next
    End Sub
    Private Sub 下一頁_bt_Click(sender As Object, e As EventArgs) Handles 下一頁_bt.Click
        ' This clamps paging to the range 0..NUM1. Either button redraws the current page even at
        ' a limit.
        If NUM2 < NUM1 Then
            NUM2 += 1
        End If
        彙總1()
    End Sub

    Private Sub 上一頁_bt_Click(sender As Object, e As EventArgs) Handles 上一頁_bt.Click
        If NUM2 > 0 Then
            NUM2 -= 1
        End If
        彙總1()
    End Sub
    Dim maxY As Long = 0
    Private Sub 年份清單_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年份清單_cb.SelectedIndexChanged
        maxY = 0
        Set_清單1()
        Set_清單2()
    End Sub

    Private Sub 月份清單_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月份清單_cb.SelectedIndexChanged
        maxY = 0
        Set_清單1()
        Set_清單2()
    End Sub

End Class
End Namespace
