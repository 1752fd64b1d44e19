' Loads the month-4 and month-5 rows of an operating report into two grids and derives each
' month's headline totals into text boxes. Each method first writes the shared filter fields
' (SQL2–SQL4 for tax, PA31–PA33 for the date expression, PA36 for the month, PA51–PA53 for the
' company), then calls SQL_營運報表_查詢單月份清單 and fills its dataset through da. The rows are normalised
' so each shows one amount, and level-1 amounts are summed by first-tier label. Set_清單5 reads
' TextBox16, which Set_清單4 writes, so the month-4 load must run first.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes 月4_dgv and the month-4 boxes TextBox13–16, 27, 73, 85 and 97, and reads TextBox12
    ''' for the carried-in balance comparison.
    ''' </summary>
    Private Sub Set_清單4()
        月4_dgv.DataSource = Nothing
        ' Unbinding and clearing first means a repeated call replaces the previous rows instead of
        ' filling on top of them.
        ds4.Clear()
        月4_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自動調整欄頭高度
        月4_dgv.ColumnHeadersHeight = 50  '欄頭高度
        月4_dgv.AllowUserToAddRows = False
        ' Only these three exact checkbox combinations set the tax filter; any other combination,
        ' such as two boxes ticked, leaves SQL2–SQL4 as an earlier call set them. The non-tax case
        ' also counts rows whose 含稅 is NULL.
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
        ' Set_清單5 differs from this method mainly in this month value and in the grid and boxes it
        ' fills.
        PA36 = "04"
        ' Chooses which date the month match uses: the ledger entry's own date or the control
        ' table's review date. LEFT(...,7) keeps the first seven characters of that column.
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
            ' Builds an OR list over entries 1 to 帳本數量 of 帳本內容. Trace for entries A and B: the
            ' first pass opens "AND ( ... LIKE N'A'" and also appends " OR ... LIKE N'A' ". The
            ' second pass appends " OR ... LIKE N'B' ", and the parenthesis is closed after the
            ' loop. If 帳本數量 is 0, the loop never runs and PA51–PA53 become just " )".
            For i = 1 To 帳本數量
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & 帳本內容(i) & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & 帳本內容(i) & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & 帳本內容(i) & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & 帳本內容(i) & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & 帳本內容(i) & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & 帳本內容(i) & "' "
            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"
        End If
        ' The query builder reads the fields set above. da.Fill then loads the result into ds4,
        ' and the grid binds to its first table.
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds4)
        月4_dgv.DataSource = ds4.Tables(0)
        ' The connection is closed once the data sits in ds4; everything below works on the bound
        ' in-memory rows.
        conn.Close()

        月4_dgv.Columns(0).FillWeight = 20
        月4_dgv.Columns(1).Visible = False
        月4_dgv.Columns(2).Visible = False
        月4_dgv.Columns(3).Visible = False
        月4_dgv.Columns(4).Visible = False
        月4_dgv.Columns(5).Visible = False
        月4_dgv.Columns(6).Visible = False
        月4_dgv.Columns(7).Visible = False
        月4_dgv.Columns(8).Visible = False
        月4_dgv.Columns(9).FillWeight = 75
        月4_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月4_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight '對齊方式
        月4_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight '對齊方式
        月4_dgv.Columns(9).ReadOnly = True
        月4_dgv.PerformLayout()

        ' The totals are reset here because the row loop adds onto the current box values.
        TextBox13.Text = "0"
        TextBox14.Text = "0"
        TextBox15.Text = "0"
        TextBox16.Text = "0"
        TextBox27.Text = "0"
        TextBox73.Text = "0"
        TextBox97.Text = "0"

        ' Database NULLs arrive as DBNull, whose ToString is "". Blank amount cells are therefore
        ' set to 0 before any comparison or addition.
        For i = 0 To 月4_dgv.Rows.Count - 1
            If 月4_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then 月4_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月4_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then 月4_dgv.Rows(i).Cells("子項金額").Value = 0
            If 月4_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then 月4_dgv.Rows(i).Cells("細項金額").Value = 0

            ' Keeps 主項金額 only on level-1 rows and 子項金額 only on level-2 rows, so the category sums
            ' below count only level-1 rows.
            If 月4_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then 月4_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月4_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then 月4_dgv.Rows(i).Cells("子項金額").Value = 0

            ' 金額 takes the first non-zero of the 主項, 子項 and 細項 amounts. For example, a level-2 row
            ' with 主項 500, 子項 120 and 細項 30 had its 主項 zeroed above, so its 金額 becomes 120. A row
            ' at any other level shows its 細項 amount.
            If 月4_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月4_dgv.Rows(i).Cells("金額").Value = 月4_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月4_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月4_dgv.Rows(i).Cells("金額").Value = 月4_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月4_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月4_dgv.Rows(i).Cells("金額").Value = 月4_dgv.Rows(i).Cells("細項金額").Value
            Else
                月4_dgv.Rows(i).Cells("金額").Value = 0
            End If
            ' Only the displayed 金額 of 歲出合計 rows is negated. 主項金額 keeps the queried sign, and that
            ' is the value the totals add up.
            If 月4_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then 月4_dgv.Item("金額", i).Value = Val(月4_dgv.Rows(i).Cells("金額").Value) * -1

            ' Adds level-1 主項金額 per first-tier label, so a label on several rows is summed. Rows
            ' matching none of the five labels add to no box.
            If 月4_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then TextBox13.Text = Val(TextBox13.Text) + 月4_dgv.Rows(i).Cells("主項金額").Value
            If 月4_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then TextBox14.Text = Val(TextBox14.Text) + 月4_dgv.Rows(i).Cells("主項金額").Value
            If 月4_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then TextBox15.Text = Val(TextBox15.Text) + 月4_dgv.Rows(i).Cells("主項金額").Value
            If 月4_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then TextBox27.Text = Val(TextBox27.Text) + 月4_dgv.Rows(i).Cells("主項金額").Value
            If 月4_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then TextBox97.Text = Val(TextBox97.Text) + 月4_dgv.Rows(i).Cells("主項金額").Value

        Next

        ' Compares this month's carried-in balance with TextBox12, which this method does not set.
        ' When that balance is zero or negative, the box shows 0.
        If Val(TextBox27.Text) > 0 Then
            TextBox85.Text = Val(TextBox27.Text) - Val(TextBox12.Text)
        Else
            TextBox85.Text = 0
        End If

        ' The expense total is negated after summing, and the two results below subtract it.
        ' Worked example: 流動資產 100, 上月結存 50, 資本 0, 歲入合計 200 and 歲出合計 summed as -300 give TextBox15
        ' = 300. TextBox16 = 100+50+0+200-300 = 50, and TextBox73 = 200-300 = -100.
        TextBox15.Text = Val(TextBox15.Text) * -1
        TextBox16.Text = Val(TextBox97.Text) + Val(TextBox27.Text) + Val(TextBox13.Text) + Val(TextBox14.Text) - Val(TextBox15.Text)
        TextBox73.Text = Val(TextBox14.Text) - Val(TextBox15.Text)

    End Sub
    ''' <summary>
    ''' Same steps as Set_清單4 for month 5, filling 月5_dgv and the boxes TextBox17–20, 26, 72, 84 and
    ''' 96.
    ''' </summary>
    Private Sub Set_清單5()
        月5_dgv.DataSource = Nothing
        ds5.Clear()
        月5_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自動調整欄頭高度
        月5_dgv.ColumnHeadersHeight = 50  '欄頭高度
        月5_dgv.AllowUserToAddRows = False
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
        ' "05" selects month 5 for the shared query builder.
        PA36 = "05"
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
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & 帳本內容(i) & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & 帳本內容(i) & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & 帳本內容(i) & "'"
                End If
                PA51 = PA51 & " OR  公帳控制表_1.公司編號 LIKE N'" & 帳本內容(i) & "' "
                PA52 = PA52 & " OR  公帳控制表_2.公司編號 LIKE N'" & 帳本內容(i) & "' "
                PA53 = PA53 & " OR  公帳控制表_3.公司編號 LIKE N'" & 帳本內容(i) & "' "
            Next
            PA51 = PA51 & " )"
            PA52 = PA52 & " )"
            PA53 = PA53 & " )"
        End If
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds5)
        月5_dgv.DataSource = ds5.Tables(0)
        conn.Close()

        月5_dgv.Columns(0).FillWeight = 20
        月5_dgv.Columns(1).Visible = False
        月5_dgv.Columns(2).Visible = False
        月5_dgv.Columns(3).Visible = False
        月5_dgv.Columns(4).Visible = False
        月5_dgv.Columns(5).Visible = False
        月5_dgv.Columns(6).Visible = False
        月5_dgv.Columns(7).Visible = False
        月5_dgv.Columns(8).Visible = False
        月5_dgv.Columns(9).FillWeight = 75
        月5_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月5_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight '對齊方式
        月5_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight '對齊方式
        月5_dgv.Columns(9).ReadOnly = True
        月5_dgv.PerformLayout()

        TextBox17.Text = "0"
        TextBox18.Text = "0"
        TextBox19.Text = "0"
        TextBox20.Text = "0"
        TextBox26.Text = "0"
        TextBox72.Text = "0"
        TextBox96.Text = "0"

        ' Same normalisation as the month-4 loop: blanks become 0, and each amount is kept only at
        ' its own level. 金額 comes from the first non-zero amount, and level-1 主項金額 is summed by
        ' first-tier label.
        For i = 0 To 月5_dgv.Rows.Count - 1
            If 月5_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then 月5_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月5_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then 月5_dgv.Rows(i).Cells("子項金額").Value = 0
            If 月5_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then 月5_dgv.Rows(i).Cells("細項金額").Value = 0

            If 月5_dgv.Rows(i).Cells("層級").Value.ToString <> "1" Then 月5_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月5_dgv.Rows(i).Cells("層級").Value.ToString <> "2" Then 月5_dgv.Rows(i).Cells("子項金額").Value = 0

            If 月5_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月5_dgv.Rows(i).Cells("金額").Value = 月5_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月5_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月5_dgv.Rows(i).Cells("金額").Value = 月5_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月5_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月5_dgv.Rows(i).Cells("金額").Value = 月5_dgv.Rows(i).Cells("細項金額").Value
            Else
                月5_dgv.Rows(i).Cells("金額").Value = 0
            End If
            If 月5_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then 月5_dgv.Item("金額", i).Value = Val(月5_dgv.Rows(i).Cells("金額").Value) * -1

            If 月5_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then TextBox17.Text = Val(TextBox17.Text) + 月5_dgv.Rows(i).Cells("主項金額").Value
            If 月5_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then TextBox18.Text = Val(TextBox18.Text) + 月5_dgv.Rows(i).Cells("主項金額").Value
            If 月5_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then TextBox19.Text = Val(TextBox19.Text) + 月5_dgv.Rows(i).Cells("主項金額").Value
            If 月5_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then TextBox26.Text = Val(TextBox26.Text) + 月5_dgv.Rows(i).Cells("主項金額").Value
            If 月5_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then TextBox96.Text = Val(TextBox96.Text) + 月5_dgv.Rows(i).Cells("主項金額").Value

        Next

        ' Compares month 5's carried-in balance with TextBox16, the month-4 total written by
        ' Set_清單4. If that method has not run, the box still holds its earlier value.
        If Val(TextBox26.Text) > 0 Then
            TextBox84.Text = Val(TextBox26.Text) - Val(TextBox16.Text)
        Else
            TextBox84.Text = 0
        End If

        TextBox19.Text = Val(TextBox19.Text) * -1
        ' Same total as month 4 with the terms in another order: current assets plus capital plus
        ' revenue, minus the negated expenses, plus the carried-in balance.
        TextBox20.Text = Val(TextBox96.Text) + Val(TextBox17.Text) + Val(TextBox18.Text) - Val(TextBox19.Text) + Val(TextBox26.Text)
        TextBox72.Text = Val(TextBox18.Text) - Val(TextBox19.Text)

    End Sub

End Class
End Namespace
