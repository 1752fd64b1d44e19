' Two form methods load the month 06 and month 07 rows of an operating report into their own grids
' and then compute summary totals into text boxes. Each method writes shared SQL fragment fields
' (tax filter, date column, month, company filter) before calling SQL_營運報表_查詢單月份清單, fills a
' dataset through the shared adapter, and closes the shared connection. Set_清單7 reads TextBox24,
' which Set_清單6 fills, so the month 06 method must run first for month 07's difference box to be
' right.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the month 06 grid, derives a single display amount per row, and sums the first-tier
    ''' totals into TextBox21–25, 71, 83 and 95.
    ''' </summary>
    Private Sub Set_清單6()

        月6_dgv.DataSource = Nothing
        ' The dataset is cleared and unbound first so a reload replaces the rows instead of
        ' appending to the previous query's rows.
        ds6.Clear()
        月6_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月6_dgv.ColumnHeadersHeight = 50
        月6_dgv.AllowUserToAddRows = False

        '含稅 非稅判斷
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            ' Only the three exact checkbox combinations are handled. Any other mix, such as two
            ' boxes ticked, matches no branch, and SQL2–SQL4 keep whatever filter the last call
            ' left.
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            ' Untaxed includes NULL so rows whose tax flag was never set are not dropped by the
            ' equality test.
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If

        ' PA36 is the two-digit month this method reports on, one of the shared fields assigned
        ' before the query routine runs.
        PA36 = "06"
        If 計算基礎_ch.Text = "申請日期" Then
            ' Each fragment opens a parenthesis and takes the first seven characters of the chosen
            ' date column. The closing side of the comparison is not built here.
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If

        '公司編號判斷
        If 公司編號_cb.Text = "全部" Then
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            ' Each fragment becomes "AND ( col LIKE N'a' OR col LIKE N'a' OR col LIKE N'b' ... )".
            ' The first entry appears twice because the opening clause and the OR chain both add
            ' it. With entries A and B, PA51 ends as AND ( …LIKE N'A' OR …LIKE N'A' OR …LIKE N'B'
            ' ). Single quotes are doubled to keep the literal closed.
            PA51 = ""
            PA52 = ""
            PA53 = ""
            ' 帳本數量 and 帳本內容 are read from index 1 upward, so the entries are expected at positions
            ' 1 through 帳本數量.
            For i As Integer = 1 To 帳本數量
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"
        End If

        ' The fragments above must already be set here, since the query is built after this point
        ' and the adapter da is filled right after.
        SQL_營運報表_查詢單月份清單()

        ' The connection is closed only after Fill returns, so an exception in the query routine
        ' or in Fill leaves it open.
        da.Fill(ds6)
        月6_dgv.DataSource = ds6.Tables(0)
        conn.Close()
        月6_dgv.Columns(0).FillWeight = 20
        月6_dgv.Columns(1).Visible = False
        月6_dgv.Columns(2).Visible = False
        月6_dgv.Columns(3).Visible = False
        月6_dgv.Columns(4).Visible = False
        月6_dgv.Columns(5).Visible = False
        月6_dgv.Columns(6).Visible = False
        月6_dgv.Columns(7).Visible = False
        月6_dgv.Columns(8).Visible = False
        月6_dgv.Columns(9).FillWeight = 75
        月6_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月6_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月6_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        月6_dgv.Columns(9).ReadOnly = True
        月6_dgv.PerformLayout()

        ' Totals are reset to "0" because the loop adds into the existing text with Val.
        TextBox21.Text = "0"
        TextBox22.Text = "0"
        TextBox23.Text = "0"
        TextBox24.Text = "0"
        TextBox25.Text = "0"
        TextBox71.Text = "0"
        TextBox95.Text = "0"
        ' Blank amounts become 0 first so the later "0" string comparisons and additions see a
        ' number.
        For j As Integer = 0 To 月6_dgv.Rows.Count - 1
            If 月6_dgv.Rows.Item(j).Cells("主項金額").Value.ToString = "" Then
                月6_dgv.Rows.Item(j).Cells("主項金額").Value = 0
            End If
            If 月6_dgv.Rows.Item(j).Cells("子項金額").Value.ToString = "" Then
                月6_dgv.Rows.Item(j).Cells("子項金額").Value = 0
            End If
            If 月6_dgv.Rows.Item(j).Cells("細項金額").Value.ToString = "" Then
                月6_dgv.Rows.Item(j).Cells("細項金額").Value = 0
            End If

            ' Main amount counts only on level-1 rows and sub amount only on level-2 rows, so a
            ' parent's total is not repeated on its children.
            If 月6_dgv.Rows.Item(j).Cells("層級").Value.ToString <> "1" Then
                月6_dgv.Rows.Item(j).Cells("主項金額").Value = 0
            End If

            If 月6_dgv.Rows.Item(j).Cells("層級").Value.ToString <> "2" Then
                月6_dgv.Rows.Item(j).Cells("子項金額").Value = 0
            End If
            ' 金額 takes the first nonzero of main, sub and detail. A level-2 row with main 500, sub
            ' 300 and detail 100 has main zeroed above, so 金額 becomes 300.
            If 月6_dgv.Rows.Item(j).Cells("主項金額").Value.ToString <> "0" Then
                月6_dgv.Rows.Item(j).Cells("金額").Value = 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            ElseIf 月6_dgv.Rows.Item(j).Cells("子項金額").Value.ToString <> "0" Then
                月6_dgv.Rows.Item(j).Cells("金額").Value = 月6_dgv.Rows.Item(j).Cells("子項金額").Value
            ElseIf 月6_dgv.Rows.Item(j).Cells("細項金額").Value.ToString <> "0" Then
                月6_dgv.Rows.Item(j).Cells("金額").Value = 月6_dgv.Rows.Item(j).Cells("細項金額").Value
            Else
                月6_dgv.Rows.Item(j).Cells("金額").Value = 0
            End If

            ' Expenditure rows are sign-flipped only in the displayed 金額 cell. The totals below
            ' still sum the unflipped 主項金額.
            If 月6_dgv.Item("第一階", j).Value.ToString = "歲出合計" Then
                月6_dgv.Item("金額", j).Value = Val(月6_dgv.Rows.Item(j).Cells("金額").Value) * -1
            End If

            ' Totals use 主項金額, which is already zero on non-level-1 rows, so only level-1 rows
            ' with these first-tier labels contribute.
            If 月6_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "資本" Then
                TextBox21.Text = Val(TextBox21.Text) + 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月6_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox22.Text = Val(TextBox22.Text) + 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月6_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox23.Text = Val(TextBox23.Text) + 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月6_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox25.Text = Val(TextBox25.Text) + 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月6_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox95.Text = Val(TextBox95.Text) + 月6_dgv.Rows.Item(j).Cells("主項金額").Value
            End If
        Next

        ' The change from TextBox20 is reported only when this month's previous balance is
        ' positive. Otherwise it shows 0.
        If Val(TextBox25.Text) > 0 Then
            TextBox83.Text = Val(TextBox25.Text) - Val(TextBox20.Text)
        Else
            TextBox83.Text = 0
        End If

        TextBox23.Text = Val(TextBox23.Text) * -1
        ' TextBox24 = current assets + capital + revenue − expenditure + previous balance. For
        ' example, 1000 + 200 + 500 − 300 + 100 = 1500. Set_清單7 reads this value as its comparison
        ' base.
        TextBox24.Text = Val(TextBox95.Text) + Val(TextBox21.Text) + Val(TextBox22.Text) - Val(TextBox23.Text) + Val(TextBox25.Text)

        ' TextBox71 is revenue minus the already-negated expenditure total.
        TextBox71.Text = Val(TextBox22.Text) - Val(TextBox23.Text)

    End Sub

    ''' <summary>
    ''' Same flow as Set_清單6 for month 07, but the text boxes map to the categories in a different
    ''' order.
    ''' </summary>
    Private Sub Set_清單7()

        月7_dgv.DataSource = Nothing
        ' Month 07 uses its own dataset and grid, so the month 06 results stay bound while this
        ' one reloads.
        ds7.Clear()
        月7_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月7_dgv.ColumnHeadersHeight = 50
        月7_dgv.AllowUserToAddRows = False

        '含稅 非稅判斷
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


        ' Only this month code differs from the month 06 query setup.
        PA36 = "07"
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If

        '公司編號判斷
        If 公司編號_cb.Text = "全部" Then
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""
            ' This builds the same duplicated-first-entry OR chain as in Set_清單6, with the same
            ' quote doubling.
            For i As Integer = 1 To 帳本數量
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"
        End If

        ' The shared adapter and connection are reused, so this must not overlap a month 06 load.
        SQL_營運報表_查詢單月份清單()

        da.Fill(ds7)
        月7_dgv.DataSource = ds7.Tables(0)
        conn.Close()
        月7_dgv.Columns(0).FillWeight = 20
        月7_dgv.Columns(1).Visible = False
        月7_dgv.Columns(2).Visible = False
        月7_dgv.Columns(3).Visible = False
        月7_dgv.Columns(4).Visible = False
        月7_dgv.Columns(5).Visible = False
        月7_dgv.Columns(6).Visible = False
        月7_dgv.Columns(7).Visible = False
        月7_dgv.Columns(8).Visible = False
        月7_dgv.Columns(9).FillWeight = 75
        月7_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月7_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月7_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        月7_dgv.Columns(9).ReadOnly = True
        月7_dgv.PerformLayout()

        ' Here TextBox31 holds the previous balance, 33 expenditure, 34 revenue and 35 capital,
        ' unlike month 06's 25/23/22/21, so edits must keep this mapping.
        TextBox31.Text = "0"
        TextBox32.Text = "0"
        TextBox33.Text = "0"
        TextBox34.Text = "0"
        TextBox35.Text = "0"
        TextBox70.Text = "0"
        TextBox94.Text = "0"
        For j As Integer = 0 To 月7_dgv.Rows.Count - 1
            If 月7_dgv.Rows.Item(j).Cells("主項金額").Value.ToString = "" Then
                月7_dgv.Rows.Item(j).Cells("主項金額").Value = 0
            End If
            If 月7_dgv.Rows.Item(j).Cells("子項金額").Value.ToString = "" Then
                月7_dgv.Rows.Item(j).Cells("子項金額").Value = 0
            End If
            If 月7_dgv.Rows.Item(j).Cells("細項金額").Value.ToString = "" Then
                月7_dgv.Rows.Item(j).Cells("細項金額").Value = 0
            End If

            ' Level rules and the first-nonzero 金額 choice match month 06 exactly.
            If 月7_dgv.Rows.Item(j).Cells("層級").Value.ToString <> "1" Then
                月7_dgv.Rows.Item(j).Cells("主項金額").Value = 0
            End If

            If 月7_dgv.Rows.Item(j).Cells("層級").Value.ToString <> "2" Then
                月7_dgv.Rows.Item(j).Cells("子項金額").Value = 0
            End If
            If 月7_dgv.Rows.Item(j).Cells("主項金額").Value.ToString <> "0" Then
                月7_dgv.Rows.Item(j).Cells("金額").Value = 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            ElseIf 月7_dgv.Rows.Item(j).Cells("子項金額").Value.ToString <> "0" Then
                月7_dgv.Rows.Item(j).Cells("金額").Value = 月7_dgv.Rows.Item(j).Cells("子項金額").Value
            ElseIf 月7_dgv.Rows.Item(j).Cells("細項金額").Value.ToString <> "0" Then
                月7_dgv.Rows.Item(j).Cells("金額").Value = 月7_dgv.Rows.Item(j).Cells("細項金額").Value
            Else
                月7_dgv.Rows.Item(j).Cells("金額").Value = 0
            End If

            If 月7_dgv.Item("第一階", j).Value.ToString = "歲出合計" Then
                月7_dgv.Item("金額", j).Value = Val(月7_dgv.Rows.Item(j).Cells("金額").Value) * -1
            End If

            If 月7_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "資本" Then
                TextBox35.Text = Val(TextBox35.Text) + 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月7_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox34.Text = Val(TextBox34.Text) + 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月7_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox33.Text = Val(TextBox33.Text) + 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月7_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox31.Text = Val(TextBox31.Text) + 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            End If

            If 月7_dgv.Rows.Item(j).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox94.Text = Val(TextBox94.Text) + 月7_dgv.Rows.Item(j).Cells("主項金額").Value
            End If
        Next

        ' TextBox24 is month 06's computed balance, so this difference compares month 07's
        ' previous balance against it.
        If Val(TextBox31.Text) > 0 Then
            TextBox82.Text = Val(TextBox31.Text) - Val(TextBox24.Text)
        Else
            TextBox82.Text = 0
        End If

        TextBox33.Text = Val(TextBox33.Text) * -1
        ' TextBox32 uses the same formula as TextBox24, built from this month's boxes.
        TextBox32.Text = Val(TextBox94.Text) + Val(TextBox35.Text) + Val(TextBox34.Text) - Val(TextBox33.Text) + Val(TextBox31.Text)

        ' TextBox70 is month 07's revenue minus expenditure.
        TextBox70.Text = Val(TextBox34.Text) - Val(TextBox33.Text)

    End Sub

End Class
End Namespace
