' Fills the month-8 and month-9 grids of the 財務_決算表 form with a per-account summary, then works
' out that month's totals into text boxes. Each method first writes SQL fragments into shared
' fields: SQL2–SQL4 for the tax filter, PA31–PA33 for the date column, PA36 for the month and
' PA51–PA53 for the company filter. It then calls SQL_營運報表_查詢單月份清單, fills its DataSet through the
' shared da and closes the shared conn. A pass over the rows fills in missing amounts, picks one
' display amount per row and sums level-one amounts by category. Set_清單9 reads TextBox37, the
' month-8 total written by Set_清單8, so month 8 must be filled first.
Imports System.ComponentModel
Imports System.Data.SqlClient

Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單8()

        月8_dgv.DataSource = Nothing
        ' The grid is unbound first and the DataSet cleared, because Fill appends to an existing
        ' table and a repeated refresh would otherwise duplicate every row.
        ds8.Clear()
        月8_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自動變更欄位大小
        月8_dgv.ColumnHeadersHeight = 50

        月8_dgv.AllowUserToAddRows = False
        '**************************SQL指令


        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            ' If none of the three single-box combinations holds, for example when two boxes are
            ' ticked, SQL2–SQL4 are not assigned here and keep whatever they held from the
            ' previous call.
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            ' A NULL 含稅 counts as non-taxed, so rows never marked fall under this filter and not
            ' under the 含稅 = 1 one.
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If

        ' The month code for this grid; Set_清單9 sets "09" through the same shared field.
        PA36 = "08"

        If 計算基礎_ch.Text = "申請日期" Then
            ' Each fragment opens a parenthesis around the first seven characters of the chosen
            ' date column, repeated for the three table aliases _1, _2 and _3.
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If

        If 公司編號_cb.Text = "全部" Then
            ' "全部" means no company restriction, so the fragments stay empty.
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else
            PA51 = ""
            PA52 = ""
            PA53 = ""
            For i = 1 To 帳本數量
                If PA51 = "" Then
                    ' The first pass opens the group with the first ledger, and the OR line below
                    ' then adds it again. With 帳本數量 = 2 and ledgers A and B, PA51 becomes "AND (
                    ' …LIKE N'A' OR …LIKE N'A' OR …LIKE N'B' )". Doubling each quote keeps a value
                    ' inside its N'…' literal.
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

        SQL_營運報表_查詢單月份清單()

        da.Fill(ds8)
        月8_dgv.DataSource = ds8.Tables(0)
        ' Closes the shared connection once the rows are loaded into ds8.
        conn.Close()

        '**************************將SQL匯入清單

        月8_dgv.Columns(0).FillWeight = 20 '大小
        月8_dgv.Columns(1).Visible = False
        月8_dgv.Columns(2).Visible = False
        月8_dgv.Columns(3).Visible = False
        月8_dgv.Columns(4).Visible = False
        月8_dgv.Columns(5).Visible = False
        月8_dgv.Columns(6).Visible = False
        月8_dgv.Columns(7).Visible = False
        月8_dgv.Columns(8).Visible = False
        月8_dgv.Columns(9).FillWeight = 75  '大小

        月8_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月8_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight '靠右
        月8_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight '靠右
        月8_dgv.Columns(9).ReadOnly = True
        月8_dgv.PerformLayout()

        ' The totals are rebuilt by adding to Val of their current text, so they must start at "0"
        ' on every refresh or the old totals would carry over.
        TextBox36.Text = "0"
        TextBox37.Text = "0"
        TextBox38.Text = "0"
        TextBox39.Text = "0"
        TextBox40.Text = "0"
        TextBox69.Text = "0"
        TextBox93.Text = "0"

        ' AllowUserToAddRows is False, so Rows.Count covers data rows only. The blank new-row
        ' would have Nothing values, and ToString on those would throw.
        For i = 0 To 月8_dgv.Rows.Count - 1

            ' A database NULL arrives as DBNull, whose ToString is "", so missing amounts become 0
            ' here.
            If 月8_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then
                月8_dgv.Rows(i).Cells("主項金額").Value = 0
            End If
            If 月8_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then
                月8_dgv.Rows(i).Cells("子項金額").Value = 0
            End If
            If 月8_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then
                月8_dgv.Rows(i).Cells("細項金額").Value = 0
            End If

            ' Only level-1 rows keep 主項金額 and only level-2 rows keep 子項金額. A level-2 row with 主項
            ' 500, 子項 300 and 細項 100 ends with 主項 0 and 子項 300.
            If 月8_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then
                月8_dgv.Rows(i).Cells("主項金額").Value = 0
            End If
            If 月8_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then
                月8_dgv.Rows(i).Cells("子項金額").Value = 0
            End If

            ' 金額 takes the first of 主項, 子項 and 細項 that is not "0". That row from the example
            ' therefore shows 300. The test compares text, so only a value whose string is exactly
            ' "0" is skipped.
            If 月8_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月8_dgv.Rows(i).Cells("金額").Value = 月8_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月8_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月8_dgv.Rows(i).Cells("金額").Value = 月8_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月8_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月8_dgv.Rows(i).Cells("金額").Value = 月8_dgv.Rows(i).Cells("細項金額").Value
            Else
                月8_dgv.Rows(i).Cells("金額").Value = 0
            End If

            ' The 歲出合計 row's display amount is shown with its sign flipped.
            If 月8_dgv("第一階", i).Value.ToString = "歲出合計" Then
                月8_dgv("金額", i).Value = Val(月8_dgv.Rows(i).Cells("金額").Value) * -1
            End If

            If 月8_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then
                ' These sums use 主項金額, which is non-zero only on level-1 rows, and not the flipped
                ' 金額. The flip above therefore does not reach TextBox38.
                TextBox40.Text = Val(TextBox40.Text) + 月8_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月8_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox39.Text = Val(TextBox39.Text) + 月8_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月8_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox38.Text = Val(TextBox38.Text) + 月8_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月8_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox36.Text = Val(TextBox36.Text) + 月8_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月8_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox93.Text = Val(TextBox93.Text) + 月8_dgv.Rows(i).Cells("主項金額").Value
            End If

        Next

        ' When the brought-forward balance is positive, TextBox81 holds its difference from
        ' TextBox32, which is not set in this method; otherwise it is 0.
        If Val(TextBox36.Text) > 0 Then
            TextBox81.Text = Val(TextBox36.Text) - Val(TextBox32.Text)
        Else
            TextBox81.Text = 0
        End If

        ' The expenditure total is flipped after summing. If the 歲出合計 rows sum to -400, TextBox38
        ' becomes 400.
        TextBox38.Text = Val(TextBox38.Text) * -1

        ' With current assets 2000, capital 0, revenue 1000, TextBox38 at 400 and brought-forward
        ' 500, TextBox37 is 2000 + 0 + 1000 − 400 + 500 = 3100. TextBox69 is 1000 − 400 = 600.
        TextBox37.Text = Val(TextBox93.Text) + Val(TextBox40.Text) + Val(TextBox39.Text) - Val(TextBox38.Text) + Val(TextBox36.Text)
        TextBox69.Text = Val(TextBox39.Text) - Val(TextBox38.Text)

    End Sub

    ''' <summary>
    ''' Same steps as Set_清單8 for month "09", using 月9_dgv and ds9. Here TextBox45 is capital, 44
    ''' revenue, 43 expenditure, 41 brought-forward, 92 current assets, 42 the total and 68 revenue
    ''' minus expenditure.
    ''' </summary>
    Private Sub Set_清單9()
        月9_dgv.DataSource = Nothing
        ' Clearing ds9 keeps Fill from appending onto the previous month-9 rows.
        ds9.Clear()
        月9_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自動變更欄位大小
        月9_dgv.ColumnHeadersHeight = 50

        月9_dgv.AllowUserToAddRows = False
        '**************************SQL指令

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

        ' Only this month code and the target controls differ from the month-8 method.
        PA36 = "09"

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
            For i = 1 To 帳本數量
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

        SQL_營運報表_查詢單月份清單()

        ' The shared da is filled into ds9 and the connection is closed right after.
        da.Fill(ds9)
        月9_dgv.DataSource = ds9.Tables(0)
        conn.Close()

        '**************************將SQL匯入清單

        月9_dgv.Columns(0).FillWeight = 20 '大小
        月9_dgv.Columns(1).Visible = False
        月9_dgv.Columns(2).Visible = False
        月9_dgv.Columns(3).Visible = False
        月9_dgv.Columns(4).Visible = False
        月9_dgv.Columns(5).Visible = False
        月9_dgv.Columns(6).Visible = False
        月9_dgv.Columns(7).Visible = False
        月9_dgv.Columns(8).Visible = False
        月9_dgv.Columns(9).FillWeight = 75  '大小

        月9_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月9_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight '靠右
        月9_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight '靠右
        月9_dgv.Columns(9).ReadOnly = True
        月9_dgv.PerformLayout()

        ' Reset so that the Val-based sums below start from zero on each refresh.
        TextBox41.Text = "0"
        TextBox42.Text = "0"
        TextBox43.Text = "0"
        TextBox44.Text = "0"
        TextBox45.Text = "0"
        TextBox68.Text = "0"
        TextBox92.Text = "0"

        For i = 0 To 月9_dgv.Rows.Count - 1

            ' DBNull amounts become 0 so the text comparisons below see "0".
            If 月9_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then
                月9_dgv.Rows(i).Cells("主項金額").Value = 0
            End If
            If 月9_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then
                月9_dgv.Rows(i).Cells("子項金額").Value = 0
            End If
            If 月9_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then
                月9_dgv.Rows(i).Cells("細項金額").Value = 0
            End If

            If 月9_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then
                月9_dgv.Rows(i).Cells("主項金額").Value = 0
            End If
            If 月9_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then
                月9_dgv.Rows(i).Cells("子項金額").Value = 0
            End If

            If 月9_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月9_dgv.Rows(i).Cells("金額").Value = 月9_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月9_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月9_dgv.Rows(i).Cells("金額").Value = 月9_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月9_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月9_dgv.Rows(i).Cells("金額").Value = 月9_dgv.Rows(i).Cells("細項金額").Value
            Else
                月9_dgv.Rows(i).Cells("金額").Value = 0
            End If

            ' Only the displayed 金額 is flipped; the 主項金額 summed into TextBox43 is not.
            If 月9_dgv("第一階", i).Value.ToString = "歲出合計" Then
                月9_dgv("金額", i).Value = Val(月9_dgv.Rows(i).Cells("金額").Value) * -1
            End If

            If 月9_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then
                TextBox45.Text = Val(TextBox45.Text) + 月9_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月9_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox44.Text = Val(TextBox44.Text) + 月9_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月9_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox43.Text = Val(TextBox43.Text) + 月9_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月9_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox41.Text = Val(TextBox41.Text) + 月9_dgv.Rows(i).Cells("主項金額").Value
            End If

            If 月9_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox92.Text = Val(TextBox92.Text) + 月9_dgv.Rows(i).Cells("主項金額").Value
            End If

        Next

        ' TextBox37 holds the month-8 total from Set_清單8. If that total is 3100 and month 9 brings
        ' forward 3100, TextBox80 is 0. A brought-forward balance of zero or less gives 0.
        If Val(TextBox41.Text) > 0 Then
            TextBox80.Text = Val(TextBox41.Text) - Val(TextBox37.Text)
        Else
            TextBox80.Text = 0
        End If

        ' Flips the month-9 expenditure total before it is subtracted below.
        TextBox43.Text = Val(TextBox43.Text) * -1

        ' Same formula as TextBox37 for month 8: current assets + capital + revenue − flipped
        ' expenditure + brought-forward.
        TextBox42.Text = Val(TextBox92.Text) + Val(TextBox45.Text) + Val(TextBox44.Text) - Val(TextBox43.Text) + Val(TextBox41.Text)
        TextBox68.Text = Val(TextBox44.Text) - Val(TextBox43.Text)
    End Sub

End Class
End Namespace
