' Loads the grids of a finance income and expense list form from the database, and totals the
' detail rows per currency. Every routine follows the same path: detach its grid and clear its
' DataSet, build filter fragments into the shared fields PA51, SQL2 and PA55, call a query method
' on SQL_財務管理系統, fill through the shared adapter da, bind the first table and close conn. Each
' then sizes, hides, formats and locks columns by position. Because da, conn and the filter fields
' are shared, each routine overwrites what the previous one set, so calls must not overlap.
' Set_費用清單 also numbers the detail rows and writes 台幣 and 人民幣 totals into textboxes.
Namespace RALSATEC
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

#Region "清單副程式"
    ''' <summary>
    ''' Fills 日期彙總_dgv from ds3 using the date-only list query. The grid shows one column, so its
    ''' FillWeight of 100 is the only weight.
    ''' </summary>
    Private Sub Set_清單()
        日期彙總_dgv.DataSource = Nothing
        ' The grid is unbound first and ds3 emptied, so the coming Fill does not add the new rows
        ' to those from the previous load.
        ds3.Clear()

        '欄位標題列置中
        日期彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '欄位標題高度
        日期彙總_dgv.ColumnHeadersHeight = 25
        '設定行高
        日期彙總_dgv.AllowUserToAddRows = False
        'AllowUserToAddRows() = 'True表示允許使用者增加資料列(否則不會顯示第一空白列)
        日期彙總_dgv.RowTemplate.Height = 25
        ' "全部" or an empty box means no company filter. Otherwise single quotes are doubled so the
        ' text stays inside the N'...' literal; for example, A'B becomes N'A''B'. LIKE without
        ' wildcards matches the exact text, but a % or _ typed into the box acts as a wildcard.
        If 公司編號_cb.Text = "全部" Or 公司編號_cb.Text = "" Then
            PA51 = ""
        Else
            PA51 = " AND (公司編號 LIKE N'" & Replace(公司編號_cb.Text, "'", "''") & "')"
        End If
        ' PA51 must hold the current company filter before this call and the Fill that follows.
        ' The method returns nothing here and is called only for its effect.
        SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢清單純日期()
        ' Fill loads the result into ds3, then conn is closed once the data is in memory.
        da.Fill(ds3)
        日期彙總_dgv.DataSource = ds3.Tables(0)
        conn.Close()

        日期彙總_dgv.Columns(0).FillWeight = 100
    End Sub
    ''' <summary>
    ''' Fills 單據彙總_dgv from ds1. The result must have at least seven columns, because indexes up to
    ''' 6 are touched. Columns 1, 3, 5 and 6 are hidden, leaving 0, 2 and 4 at weights 160:100:100,
    ''' so column 0 gets 1.6 times the share of each other column under fill sizing.
    ''' </summary>
    Private Sub Set_清單1()
        單據彙總_dgv.DataSource = Nothing
        ds1.Clear()

        '欄位標題列置中
        單據彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '欄位標題高度
        單據彙總_dgv.ColumnHeadersHeight = 25
        '設定行高
        單據彙總_dgv.AllowUserToAddRows = False
        'AllowUserToAddRows() = 'True表示允許使用者增加資料列(否則不會顯示第一空白列)

        If 公司編號_cb.Text = "全部" Or 公司編號_cb.Text = "" Then
            ' Same company rule as in Set_清單, with the unqualified column name 公司編號.
            PA51 = ""
        Else
            PA51 = " AND (公司編號 LIKE N'" & Replace(公司編號_cb.Text, "'", "''") & "')"
        End If
        ' Runs after PA51 is set; Fill into ds1 and closing conn follow in that order.
        SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢清單()
        da.Fill(ds1)
        單據彙總_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        單據彙總_dgv.RowTemplate.Height = 25
        單據彙總_dgv.Columns(0).FillWeight = 160
        單據彙總_dgv.Columns(1).Visible = False
        單據彙總_dgv.Columns(2).FillWeight = 100
        單據彙總_dgv.Columns(3).Visible = False
        單據彙總_dgv.Columns(4).FillWeight = 100
        單據彙總_dgv.Columns(5).Visible = False
        單據彙總_dgv.Columns(6).Visible = False
    End Sub
    ''' <summary>
    ''' Fills 財務彙總_dgv from ds2 using a tax filter and a company filter. The result must have at
    ''' least ten columns. Columns 0, 4, 5, 8 and 9 end up hidden. Columns 4 to 7 get thousands
    ''' separators and right alignment, 8 and 9 are centred, and 0 to 7 are read-only.
    ''' </summary>
    Private Sub Set_清單2()
        財務彙總_dgv.DataSource = Nothing
        ds2.Clear()

        '欄位標題列置中
        財務彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '欄位標題高度
        財務彙總_dgv.ColumnHeadersHeight = 25
        '設定行高
        財務彙總_dgv.AllowUserToAddRows = False
        'AllowUserToAddRows() = 'True表示允許使用者增加資料列(否則不會顯示第一空白列)
        財務彙總_dgv.RowTemplate.Height = 30

        ' The tax filter is set only for exactly one checked box: 全部 alone gives no filter, 含稅
        ' alone keeps 含稅 = 1, and 非稅 alone keeps 0 or NULL. Any other mix, such as two boxes
        ' checked, leaves SQL2 with whatever an earlier call stored.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If

        ' Here the column is qualified with 公帳控制表, unlike Set_清單 and Set_清單1.
        If 公司編號_cb.Text = "全部" Or 公司編號_cb.Text = "" Then
            PA51 = ""
        Else
            PA51 = " AND (公帳控制表.公司編號 LIKE N'" & Replace(公司編號_cb.Text, "'", "''") & "')"
        End If

        ' SQL2 and PA51 are both assigned before this call.
        SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢清單2()
        da.Fill(ds2)
        財務彙總_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        財務彙總_dgv.Columns(0).Visible = False
        財務彙總_dgv.Columns(1).FillWeight = 140
        財務彙總_dgv.Columns(2).FillWeight = 140
        財務彙總_dgv.Columns(3).FillWeight = 140
        財務彙總_dgv.Columns(4).FillWeight = 100
        財務彙總_dgv.Columns(5).FillWeight = 100
        財務彙總_dgv.Columns(6).FillWeight = 100
        財務彙總_dgv.Columns(7).FillWeight = 100
        財務彙總_dgv.Columns(8).FillWeight = 100
        財務彙總_dgv.Columns(9).FillWeight = 100
        財務彙總_dgv.Columns(4).Visible = False
        財務彙總_dgv.Columns(5).Visible = False
        If 彙總匯率_ch.Checked = False Then
            財務彙總_dgv.Columns(8).Visible = False
            財務彙總_dgv.Columns(9).Visible = False

        Else
            財務彙總_dgv.Columns(8).Visible = False
            財務彙總_dgv.Columns(9).Visible = False
        End If


        'datagridview欄位格式設定
        '分隔符號號＆貨幣符號
        財務彙總_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"

        '置中/靠右對齊
        財務彙總_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        '唯讀
        財務彙總_dgv.Columns(0).ReadOnly = True
        財務彙總_dgv.Columns(1).ReadOnly = True
        財務彙總_dgv.Columns(2).ReadOnly = True
        財務彙總_dgv.Columns(3).ReadOnly = True
        財務彙總_dgv.Columns(4).ReadOnly = True
        財務彙總_dgv.Columns(5).ReadOnly = True

        財務彙總_dgv.Columns(6).ReadOnly = True
        財務彙總_dgv.Columns(7).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Fills 財務彙總_天_dgv from ds4 through the third query. It repeats Set_清單2's filters and column
    ''' layout index for index, so the result needs the same ten-column shape.
    ''' </summary>
    Private Sub Set_清單3()
        財務彙總_天_dgv.DataSource = Nothing
        ds4.Clear()

        '欄位標題列置中
        財務彙總_天_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '欄位標題高度
        財務彙總_天_dgv.ColumnHeadersHeight = 25
        '設定行高
        財務彙總_天_dgv.AllowUserToAddRows = False
        'AllowUserToAddRows() = 'True表示允許使用者增加資料列(否則不會顯示第一空白列)
        財務彙總_天_dgv.RowTemplate.Height = 30

        ' Same tax rule as Set_清單2: any combination other than a single checked box leaves SQL2
        ' unchanged from its last value.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If
        ' Company filter qualified with 公帳控制表; quotes are doubled as in the other lists.
        If 公司編號_cb.Text = "全部" Or 公司編號_cb.Text = "" Then
            PA51 = ""
        Else
            PA51 = " AND (公帳控制表.公司編號 LIKE N'" & Replace(公司編號_cb.Text, "'", "''") & "')"
        End If

        ' SQL2 and PA51 must be set before this call. Filling ds4 and closing conn follow.
        SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢清單3()
        da.Fill(ds4)
        財務彙總_天_dgv.DataSource = ds4.Tables(0)
        conn.Close()
        財務彙總_天_dgv.Columns(0).Visible = False
        財務彙總_天_dgv.Columns(1).FillWeight = 140
        財務彙總_天_dgv.Columns(2).FillWeight = 140
        財務彙總_天_dgv.Columns(3).FillWeight = 140
        財務彙總_天_dgv.Columns(4).FillWeight = 100
        財務彙總_天_dgv.Columns(5).FillWeight = 100
        財務彙總_天_dgv.Columns(6).FillWeight = 100
        財務彙總_天_dgv.Columns(7).FillWeight = 100
        財務彙總_天_dgv.Columns(8).FillWeight = 100
        財務彙總_天_dgv.Columns(9).FillWeight = 100
        財務彙總_天_dgv.Columns(4).Visible = False
        財務彙總_天_dgv.Columns(5).Visible = False
        If 彙總匯率_ch.Checked = False Then
            財務彙總_天_dgv.Columns(8).Visible = False
            財務彙總_天_dgv.Columns(9).Visible = False

        Else
            財務彙總_天_dgv.Columns(8).Visible = False
            財務彙總_天_dgv.Columns(9).Visible = False
        End If


        'datagridview欄位格式設定
        '分隔符號號＆貨幣符號
        財務彙總_天_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"

        '置中/靠右對齊
        財務彙總_天_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_天_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        '唯讀
        財務彙總_天_dgv.Columns(0).ReadOnly = True
        財務彙總_天_dgv.Columns(1).ReadOnly = True
        財務彙總_天_dgv.Columns(2).ReadOnly = True
        財務彙總_天_dgv.Columns(3).ReadOnly = True
        財務彙總_天_dgv.Columns(4).ReadOnly = True
        財務彙總_天_dgv.Columns(5).ReadOnly = True

        財務彙總_天_dgv.Columns(6).ReadOnly = True
        財務彙總_天_dgv.Columns(7).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Fills 明細_dgv from ds, numbers each row and totals the amounts per currency into textboxes.
    ''' The result needs at least thirteen columns plus columns named 項次, 幣別, 收入, 支出, 零用金 and 支票,
    ''' since all are reached by index or name.
    ''' </summary>
    Private Sub Set_費用清單()
        明細_dgv.DataSource = Nothing
        ds.Clear()

        '欄位標題列置中
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '欄位標題高度
        明細_dgv.ColumnHeadersHeight = 40
        '設定行高
        明細_dgv.AllowUserToAddRows = False
        'AllowUserToAddRows() = 'True表示允許使用者增加資料列(否則不會顯示第一空白列)
        明細_dgv.RowTemplate.Height = 35


        ' Same single-checkbox tax rule as the summary lists; mixed selections keep the previous
        ' SQL2.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If
        If 公司編號_cb.Text = "全部" Or 公司編號_cb.Text = "" Then
            PA51 = ""
        Else
            PA51 = " AND (公帳控制表.公司編號 LIKE N'" & Replace(公司編號_cb.Text, "'", "''") & "')"
        End If
        ' When boo is set, PA55 takes the date text from 申請日期_dtp; otherwise PA55 is cleared. It
        ' is assigned before either query method runs.
        If boo = True Then
            PA55 = 申請日期_dtp.Text
        Else
            PA55 = ""
        End If
        ' boo1 chooses which query method runs before the Fill: the expense list or the fourth
        ' list query.
        If boo1 = True Then
            SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢費用清單()
        Else
            SQL_財務管理系統.SQL_營運成本收支單一覽表_查詢清單4()

        End If


        ' Both branches end in this same Fill into ds and the same column layout, so both queries
        ' must return columns in the same positions and with the same names.
        da.Fill(ds)
        明細_dgv.DataSource = ds.Tables(0)
        conn.Close()
        明細_dgv.Columns(0).FillWeight = 50
        明細_dgv.Columns(1).FillWeight = 250
        明細_dgv.Columns(2).FillWeight = 250
        明細_dgv.Columns(3).FillWeight = 380
        明細_dgv.Columns(6).FillWeight = 140
        明細_dgv.Columns(7).FillWeight = 140
        明細_dgv.Columns(9).Visible = False
        明細_dgv.Columns(10).Visible = False

        明細_dgv.Columns(11).Visible = False
        明細_dgv.Columns(12).Visible = False
        明細_dgv.Columns(4).Visible = False
        明細_dgv.Columns(5).Visible = False
        明細_dgv.Columns(8).Visible = False

        If 彙總匯率_ch.Checked = False Then
            明細_dgv.Columns(9).Visible = False
            明細_dgv.Columns(10).Visible = False
        Else
            明細_dgv.Columns(9).Visible = False
            明細_dgv.Columns(10).Visible = False
        End If


        明細_dgv.Columns(1).ReadOnly = True
        明細_dgv.Columns(2).ReadOnly = True
        明細_dgv.Columns(9).ReadOnly = True
        明細_dgv.Columns(10).ReadOnly = True
        'datagridview欄位格式設定
        '分隔符號號＆貨幣符號
        明細_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"

        '置中/靠右對齊
        明細_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        明細_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        '單號會計項目置中
        明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        台幣現金_tb.Text = "0"
        台幣支出_tb.Text = "0"
        台幣現金餘額_tb.Text = "0"
        台幣零用金_tb.Text = "0"
        台幣支票_tb.Text = "0"
        人民幣零用金_tb.Text = "0"
        人民幣支票_tb.Text = "0"
        人民幣現金_tb.Text = "0"
        人民幣支出_tb.Text = "0"
        人民幣現金餘額_tb.Text = "0"
        ' Each row's 項次 is set to its position plus one. Sums are kept as plain numbers in the
        ' textboxes and formatted only after the loop, because Val stops at the first comma:
        ' Val("1,200") is 1.
        For i As Integer = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows(i).Cells("項次").Value = i + 1
            ' Rows with any other 幣別 value get a 項次 but add nothing to either currency's totals.
            If 明細_dgv.Rows(i).Cells("幣別").Value = "台幣現金" Then
                台幣現金_tb.Text = Val(台幣現金_tb.Text) + 明細_dgv.Rows(i).Cells("收入").Value
                台幣支出_tb.Text = Val(台幣支出_tb.Text) + 明細_dgv.Rows(i).Cells("支出").Value

                台幣零用金_tb.Text = Val(台幣零用金_tb.Text) + 明細_dgv.Rows(i).Cells("零用金").Value
                台幣支票_tb.Text = Val(台幣支票_tb.Text) + 明細_dgv.Rows(i).Cells("支票").Value
            End If
            ' 人民幣 rows add to their own four totals in the same way as 台幣 rows. The cash balance
            ' after the loop is 零用金 + 現金 − 支出; for example, 1000 + 500 − 300 = 1200, shown as
            ' 1,200.
            If 明細_dgv.Rows(i).Cells("幣別").Value = "人民幣現金" Then
                人民幣現金_tb.Text = Val(人民幣現金_tb.Text) + 明細_dgv.Rows(i).Cells("收入").Value
                人民幣支出_tb.Text = Val(人民幣支出_tb.Text) + 明細_dgv.Rows(i).Cells("支出").Value

                人民幣零用金_tb.Text = Val(人民幣零用金_tb.Text) + 明細_dgv.Rows(i).Cells("零用金").Value
                人民幣支票_tb.Text = Val(人民幣支票_tb.Text) + 明細_dgv.Rows(i).Cells("支票").Value
            End If
        Next
        台幣現金餘額_tb.Text = Val(台幣零用金_tb.Text) + Val(台幣現金_tb.Text) - Val(台幣支出_tb.Text)
        人民幣現金餘額_tb.Text = Val(人民幣零用金_tb.Text) + Val(人民幣現金_tb.Text) - Val(人民幣支出_tb.Text)
        台幣現金_tb.Text = Format(Val(台幣現金_tb.Text), "#,##0")
        台幣支出_tb.Text = Format(Val(台幣支出_tb.Text), "#,##0")
        台幣現金餘額_tb.Text = Format(Val(台幣現金餘額_tb.Text), "#,##0")
        台幣零用金_tb.Text = Format(Val(台幣零用金_tb.Text), "#,##0")
        台幣支票_tb.Text = Format(Val(台幣支票_tb.Text), "#,##0")
        人民幣零用金_tb.Text = Format(Val(人民幣零用金_tb.Text), "#,##0")
        人民幣支票_tb.Text = Format(Val(人民幣支票_tb.Text), "#,##0")
        人民幣現金_tb.Text = Format(Val(人民幣現金_tb.Text), "#,##0")
        人民幣支出_tb.Text = Format(Val(人民幣支出_tb.Text), "#,##0")
        人民幣現金餘額_tb.Text = Format(Val(人民幣現金餘額_tb.Text), "#,##0")
    End Sub


#End Region


End Class
End Namespace
