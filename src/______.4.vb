' Builds a ledger summary from database rows and shows it in one of two grids, then works out
' running totals in text boxes. Set_清單 sets the tax, date-prefix and company filter fields and
' calls SQL_營運報表_查詢清單. It runs between Set_DGV2開始, which resets 主表_dgv and opens conn, and
' Set_DGV2結束, which runs SQL1 and reshapes the rows. Set_清單1 does the same for 月1_dgv, using a
' seven-character date prefix instead of four, and does its own fill and post-processing. Both
' depend on form-level state (conn, cmd, da, ds, ds2, SQL2–SQL4, PA fields) being set in this
' order before the query call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.DataVisualization.Charting
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run before the query builder and Set_DGV2結束, because it detaches the grid and empties
    ''' ds2 so the next Fill does not append to old rows.
    ''' </summary>
    Private Sub Set_DGV2開始()
        '初始化主表DGV
        主表_dgv.DataSource = Nothing
        ' Clearing ds2 while the grid is still bound would refresh the grid needlessly, so
        ' DataSource is set to Nothing first.
        ds2.Clear()
        主表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        主表_dgv.ColumnHeadersHeight = 50
        主表_dgv.AllowUserToAddRows = False

        ' Only opens when closed, so a second call while conn is already open does not throw.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
    End Sub

    ''' <summary>
    ''' Runs whatever SQL1 holds on the connection opened by Set_DGV2開始, binds the first result
    ''' table, then reshapes each row in place and totals the 資本, 歲入合計 and 歲出合計 groups.
    ''' </summary>
    Private Sub Set_DGV2結束()
        cmd.Connection = conn
        cmd.CommandText = SQL1
        da.SelectCommand = cmd
        da.Fill(ds2)
        主表_dgv.DataSource = ds2.Tables(0)

        ' Closed right after Fill; the remaining work only touches the bound DataTable, not the
        ' database.
        conn.Close()

        主表_dgv.Columns(0).FillWeight = 28
        主表_dgv.Columns(1).Visible = False
        主表_dgv.Columns(2).Visible = False
        主表_dgv.Columns(3).FillWeight = 80
        主表_dgv.Columns(4).FillWeight = 90
        主表_dgv.Columns(5).FillWeight = 132
        主表_dgv.Columns(6).FillWeight = 80
        主表_dgv.Columns(7).FillWeight = 80
        主表_dgv.Columns(8).FillWeight = 80

        主表_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        主表_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        主表_dgv.Columns(8).DefaultCellStyle.Format = "#,##0"

        主表_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        主表_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        主表_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        主表_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        主表_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        主表_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        主表_dgv.Columns(0).ReadOnly = True
        主表_dgv.Columns(1).ReadOnly = True
        主表_dgv.Columns(2).ReadOnly = True
        主表_dgv.Columns(3).ReadOnly = True
        主表_dgv.Columns(4).ReadOnly = True
        主表_dgv.Columns(5).ReadOnly = True
        主表_dgv.Columns(6).ReadOnly = True
        主表_dgv.Columns(7).ReadOnly = True
        主表_dgv.Columns(8).ReadOnly = True
        主表_dgv.PerformLayout()

        ' Totals start from "0" text because the loop adds to Val of the current box text.
        TextBox61.Text = "0" '資本
        TextBox62.Text = "0" '歲入合計
        TextBox63.Text = "0" '歲出合計
        TextBox64.Text = "0" '剩餘

        ' DBNull.ToString returns an empty string, so the first three checks turn database nulls
        ' into 0 before any arithmetic or Val call.
        For i = 0 To 主表_dgv.Rows.Count - 1
            If 主表_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then 主表_dgv.Rows(i).Cells("主項金額").Value = 0
            If 主表_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then 主表_dgv.Rows(i).Cells("子項金額").Value = 0
            If 主表_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then 主表_dgv.Rows(i).Cells("細項金額").Value = 0

            '因為 第一階 要重複看到，所以不要讓金額重複累計
            If 主表_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then 主表_dgv.Rows(i).Cells("主項金額").Value = 0
            ' Each amount column keeps its value only on rows of its own level, so a level-1 total
            ' repeated on child rows is counted once.
            If 主表_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then 主表_dgv.Rows(i).Cells("子項金額").Value = 0

            If 主表_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then 主表_dgv.Rows(i).Cells("子項").Value = ""
            If 主表_dgv.Rows(i).Cells("層級").Value.ToString <> "3" Then 主表_dgv.Rows(i).Cells("子細項").Value = ""

            ' Carry-over rows are kept for display but all three amounts are zeroed, so they add
            ' nothing to the totals below.
            If 主表_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then
                主表_dgv.Rows(i).Cells("主項金額").Value = 0
                主表_dgv.Rows(i).Cells("子項金額").Value = 0
                主表_dgv.Rows(i).Cells("細項金額").Value = 0
            End If


            ' Row 0 has no predecessor. From row 1 on, a label equal to the one above is blanked,
            ' which makes grouped rows show their heading once.
            If i = 0 Then
            Else

                If 主表_dgv.Rows(i).Cells("第一階").Value.ToString = 主表_dgv.Rows(i - 1).Cells("第一階").Value.ToString Then
                    主表_dgv.Rows(i).Cells("主項").Value = ""
                End If

                If 主表_dgv.Rows(i).Cells("第二階").Value.ToString = 主表_dgv.Rows(i - 1).Cells("第二階").Value.ToString Then
                    主表_dgv.Rows(i).Cells("子項").Value = ""
                End If

            End If

            ' Expense amounts are sign-flipped before the totals step, so TextBox63 sums the
            ' flipped values. For example, a raw -300 becomes 300 here.
            If 主表_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then
                主表_dgv.Item("主項金額", i).Value = Val(主表_dgv.Rows(i).Cells("主項金額").Value) * -1
                主表_dgv.Item("子項金額", i).Value = Val(主表_dgv.Rows(i).Cells("子項金額").Value) * -1
                主表_dgv.Item("細項金額", i).Value = Val(主表_dgv.Rows(i).Cells("細項金額").Value) * -1
            End If


            ' Only 主項金額 is summed, and the level rule above has already zeroed it on rows whose
            ' level is not 1.
            If 主表_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then
                TextBox61.Text = Val(TextBox61.Text) + 主表_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 主表_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox62.Text = Val(TextBox62.Text) + 主表_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 主表_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox63.Text = Val(TextBox63.Text) + 主表_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 主表_dgv.Item("子項", i).Value.ToString.Length >= 7 Then
                ' Only strips when the first four characters are numeric and the value is at
                ' least seven characters long. For example, "1101 - 現金"
                ' becomes "現金", since "1101 - " is seven characters.
                If IsNumeric(主表_dgv.Item("子項", i).Value.ToString.Substring(0, 4)) Then 主表_dgv.Item("子項", i).Value = 主表_dgv.Item("子項", i).Value.ToString.Substring(7)
            End If

            If 主表_dgv.Item("子細項", i).Value.ToString.Length >= 7 Then
                If IsNumeric(主表_dgv.Item("子細項", i).Value.ToString.Substring(0, 4)) Then 主表_dgv.Item("子細項", i).Value = 主表_dgv.Item("子細項", i).Value.ToString.Substring(7)
            End If

        Next

        ' With 歲入 500 and flipped 歲出 300, 剩餘 is 500 - 300 = 200.
        TextBox64.Text = Val(TextBox62.Text) - Val(TextBox63.Text)


    End Sub

    ''' <summary>
    ''' Sets the filter fragments that SQL_營運報表_查詢清單 reads, between the grid reset and the
    ''' fill/format step.
    ''' </summary>
    Private Sub Set_清單()
        Call Set_DGV2開始()

        ' Only these three exact checkbox combinations assign SQL2–SQL4. Any other combination,
        ' such as two boxes ticked, leaves the previous fragments unchanged.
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

        ' Compares on the first four characters of either the entry date or the approval date. The
        ' alias suffix _1, _2 or _3 matches SQL2–SQL4.
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,4) "
            PA32 = " (LEFT(公帳流水帳_2.日期,4) "
            PA33 = " (LEFT(公帳流水帳_3.日期,4) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,4) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,4) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,4) "
        End If


        ' Both branches start from empty strings. With "全部" no company condition is added.
        If 公司編號_cb.Text = "全部" Then
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""

            ' Indexing starts at 1 and runs to 帳本數量, so 帳本內容 is read from element 1 on.
            For i = 1 To 帳本數量
                If PA51 = "" Then
                    ' The opening "AND (" is written once, holding the first company value. The
                    ' line below then adds that same value again as an OR term, which leaves the
                    ' OR result unchanged.
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                End If

                ' Single quotes are doubled so a value like O'B stays inside the N'...' literal.
                ' With values A and B this gives "AND ( …LIKE N'A' OR …LIKE N'A'  OR …LIKE N'B'
                ' )".
                PA51 = PA51 & " OR " & " 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 = PA52 & " OR " & " 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 = PA53 & " OR " & " 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next

            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"

        End If
        ' The PA and SQL2–SQL4 fields must be assigned before this call.
        Call SQL_營運報表_查詢清單()

        '設定標題
        Call Set_DGV2結束()

    End Sub

    ''' <summary>
    ''' Fills 月1_dgv and derives a single 金額 column per row, then computes capital change, income,
    ''' expense, carry-over, month result and balance.
    ''' </summary>
    Private Sub Set_清單1()
        月1_dgv.DataSource = Nothing
        ' Unlike Set_清單, this path does not call Set_DGV2開始 or Set_DGV2結束, so the reset and Fill
        ' are done inline against ds.
        ds.Clear()
        月1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月1_dgv.ColumnHeadersHeight = 50
        月1_dgv.AllowUserToAddRows = False


        ' Same three-combination rule as Set_清單. Other checkbox states keep the previous
        ' fragments.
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

        PA36 = "01"

        ' Seven-character prefix instead of four, so matching is on a longer date prefix than the
        ' list view uses.
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If


        If 公司編號_cb.Text = "全部" Then
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""

            ' Same OR-chain construction as in Set_清單, giving the same first-value repetition.
            For i = 1 To 帳本數量
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                End If

                PA51 = PA51 & " OR " & " 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 = PA52 & " OR " & " 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 = PA53 & " OR " & " 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next

            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"

        End If
        Call SQL_營運報表_查詢單月份清單()
        ' Fill uses whatever SelectCommand da already holds.
        da.Fill(ds)
        月1_dgv.DataSource = ds.Tables(0)

        conn.Close()

        月1_dgv.Columns(0).FillWeight = 20
        月1_dgv.Columns(1).Visible = False
        月1_dgv.Columns(2).Visible = False
        月1_dgv.Columns(3).Visible = False
        月1_dgv.Columns(4).Visible = False
        月1_dgv.Columns(5).Visible = False
        月1_dgv.Columns(6).Visible = False
        月1_dgv.Columns(7).Visible = False
        月1_dgv.Columns(8).Visible = False
        月1_dgv.Columns(9).FillWeight = 75

        月1_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"

        月1_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月1_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        月1_dgv.Columns(9).ReadOnly = True
        月1_dgv.PerformLayout()


        ' Every total box is reset to "0" because the loop adds onto Val of the existing text.
        TextBox1.Text = "0" '資本變動
        TextBox2.Text = "0" '歲入
        TextBox3.Text = "0" '歲出
        TextBox4.Text = "0" '剩餘
        TextBox30.Text = "0" '上個月剩餘
        TextBox76.Text = "0" '本月實現餘絀
        TextBox100.Text = "0" '本月底剩餘

        ' Nulls become 0 and the level rule zeroes the upper amounts, so the chain below can pick
        ' the first non-zero amount.
        For i = 0 To 月1_dgv.Rows.Count - 1
            If 月1_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then 月1_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月1_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then 月1_dgv.Rows(i).Cells("子項金額").Value = 0
            If 月1_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then 月1_dgv.Rows(i).Cells("細項金額").Value = 0

            '因為 第一階 要重複看到，所以不要讓金額重複累計
            If 月1_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then 月1_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月1_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then 月1_dgv.Rows(i).Cells("子項金額").Value = 0

            ' Picks the first amount whose text is not exactly "0". For example, a level-2 row
            ' with 主項金額 0 and 子項金額 1200 gets 金額 = 1200.
            If 月1_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月1_dgv.Rows(i).Cells("金額").Value = 月1_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月1_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月1_dgv.Rows(i).Cells("金額").Value = 月1_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月1_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月1_dgv.Rows(i).Cells("金額").Value = 月1_dgv.Rows(i).Cells("細項金額").Value
            Else
                月1_dgv.Rows(i).Cells("金額").Value = 0
            End If


            ' Only the displayed 金額 is flipped here. The totals below read 主項金額, which is
            ' unaffected.
            If 月1_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then
                月1_dgv.Item("金額", i).Value = Val(月1_dgv.Rows(i).Cells("金額").Value) * -1
            End If

            ' As in the list view, only level-1 主項金額 values reach these totals.
            If 月1_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then
                TextBox1.Text = Val(TextBox1.Text) + 月1_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月1_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox2.Text = Val(TextBox2.Text) + 月1_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月1_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox3.Text = Val(TextBox3.Text) + 月1_dgv.Rows(i).Cells("主項金額").Value
            End If

            ' Carry-over rows are not zeroed in this method, so their amount feeds TextBox30.
            If 月1_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox30.Text = Val(TextBox30.Text) + 月1_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月1_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox100.Text = Val(TextBox100.Text) + 月1_dgv.Rows(i).Cells("主項金額").Value
            End If

        Next


        ' The expense total is flipped once after the loop, because 主項金額 was never negated here.
        TextBox3.Text = Val(TextBox3.Text) * -1


        ' With TextBox100 = 1000, TextBox30 = 200, TextBox1 = 50, TextBox2 = 500 and raw 歲出 sum
        ' 300 (so TextBox3 = -300), this gives 1000 + 200 + 50 + 500 - (-300) = 2050, and
        ' TextBox76 gives 500 - (-300) = 800.
        TextBox4.Text = Val(TextBox100.Text) + Val(TextBox30.Text) + Val(TextBox1.Text) + Val(TextBox2.Text) - Val(TextBox3.Text)
        TextBox76.Text = Val(TextBox2.Text) - Val(TextBox3.Text)

    End Sub

End Class
End Namespace
