' Loads a year's lamp-wall list into 控制表_dgv. When a row of it is chosen, the code fetches that
' wall's detail rows and builds 燈位_dgv as a grid with one row per layer and one column per
' position, each cell showing a name. The SQL_業務管理系統 routines exchange data with this form through
' shared globals: PA, PA1 and PA10 are set before each query, and results come back through da, dr
' and conn. Clicking a grid cell copies the matching detail row and the wall's fields into PA20 to
' PA28 and brings 信眾燈位編輯 forward. DGV選擇 carries the chosen control row into 執行1_bt_Click, so it
' must be set before that handler runs.
Namespace RALSATEC
Public Class 燈位基本資料
    ''' <summary>
    ''' Index of the control-table row that 執行1_bt_Click reads; set by 控制表_dgv_CellClick and
    ''' ReceiveDataFromPageC.
    ''' </summary>
    Dim DGV選擇 As Integer
    Private Sub Set_清單1()

        Dim myds As New DataSet
        控制表_dgv.DataSource = Nothing
        myds.Clear()
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False
        控制表_dgv.RowTemplate.Height = 25

        ' The year is handed to SQL_登牆清單 through the global PA.
        PA = 年度_cb.Text

        Call SQL_業務管理系統.SQL_登牆清單()
        ' Relies on the preceding SQL_ call having prepared the shared adapter da; conn is closed
        ' once the table is filled.
        da.Fill(myds)
        控制表_dgv.DataSource = myds.Tables(0)
        conn.Close()
        Dim fnt As Font = New Font("微軟正黑體", 9)
        控制表_dgv.RowsDefaultCellStyle.Font = fnt

        '格式化表格內容--------------------------------------------------------------------------
        控制表_dgv.Columns("燈數").DefaultCellStyle.Format = "#,##0.##" '格式化千分位表示
        控制表_dgv.Columns("燈數").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        控制表_dgv.Columns(1).Visible = False

        控制表_dgv.Columns(3).FillWeight = 160
        控制表_dgv.Columns(5).Visible = False

        ' Sums 燈數 over every row into an Integer; for example 120, 80 and 1000 give 1200, shown as
        ' "1,200".
        Dim 計數 As Integer = 0
        For i = 0 To 控制表_dgv.Rows.Count - 1
            計數 = 計數 + 控制表_dgv.Item("燈數", i).Value
        Next
        合計數_tb.Text = Format(計數, "#,##0")
    End Sub

    Private Sub Set_清單2()
        '設定基本參數 ==============
        Dim myds As New DataSet
        明細表1_dgv.DataSource = Nothing
        myds.Clear()
        明細表1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表1_dgv.ColumnHeadersHeight = 25
        明細表1_dgv.AllowUserToAddRows = False
        明細表1_dgv.RowTemplate.Height = 25

        ' Year handed to SQL_燈號明細 through PA10; PA and PA1 are set by 執行1_bt_Click before this
        ' runs.
        PA10 = 年度_cb.Text

        Call SQL_業務管理系統.SQL_燈號明細()
        da.Fill(myds)
        明細表1_dgv.DataSource = myds.Tables(0)
        conn.Close()

        '格式化表格內容--------------------------------------------------------------------------
        For i = 0 To 明細表1_dgv.Rows.Count - 1
            ' DBNull names become empty strings, so the grid built in 執行1_bt_Click and the lookup
            ' in 燈位_dgv_CellClick read blank text.
            If IsDBNull(明細表1_dgv.Item("姓名", i).Value) Then 明細表1_dgv.Item("姓名", i).Value = ""
        Next
    End Sub

    Private Sub Set_清單3()
        '設定基本參數 ==============
        Dim myds As New DataSet
        明細表2_dgv.DataSource = Nothing
        myds.Clear()
        明細表2_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細表2_dgv.ColumnHeadersHeight = 25
        明細表2_dgv.AllowUserToAddRows = False
        明細表2_dgv.RowTemplate.Height = 25

        ' The first cell of this result is read in 執行1_bt_Click as the number of position columns
        ' to create.
        Call SQL_業務管理系統.SQL_燈號明細_列數()
        da.Fill(myds)
        明細表2_dgv.DataSource = myds.Tables(0)
        conn.Close()
    End Sub

    Private Sub 年份_下拉表單資料載入()
        Call SQL_業務管理系統.SQL_燈年份()

        年度_cb.Items.Clear()
        ' Reads the shared reader dr row by row; the list is cleared first so repeated loads do
        ' not duplicate years.
        Do While dr.Read = True
            年度_cb.Items.Add(dr("年度"))
        Loop
        conn.Close()
    End Sub

    Private Sub 燈位基本資料_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Opens as a maximized child of the RALSATEC MDI container.
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        燈位_dgv.BringToFront()

    End Sub
    '顯示跳出視窗時執行
    Private Sub 燈位基本資料_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        年份_下拉表單資料載入()
        年度_cb.Text = Year(Today) - 1911

        ' Runs after the years are loaded and the default set to the current year minus 1911 (2024
        ' gives 113), so the list shows that year.
        Set_清單1()
    End Sub

    Private Sub 年度_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年度_cb.SelectedIndexChanged

        PA = 年度_cb.Text

        Set_清單1()
    End Sub

    Private Sub 燈位_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 燈位_dgv.CellClick
        ' Header clicks (row -1) are ignored.
        If e.RowIndex = -1 Then Exit Sub

        行 = 燈位_dgv(0, e.RowIndex).Value.ToString
        列 = 燈位_dgv.SelectedCells(0).ColumnIndex
        '將當下選定(暫時畫面反灰的格子)索引的值 傳到 全域變數==>列,行
        Dim row As Integer = Convert.ToInt32(行)
        ' 行 is the layer text in column 0 of the clicked row, and 列 is the clicked column index,
        ' which equals the position number because column 0 holds the layer: column 列003 has index
        ' 3.
        Dim col As Integer = Convert.ToInt32(列)

        ' Stays Nothing when the clicked cell has no detail row. In that case PA20, PA21 and PA27
        ' are cleared, and the edit form still opens.
        Dim 目標Row As DataGridViewRow = Nothing
        '紀錄目標資料行
        '資料表若明細資料表沒有該列則表示不存在，可新設定該信眾於其上
        '資料表若明細資料表有該列則表示存在，需修改該信眾之資料 

        ' 遍歷表格，尋找與目標行和列匹配的資料行
        For Each _dataGridView行 As DataGridViewRow In 明細表1_dgv.Rows
            ' Both cells are compared as numbers, so "03" in the data still matches 3; the first
            ' match wins.
            If CDbl(_dataGridView行.Cells("列位").Value.ToString) = 列 AndAlso CDbl(_dataGridView行.Cells("層位").Value.ToString) = 行 Then
                目標Row = _dataGridView行
                Exit For
            End If
        Next

        ' 檢查是否找到符合條件的資料行
        If 目標Row IsNot Nothing Then
            ' 進行相應的邏輯處理
            PA20 = 目標Row.Cells("流水號").Value.ToString() 'cint容易爆表
            ' Year, hall, zone, wall, lamp type and price come from the fields filled by
            ' 執行1_bt_Click in both branches; only PA20, PA21 and PA27 depend on the detail row.
            PA22 = 年度_cb.Text
            PA23 = 殿_tb.Text
            PA24 = 區編_tb.Text
            PA21 = 目標Row.Cells("編號").Value.ToString() 'cint容易爆表
            PA25 = 牆位_bt.Text
            PA26 = 燈種_bt.Text
            PA27 = 目標Row.Cells("姓名").Value.ToString()
            PA28 = 金額_tb.Text
        Else
            PA20 = ""
            PA22 = 年度_cb.Text
            PA23 = 殿_tb.Text
            PA24 = 區編_tb.Text
            PA21 = ""
            PA25 = 牆位_bt.Text
            PA26 = 燈種_bt.Text
            PA27 = ""
            PA28 = 金額_tb.Text
        End If


        信眾燈位編輯.BringToFront()
        '帶入第二頁初始設定
        信眾燈位編輯.查詢物_bt.PerformClick()

    End Sub

    Private Sub 燈位_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 燈位_dgv.MouseUp
        ' Only a single-cell selection updates 列, so dragging over several cells keeps the
        ' previous column.
        If 燈位_dgv.SelectedCells.Count = 1 Then 列 = 燈位_dgv.SelectedCells(0).ColumnIndex
        '將當下選定(暫時畫面反灰的格子)索引的值 傳到全域變數
    End Sub

    Private Sub 控制表_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 控制表_dgv.RowPostPaint
        '建立寬度 2 像素的紅色畫筆
        Using rowPen As New Pen(Color.Red, 2)
        '判斷資料行是否 已到行末
        If e.RowIndex = 控制表_dgv.Rows.Count - 1 Then Exit Sub
        ' A separator is drawn below a row only when its first-column value differs from the next
        ' row's, marking off groups that share that value; the last row returns early because it
        ' has no next row.
        If 控制表_dgv(0, e.RowIndex).Value.ToString <> 控制表_dgv(0, e.RowIndex + 1).Value.ToString Then
            '開始畫線 起始點計算
            Dim x As Integer = IIf(控制表_dgv.RowHeadersVisible, 控制表_dgv.RowHeadersWidth, 0)
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The line runs from after the row headers to the right edge of the visible columns,
            ' shifted by the scroll offset: headers 40 wide, columns 300 and offset 50 give x 40
            ' to 290.
            Dim w As Integer = x + 控制表_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 控制表_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(rowPen, x, y, w, y)
        End If
        End Using
    End Sub

    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub

        ' Stored before the click so 執行1_bt_Click reads this row.
        DGV選擇 = e.RowIndex

        執行1_bt.PerformClick()
    End Sub

    Private Sub 執行1_bt_Click(sender As Object, e As EventArgs) Handles 執行1_bt.Click
        ' Columns 1 and 2 of the chosen row become PA and PA1 for the detail queries; both must
        ' run before the grid is built, since it reads 明細表1_dgv and 明細表2_dgv.
        PA = 控制表_dgv.Item(1, DGV選擇).Value.ToString
        PA1 = 控制表_dgv.Item(2, DGV選擇).Value.ToString

        Set_清單2()
        Set_清單3()


        位置_tb.Text = 控制表_dgv.Item(0, DGV選擇).Value.ToString & " (殿) - " & 控制表_dgv.Item(2, DGV選擇).Value.ToString & " 區  -  " & 控制表_dgv.Item(3, DGV選擇).Value.ToString
        殿_tb.Text = 控制表_dgv.Item("廳位", DGV選擇).Value.ToString
        區編_tb.Text = 控制表_dgv.Item("區編", DGV選擇).Value.ToString
        牆位_bt.Text = 控制表_dgv.Item("牆柱位", DGV選擇).Value.ToString
        燈種_bt.Text = 控制表_dgv.Item("燈種", DGV選擇).Value.ToString
        金額_tb.Text = 控制表_dgv.Item("價格", DGV選擇).Value.ToString

        燈位_dgv.Columns.Clear()
        燈位_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        燈位_dgv.ColumnHeadersHeight = 30
        燈位_dgv.AllowUserToAddRows = False
        燈位_dgv.RowTemplate.Height = 25

        Dim colName As String = "層"
        Dim column As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        '新增必須的column屬性
        column.HeaderText = colName 'column標頭文字
        column.Name = colName 'column名稱
        column.Width = 30
        '將column(標頭)加入datagridview
        燈位_dgv.Columns.Add(column)

        ' One column per position, named with three digits: a count of 3 yields 列001, 列002 and
        ' 列003 at indexes 1 to 3.
        For i = 1 To CInt(明細表2_dgv(0, 0).Value.ToString)
            Dim colName1 As String = String.Format("列{0:D3}", i)
            Dim column1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            '新增必須的column屬性
            column1.HeaderText = colName1 'column標頭文字
            column1.Name = colName1 'column名稱
            column1.Width = 50
            '將column(標頭)加入datagridview
            燈位_dgv.Columns.Add(column1)
        Next

        燈位_dgv.Columns(0).Frozen = True


        ' c holds the layer of the current grid row, l the layer of the next detail row and M the
        ' last layer switched to; detail column 0 is used as the position and column 1 as the
        ' layer.
        Dim c As Integer = 明細表1_dgv(1, 0).Value.ToString '儲存目前行
        Dim l As Integer = 0        '儲存目前值行
        Dim M As Integer = c        '儲存目前列
        Dim B As Integer            '儲存值列
        '案行數由大排到小
        For i = 0 To 明細表1_dgv.Rows.Count - 1 '按資料表由列數小到排到大

            ' A new grid row is inserted at the top whenever the layer changes, so the layer read
            ' last ends up in the top row.
            If c = l Then
            Else

                燈位_dgv.Rows.Insert(0)

                燈位_dgv("層", 0).Value = 明細表1_dgv(1, i).Value.ToString
            End If

            ' Example with detail rows (position, layer) (1,1), (2,1), (1,2): row 0 inserts layer
            ' 1 and fills positions 1 and 2; at row 2, l is 2, which differs from c, so a top row
            ' for layer 2 is inserted, then c and M move to 2 here.
            If M <> l And l <> 0 Then
                c = l
                M = l
            End If

            ' B is both the position and the grid column index, so B = 2 writes the name into 列002
            ' of the top row.
            B = 明細表1_dgv(0, i).Value.ToString '等同資料表列

            If CInt(明細表1_dgv(0, i).Value.ToString) = B Then
                '讀到資料顯示
                燈位_dgv(B, 0).Value = 明細表1_dgv("姓名", i).Value.ToString
            Else
                '不等於要塞空白給格子顯示
                燈位_dgv(B, 0).Value = ""
            End If
            ' On the last detail row there is no next row, so l keeps its value.
            If i + 1 > 明細表1_dgv.Rows.Count - 1 Then
            Else
                l = 明細表1_dgv(1, i + 1).Value.ToString
            End If
        Next
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, the year list, default year and control list are reloaded.
    ''' </summary>
    Private Sub 燈種編輯_bt_Click(sender As Object, e As EventArgs) Handles 燈種編輯_bt.Click
        燈種編輯.ShowDialog()

        年份_下拉表單資料載入()
        年度_cb.Text = Year(Today) - 1911

        Set_清單1()
    End Sub

    ''' <summary>
    ''' The year selector is disabled, then the edit form is shown without waiting for it to close.
    ''' </summary>
    Private Sub 燈位編輯_bt_Click(sender As Object, e As EventArgs) Handles 燈位編輯_bt.Click
        年度_cb.Enabled = False
        信眾燈位編輯.Show()
    End Sub

    Private Sub 排序_bt_Click(sender As Object, e As EventArgs) Handles 排序_bt.Click
        ' Reverses the row order of 燈位_dgv by copying rows bottom-up into a DataTable and adding
        ' them back; layers shown top to bottom as 3, 2, 1 become 1, 2, 3, and a second press
        ' restores them.
        Dim dataSource As New DataTable()

        ' 添加欄位到 DataTable
        For Each col As DataGridViewColumn In 燈位_dgv.Columns
            dataSource.Columns.Add(col.Name)
        Next

        ' 從後往前複製資料行到新的 DataTable
        For i As Integer = 燈位_dgv.Rows.Count - 1 To 0 Step -1
            Dim rowValues As Object() = New Object(燈位_dgv.Columns.Count - 1) {} ' 創建一個用於存儲每列值的數組
            For j As Integer = 0 To 燈位_dgv.Columns.Count - 1 ' 使用列的數量，而不是硬編碼的範圍
                rowValues(j) = 燈位_dgv.Rows(i).Cells(j).Value
            Next
            dataSource.Rows.Add(rowValues) ' 使用 Rows.Add 而不是 NewRow() 和 ItemArray
        Next

        ' 將 DataTable 中的資料重新添加到 DataGridView，確保正確的添加
        ' 清空 DataGridView
        燈位_dgv.Rows.Clear()
        ' 添加資料到 DataGridView
        For Each _row As DataRow In dataSource.Rows
            燈位_dgv.Rows.Add(_row.ItemArray)
        Next
    End Sub

    ''' <summary>
    ''' Opens three dialogs in turn: the search prompt's reply is kept in PA57, 連動模組 is told the
    ''' caller is this page before it opens, then 查看燈位 is shown.
    ''' </summary>
    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        通知訊息 = "請輸入信眾的 [姓名]、[電話]、[住址] 的關鍵字來進行查詢!!"
        查詢視窗.ShowDialog()
        PA57 = 訊息回應

        連動模組.SetCallingPage("燈位基本資料")
        連動模組.ShowDialog()
        連動模組.BringToFront()

        查看燈位.ShowDialog()

        查看燈位.BringToFront()
    End Sub

    ''' <summary>
    ''' Selects the year in data, reloads the control list, then finds the control row whose 廳位, 區編
    ''' and 牆柱位 equal the three dash-separated parts of data1; for "1-2-3" that means hall 1, zone 2
    ''' and position 3.
    ''' </summary>
    Public Sub ReceiveDataFromPageC(data As String, data1 As String)
        年度_cb.Text = data
        Set_清單1()

        Dim segments() As String = data1.Split("-"c)


        For Index = 0 To 控制表_dgv.Rows.Count - 1

            Dim 殿 As String = 控制表_dgv.Rows(Index).Cells("廳位").Value

            Dim 區 As String = 控制表_dgv.Rows(Index).Cells("區編").Value

            Dim 位 As String = 控制表_dgv.Rows(Index).Cells("牆柱位").Value


            ' Every row is checked, so if several match, the grid of the last match is the one
            ' left showing.
            If segments(0) = 殿 And segments(1) = 區 And segments(2) = 位 Then
                DGV選擇 = Index
                ' Called from the open 查看燈位 dialog, during which Mono disables this form, so a
                ' PerformClick would do nothing.
                執行1_bt_Click(執行1_bt, EventArgs.Empty)
            End If

        Next

    End Sub

End Class
End Namespace
