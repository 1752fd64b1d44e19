' Fills the month-10 and month-11 grids of the revenue and expenditure summary, then derives each
' month's totals and balance boxes from the grid rows. Both methods take the same path: they set
' form-level filter fields from the tax checkboxes, the date-basis box and the company list, call
' SQL_營運報表_查詢單月份清單, fill a cleared dataset through da, and bind it. They then walk the rows to
' settle each row's amount and add up the level-one rows. SQL2 to SQL4, PA31 to PA53, da and conn
' are shared by both methods, and each call overwrites them.
Imports System.Data.SqlClient
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    '月份歲入歲出彙計表
    ''' <summary>
    ''' Loads month 10 (PA36 = "10") into 月10_dgv and fills its summary boxes. Set_清單11 reads
    ''' TextBox47, which is computed at the end of this method, so this method must run first when
    ''' both months are refreshed.
    ''' </summary>
    Private Sub Set_清單10()

        月10_dgv.DataSource = Nothing
        ' The grid is unbound first and the dataset is cleared before the fill, so rows from an
        ' earlier refresh do not pile up in ds10.
        ds10.Clear()

        月10_dgv.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月10_dgv.ColumnHeadersHeight = 50

        月10_dgv.AllowUserToAddRows = False
        ' Only these three exact checkbox combinations assign SQL2 to SQL4. Any other combination,
        ' such as two boxes checked, leaves them holding whatever the previous run set.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            ' Each of the three aliases, 公帳流水帳_1 to _3, gets its own copy of the same condition,
            ' so one filter setting applies to all three parts of the query.
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            ' In non-tax mode a NULL 含稅 counts as untaxed, so rows with no flag are not dropped.
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If

        ' PA36 carries the month. It is set before SQL_營運報表_查詢單月份清單 runs, because that method
        ' takes no arguments.
        PA36 = "10"
        ' The date prefix comes from the entry date when 申請日期 is chosen, and from the approval
        ' date on the control table otherwise. Each fragment opens a parenthesis and leaves it
        ' unclosed.
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If
        ' With 全部 there is no company condition. Otherwise an OR chain over the ledger list is
        ' built for each alias.
        If 公司編號_cb.Text = "全部" Then

            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""
            Dim m As Integer = 帳本數量
            For cnt As Integer = 1 To m
                ' 帳本內容 is read from index 1 through 帳本數量. Single quotes are doubled so each value
                ' stays inside its N'...' literal.
                Dim 帳本值 As String = Replace(帳本內容(cnt), "'", "''")

                ' The first ledger opens the clause and is then OR-ed again by the lines below.
                ' With ledgers A and B, PA51 becomes "AND ( x LIKE N'A' OR x LIKE N'A' OR x LIKE
                ' N'B' )".
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & 帳本值 & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & 帳本值 & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & 帳本值 & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & 帳本值 & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & 帳本值 & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & 帳本值 & "' "

            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"

        End If


        ' The fill runs on whatever command this call prepares from the fields set above.
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds10)

        月10_dgv.DataSource = ds10.Tables(0)
        ' The connection is closed here after the fill, and the grid keeps its rows through ds10.
        conn.Close()


        月10_dgv.Columns(0).FillWeight = 20

        月10_dgv.Columns(1).Visible = False
        月10_dgv.Columns(2).Visible = False
        月10_dgv.Columns(3).Visible = False
        月10_dgv.Columns(4).Visible = False
        月10_dgv.Columns(5).Visible = False
        月10_dgv.Columns(6).Visible = False
        月10_dgv.Columns(7).Visible = False
        月10_dgv.Columns(8).Visible = False

        月10_dgv.Columns(9).FillWeight = 75
        月10_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月10_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月10_dgv.Columns(9).HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        月10_dgv.Columns(9).ReadOnly = True
        月10_dgv.PerformLayout()

        ' The totals start at "0" each refresh, because the loop adds onto Val of the current
        ' text.
        TextBox46.Text = "0"
        TextBox47.Text = "0"
        TextBox48.Text = "0"
        TextBox49.Text = "0"
        TextBox50.Text = "0"
        TextBox67.Text = "0"
        TextBox91.Text = "0"
        '資本   歲入合計   歲出合計   本
        For x As Integer = 0 To 月10_dgv.Rows.Count - 1
            ' DBNull cells give "" from ToString. Blanks become "0" so the string comparisons
            ' below treat them as zero.
            If 月10_dgv.Rows(x).Cells("主項金額").Value.ToString = "" Then 月10_dgv.Rows(x).Cells("主項金額").Value = "0"
            If 月10_dgv.Rows(x).Cells("子項金額").Value.ToString = "" Then 月10_dgv.Rows(x).Cells("子項金額").Value = "0"
            If 月10_dgv.Rows(x).Cells("細項金額").Value.ToString = "" Then 月10_dgv.Rows(x).Cells("細項金額").Value = "0"
            ' 主項金額 survives only on level-1 rows and 子項金額 only on level-2 rows. 細項金額 is not
            ' filtered by level.
            If 月10_dgv.Rows(x).Cells("層級").Value.ToString <> "1" Then 月10_dgv.Rows(x).Cells("主項金額").Value = "0"
            If 月10_dgv.Rows(x).Cells("層級").Value.ToString <> "2" Then 月10_dgv.Rows(x).Cells("子項金額").Value = "0"

            ' Later lines overwrite earlier ones, so 細項 takes precedence over 子項, and 子項 over 主項.
            ' For example, a level-2 row with 子項 500 and 細項 0 gets 金額 500.
            If 月10_dgv.Rows(x).Cells("主項金額").Value.ToString <> "0" Then 月10_dgv.Rows(x).Cells("金額").Value = 月10_dgv.Rows(x).Cells("主項金額").Value
            If 月10_dgv.Rows(x).Cells("子項金額").Value.ToString <> "0" Then 月10_dgv.Rows(x).Cells("金額").Value = 月10_dgv.Rows(x).Cells("子項金額").Value
            If 月10_dgv.Rows(x).Cells("細項金額").Value.ToString <> "0" Then 月10_dgv.Rows(x).Cells("金額").Value = 月10_dgv.Rows(x).Cells("細項金額").Value
            ' A row whose three amounts are all zero shows 金額 0.
            If 月10_dgv.Rows(x).Cells("主項金額").Value.ToString = "0" And 月10_dgv.Rows(x).Cells("子項金額").Value.ToString = "0" And 月10_dgv.Rows(x).Cells("細項金額").Value.ToString = "0" Then 月10_dgv.Rows(x).Cells("金額").Value = "0"

            ' Only the displayed 金額 of expenditure rows is negated. The totals below read 主項金額,
            ' which keeps its sign.
            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "歲出合計" Then 月10_dgv.Rows(x).Cells("金額").Value = Val(月10_dgv.Rows(x).Cells("金額").Value) * -1
            '本月結存

            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "資本" Then TextBox50.Text = Val(TextBox50.Text) + 月10_dgv.Rows(x).Cells("主項金額").Value
            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "歲入合計" Then TextBox49.Text = Val(TextBox49.Text) + 月10_dgv.Rows(x).Cells("主項金額").Value
            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "歲出合計" Then TextBox48.Text = Val(TextBox48.Text) + 月10_dgv.Rows(x).Cells("主項金額").Value
            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "上月結存" Then TextBox46.Text = Val(TextBox46.Text) + 月10_dgv.Rows(x).Cells("主項金額").Value
            If 月10_dgv.Rows(x).Cells("第一階").Value.ToString = "流動資產" Then TextBox91.Text = Val(TextBox91.Text) + 月10_dgv.Rows(x).Cells("主項金額").Value
        Next


        ' TextBox79 holds the previous balance minus TextBox42 only when the previous balance is
        ' positive. For example, 1000 against 900 gives 100, and a previous balance of 0 or less
        ' gives 0.
        If Val(TextBox46.Text) > 0 Then
            TextBox79.Text = Val(TextBox46.Text) - Val(TextBox42.Text)
        Else
            TextBox79.Text = 0
        End If


        ' The sign flip must come before the next two lines, which both read the flipped
        ' TextBox48. Expenditure rows are 收入 − 支出, so 300 spent sums to -300; flipped to 300, it
        ' is taken off TextBox47 and TextBox67.
        TextBox48.Text = Val(TextBox48.Text) * -1
        ' Worked example: 流動資產 200, 資本 1000, 歲入 500, flipped 歲出 300 and 上月結存 0 give TextBox47 =
        ' 200 + 1000 + 500 − 300 + 0 = 1400.
        TextBox47.Text = Val(TextBox91.Text) + Val(TextBox50.Text) + Val(TextBox49.Text) - Val(TextBox48.Text) + Val(TextBox46.Text)
        ' This is the month's net of revenue minus expenditure, so the same numbers give 500 − 300
        ' = 200.
        TextBox67.Text = Val(TextBox49.Text) - Val(TextBox48.Text)
    End Sub

    '月份歲入歲出彙計表
    ''' <summary>
    ''' Same steps as Set_清單10 for month 11, writing to TextBox51 to 55, 66, 78 and 90.
    ''' </summary>
    Private Sub Set_清單11()

        月11_dgv.DataSource = Nothing
        ' ds11 is cleared for the same reason as ds10, so rows do not accumulate across refreshes.
        ds11.Clear()

        月11_dgv.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月11_dgv.ColumnHeadersHeight = 50

        月11_dgv.AllowUserToAddRows = False
        ' The same checkbox rule applies here: combinations outside these three keep the earlier
        ' SQL2 to SQL4.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If

        ' Only the month value differs from Set_清單10. The shared filter fields are rebuilt anyway,
        ' so this method also works when it is called on its own.
        PA36 = "11"
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If
        ' The company clause is rebuilt from the same 帳本內容 list, with the duplicated first term as
        ' in month 10.
        If 公司編號_cb.Text = "全部" Then

            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""
            Dim m As Integer = 帳本數量
            For cnt As Integer = 1 To m
                Dim 帳本值 As String = Replace(帳本內容(cnt), "'", "''")

                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & 帳本值 & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & 帳本值 & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & 帳本值 & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & 帳本值 & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & 帳本值 & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & 帳本值 & "' "

            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"

        End If


        ' da and conn are the same shared objects used by Set_清單10. Only the target dataset
        ' changes.
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds11)

        月11_dgv.DataSource = ds11.Tables(0)
        ' The connection is closed after the fill, exactly as in month 10.
        conn.Close()


        月11_dgv.Columns(0).FillWeight = 20

        月11_dgv.Columns(1).Visible = False
        月11_dgv.Columns(2).Visible = False
        月11_dgv.Columns(3).Visible = False
        月11_dgv.Columns(4).Visible = False
        月11_dgv.Columns(5).Visible = False
        月11_dgv.Columns(6).Visible = False
        月11_dgv.Columns(7).Visible = False
        月11_dgv.Columns(8).Visible = False

        月11_dgv.Columns(9).FillWeight = 75
        月11_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月11_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月11_dgv.Columns(9).HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        月11_dgv.Columns(9).ReadOnly = True
        月11_dgv.PerformLayout()

        ' TextBox51 to 55, 66 and 90 here take the roles of TextBox46 to 50, 67 and 91 in month
        ' 10.
        TextBox51.Text = "0"
        TextBox52.Text = "0"
        TextBox53.Text = "0"
        TextBox54.Text = "0"
        TextBox55.Text = "0"
        TextBox66.Text = "0"
        TextBox90.Text = "0"
        '資本   歲入合計   歲出合計   本
        For x As Integer = 0 To 月11_dgv.Rows.Count - 1
            ' Blank amounts are turned into "0" before the level and precedence rules below, for
            ' the same reason as in month 10.
            If 月11_dgv.Rows(x).Cells("主項金額").Value.ToString = "" Then 月11_dgv.Rows(x).Cells("主項金額").Value = "0"
            If 月11_dgv.Rows(x).Cells("子項金額").Value.ToString = "" Then 月11_dgv.Rows(x).Cells("子項金額").Value = "0"
            If 月11_dgv.Rows(x).Cells("細項金額").Value.ToString = "" Then 月11_dgv.Rows(x).Cells("細項金額").Value = "0"
            ' Amounts are kept by level and chosen by precedence just as in Set_清單10.
            If 月11_dgv.Rows(x).Cells("層級").Value.ToString <> "1" Then 月11_dgv.Rows(x).Cells("主項金額").Value = "0"
            If 月11_dgv.Rows(x).Cells("層級").Value.ToString <> "2" Then 月11_dgv.Rows(x).Cells("子項金額").Value = "0"

            If 月11_dgv.Rows(x).Cells("主項金額").Value.ToString <> "0" Then 月11_dgv.Rows(x).Cells("金額").Value = 月11_dgv.Rows(x).Cells("主項金額").Value
            If 月11_dgv.Rows(x).Cells("子項金額").Value.ToString <> "0" Then 月11_dgv.Rows(x).Cells("金額").Value = 月11_dgv.Rows(x).Cells("子項金額").Value
            If 月11_dgv.Rows(x).Cells("細項金額").Value.ToString <> "0" Then 月11_dgv.Rows(x).Cells("金額").Value = 月11_dgv.Rows(x).Cells("細項金額").Value
            If 月11_dgv.Rows(x).Cells("主項金額").Value.ToString = "0" And 月11_dgv.Rows(x).Cells("子項金額").Value.ToString = "0" And 月11_dgv.Rows(x).Cells("細項金額").Value.ToString = "0" Then 月11_dgv.Rows(x).Cells("金額").Value = "0"

            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "歲出合計" Then 月11_dgv.Rows(x).Cells("金額").Value = Val(月11_dgv.Rows(x).Cells("金額").Value) * -1
            '本月結存

            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "資本" Then TextBox55.Text = Val(TextBox55.Text) + 月11_dgv.Rows(x).Cells("主項金額").Value
            ' As in month 10, only level-1 rows add to these totals.
            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "歲入合計" Then TextBox54.Text = Val(TextBox54.Text) + 月11_dgv.Rows(x).Cells("主項金額").Value
            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "歲出合計" Then TextBox53.Text = Val(TextBox53.Text) + 月11_dgv.Rows(x).Cells("主項金額").Value
            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "上月結存" Then TextBox51.Text = Val(TextBox51.Text) + 月11_dgv.Rows(x).Cells("主項金額").Value
            If 月11_dgv.Rows(x).Cells("第一階").Value.ToString = "流動資產" Then TextBox90.Text = Val(TextBox90.Text) + 月11_dgv.Rows(x).Cells("主項金額").Value
        Next


        ' For example, a 上月結存 of 1400 against a TextBox47 of 1400 gives TextBox78 0, and a
        ' non-positive 上月結存 also gives 0.
        If Val(TextBox51.Text) > 0 Then
            TextBox78.Text = Val(TextBox51.Text) - Val(TextBox47.Text)
        Else
            TextBox78.Text = 0
        End If


        ' The sign is flipped before the next two lines read TextBox53, in the same order as in
        ' Set_清單10.
        TextBox53.Text = Val(TextBox53.Text) * -1
        ' TextBox52 is this month's counterpart of TextBox47: current assets plus capital plus
        ' revenue, minus expenditure, plus the previous balance.
        TextBox52.Text = Val(TextBox90.Text) + Val(TextBox55.Text) + Val(TextBox54.Text) - Val(TextBox53.Text) + Val(TextBox51.Text)
        ' TextBox66 is month 11's revenue minus expenditure.
        TextBox66.Text = Val(TextBox54.Text) - Val(TextBox53.Text)

    End Sub

End Class
End Namespace
