' Each of the two methods loads one month's list into its own grid and writes that month's summary
' figures into text boxes. Each method first sets shared filter fields: SQL2–SQL4 for the tax
' flag, PA31–PA33 for which date the month is taken from, PA36 for the month, and PA51–PA53 for
' companies. It then calls SQL_營運報表_查詢單月份清單, fills a dataset through da and binds the grid. Each
' grid row is reduced to a single 金額 value, and per-category sums are collected. Set_清單3 subtracts
' TextBox8, which Set_清單2 writes, so month 02 must be computed before month 03 for that difference
' to be current.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the month "02" list in 月2_dgv from ds1 and fills TextBox5–8, 29, 75, 87 and 99.
    ''' </summary>
    Private Sub Set_清單2()

        月2_dgv.DataSource = Nothing
        ' Unbinding and clearing ds1 first means Fill starts from empty tables, so rows from an
        ' earlier call are not carried into this result.
        ds1.Clear()
        月2_dgv.ColumnHeadersHeightSizeMode =
        DataGridViewColumnHeadersHeightSizeMode.EnableResizing

        月2_dgv.ColumnHeadersHeight = 50
        月2_dgv.AllowUserToAddRows = False

        ' Only these three exact checkbox combinations assign the fragments; any other combination
        ' leaves SQL2–SQL4 holding whatever the previous call set.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            ' One fragment is built for each of the aliases 公帳流水帳_1, _2 and _3, and each fragment
            ' is appended as an extra AND condition.
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            ' The IS NULL branch is needed because a NULL 含稅 fails "= 0", and those rows would
            ' otherwise drop out of the non-tax view.
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If


        ' PA36 is kept as two-digit text because it is set the same way as the other SQL text
        ' fragments.
        PA36 = "02"

        ' Any text other than "申請日期" uses the review date. LEFT(...,7) keeps the first seven
        ' characters, which is the year-month part when the date is stored as yyyy-MM-dd text.
        ' Each fragment opens a parenthesis it does not close.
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
            ' With entries A and B this loop produces "AND ( c LIKE N'A' OR c LIKE N'A' OR c LIKE
            ' N'B' )". The first entry both seeds the group and gets an OR of its own, and single
            ' quotes are doubled so they stay inside the N'...' literal.
            For i = 1 To 帳本數量
                If PA51 = "" Then
                    PA51 = "AND ( 公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA52 = "AND ( 公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                    PA53 = "AND ( 公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "'"
                End If

                PA51 += " OR  公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 += " OR  公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 += " OR  公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next
            PA51 += " )"
            PA52 += " )"
            PA53 += " )"
        End If

        ' The query routine runs only after every fragment above has been assigned, so moving this
        ' call earlier would build the query from the previous call's values.
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds1)
        月2_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        月2_dgv.Columns(0).FillWeight = 20
        月2_dgv.Columns(1).Visible = False
        月2_dgv.Columns(2).Visible = False
        月2_dgv.Columns(3).Visible = False
        月2_dgv.Columns(4).Visible = False
        月2_dgv.Columns(5).Visible = False
        月2_dgv.Columns(6).Visible = False
        月2_dgv.Columns(7).Visible = False
        月2_dgv.Columns(8).Visible = False
        月2_dgv.Columns(9).FillWeight = 75
        月2_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月2_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月2_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        月2_dgv.Columns(9).ReadOnly = True
        月2_dgv.PerformLayout()

        ' The totals restart at "0" because the loop below adds to the current text of each box.
        TextBox5.Text = "0"
        TextBox6.Text = "0"
        TextBox7.Text = "0"
        TextBox8.Text = "0"
        TextBox29.Text = "0"
        TextBox75.Text = "0"
        TextBox99.Text = "0"

        ' Each row is normalized in place, so the grid and the totals both read the same adjusted
        ' values.
        For m = 0 To 月2_dgv.Rows.Count - 1
            ' An empty ToString result, which is what a DBNull cell gives, is replaced by 0 so the
            ' later "0" comparisons and Val sums work.
            If 月2_dgv.Rows(m).Cells("主項金額").Value.ToString = "" Then
                月2_dgv.Rows(m).Cells("主項金額").Value = 0
            End If
            If 月2_dgv.Rows(m).Cells("子項金額").Value.ToString = "" Then
                月2_dgv.Rows(m).Cells("子項金額").Value = 0
            End If
            If 月2_dgv.Rows(m).Cells("細項金額").Value.ToString = "" Then
                月2_dgv.Rows(m).Cells("細項金額").Value = 0
            End If

            ' 主項金額 is kept only on level-1 rows and 子項金額 only on level-2 rows, while 細項金額 survives
            ' on every level.
            If 月2_dgv.Rows(m).Cells("層級").Value.ToString <> "1" Then
                月2_dgv.Rows(m).Cells("主項金額").Value = 0
            End If
            If 月2_dgv.Rows(m).Cells("層級").Value.ToString <> "2" Then
                月2_dgv.Rows(m).Cells("子項金額").Value = 0
            End If

            ' 金額 takes the first non-zero of main, sub and detail amounts. For example, a level-2
            ' row with main 500, sub 300 and detail 0 has its main amount zeroed above, so 金額 =
            ' 300.
            If 月2_dgv.Rows(m).Cells("主項金額").Value.ToString <> "0" Then
                月2_dgv.Rows(m).Cells("金額").Value = 月2_dgv.Rows(m).Cells("主項金額").Value
            ElseIf 月2_dgv.Rows(m).Cells("子項金額").Value.ToString <> "0" Then
                月2_dgv.Rows(m).Cells("金額").Value = 月2_dgv.Rows(m).Cells("子項金額").Value
            ElseIf 月2_dgv.Rows(m).Cells("細項金額").Value.ToString <> "0" Then
                月2_dgv.Rows(m).Cells("金額").Value = 月2_dgv.Rows(m).Cells("細項金額").Value
            Else
                月2_dgv.Rows(m).Cells("金額").Value = 0
            End If

            ' Only the displayed 金額 is negated here; TextBox7 sums the un-negated 主項金額 and is
            ' flipped after the loop.
            If 月2_dgv("第一階", m).Value.ToString = "歲出合計" Then
                月2_dgv("金額", m).Value = Val(月2_dgv.Rows(m).Cells("金額").Value) * -1
            End If
            ' Only 主項金額 is summed, and it is non-zero only on level-1 rows, so lower-level rows
            ' add nothing to these totals.
            If 月2_dgv.Rows(m).Cells("第一階").Value.ToString = "資本" Then
                TextBox5.Text = Val(TextBox5.Text) + 月2_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月2_dgv.Rows(m).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox6.Text = Val(TextBox6.Text) + 月2_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月2_dgv.Rows(m).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox7.Text = Val(TextBox7.Text) + 月2_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月2_dgv.Rows(m).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox29.Text = Val(TextBox29.Text) + 月2_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月2_dgv.Rows(m).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox99.Text = Val(TextBox99.Text) + 月2_dgv.Rows(m).Cells("主項金額").Value
            End If

        Next

        ' TextBox87 is the 上月結存 total minus TextBox4 when that total is positive, and 0 otherwise.
        If Val(TextBox29.Text) > 0 And IsNothing(TextBox4.Text) = False Then
            TextBox87.Text = Val(TextBox29.Text) - Val(TextBox4.Text)
        Else
            TextBox87.Text = 0
        End If
        ' With 99=100, 29=50, 5=20, 6=300 and a 7 sum of 200, TextBox7 becomes -200. TextBox8 then
        ' becomes 100+50+20+300+200 = 670, and TextBox75 becomes 300+200 = 500.
        TextBox7.Text = Val(TextBox7.Text) * -1
        TextBox8.Text = Val(TextBox99.Text) + Val(TextBox29.Text) + Val(TextBox5.Text) + Val(TextBox6.Text) - Val(TextBox7.Text)
        TextBox75.Text = Val(TextBox6.Text) - Val(TextBox7.Text)
    End Sub

    ''' <summary>
    ''' Follows the same steps as Set_清單2 for month "03", using ds3, 月3_dgv and TextBox9–12, 28, 74,
    ''' 86 and 98.
    ''' </summary>
    Private Sub Set_清單3()

        月3_dgv.DataSource = Nothing
        ' Clearing ds3 keeps month 03's rows separate from both earlier calls and the month 02
        ' dataset.
        ds3.Clear()
        月3_dgv.ColumnHeadersHeightSizeMode =
        DataGridViewColumnHeadersHeightSizeMode.EnableResizing

        月3_dgv.ColumnHeadersHeight = 50
        月3_dgv.AllowUserToAddRows = False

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

        ' Changing only PA36 is what separates this query from month 02, since every other
        ' fragment is rebuilt with the same rules.
        PA36 = "03"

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

                PA51 += " OR  公帳控制表_1.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA52 += " OR  公帳控制表_2.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
                PA53 += " OR  公帳控制表_3.公司編號 LIKE N'" & Replace(帳本內容(i), "'", "''") & "' "
            Next
            PA51 += " )"
            PA52 += " )"
            PA53 += " )"
        End If

        SQL_營運報表_查詢單月份清單()
        da.Fill(ds3)
        月3_dgv.DataSource = ds3.Tables(0)
        conn.Close()
        月3_dgv.Columns(0).FillWeight = 20
        月3_dgv.Columns(1).Visible = False
        月3_dgv.Columns(2).Visible = False
        月3_dgv.Columns(3).Visible = False
        月3_dgv.Columns(4).Visible = False
        月3_dgv.Columns(5).Visible = False
        月3_dgv.Columns(6).Visible = False
        月3_dgv.Columns(7).Visible = False
        月3_dgv.Columns(8).Visible = False
        月3_dgv.Columns(9).FillWeight = 75
        月3_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月3_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月3_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        月3_dgv.Columns(9).ReadOnly = True
        月3_dgv.PerformLayout()

        TextBox9.Text = "0"
        TextBox10.Text = "0"
        TextBox11.Text = "0"
        TextBox12.Text = "0"
        TextBox28.Text = "0"
        TextBox74.Text = "0"
        TextBox98.Text = "0"

        ' This loop repeats the month 02 normalization and category sums, writing into this
        ' month's own text boxes.
        For m = 0 To 月3_dgv.Rows.Count - 1
            If 月3_dgv.Rows(m).Cells("主項金額").Value.ToString = "" Then
                月3_dgv.Rows(m).Cells("主項金額").Value = 0
            End If
            If 月3_dgv.Rows(m).Cells("子項金額").Value.ToString = "" Then
                月3_dgv.Rows(m).Cells("子項金額").Value = 0
            End If
            If 月3_dgv.Rows(m).Cells("細項金額").Value.ToString = "" Then
                月3_dgv.Rows(m).Cells("細項金額").Value = 0
            End If

            If 月3_dgv.Rows(m).Cells("層級").Value.ToString <> "1" Then
                月3_dgv.Rows(m).Cells("主項金額").Value = 0
            End If
            If 月3_dgv.Rows(m).Cells("層級").Value.ToString <> "2" Then
                月3_dgv.Rows(m).Cells("子項金額").Value = 0
            End If

            If 月3_dgv.Rows(m).Cells("主項金額").Value.ToString <> "0" Then
                月3_dgv.Rows(m).Cells("金額").Value = 月3_dgv.Rows(m).Cells("主項金額").Value
            ElseIf 月3_dgv.Rows(m).Cells("子項金額").Value.ToString <> "0" Then
                月3_dgv.Rows(m).Cells("金額").Value = 月3_dgv.Rows(m).Cells("子項金額").Value
            ElseIf 月3_dgv.Rows(m).Cells("細項金額").Value.ToString <> "0" Then
                月3_dgv.Rows(m).Cells("金額").Value = 月3_dgv.Rows(m).Cells("細項金額").Value
            Else
                月3_dgv.Rows(m).Cells("金額").Value = 0
            End If

            If 月3_dgv("第一階", m).Value.ToString = "歲出合計" Then
                月3_dgv("金額", m).Value = Val(月3_dgv.Rows(m).Cells("金額").Value) * -1
            End If
            If 月3_dgv.Rows(m).Cells("第一階").Value.ToString = "資本" Then
                TextBox9.Text = Val(TextBox9.Text) + 月3_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月3_dgv.Rows(m).Cells("第一階").Value.ToString = "歲入合計" Then
                TextBox10.Text = Val(TextBox10.Text) + 月3_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月3_dgv.Rows(m).Cells("第一階").Value.ToString = "歲出合計" Then
                TextBox11.Text = Val(TextBox11.Text) + 月3_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月3_dgv.Rows(m).Cells("第一階").Value.ToString = "上月結存" Then
                TextBox28.Text = Val(TextBox28.Text) + 月3_dgv.Rows(m).Cells("主項金額").Value
            End If
            If 月3_dgv.Rows(m).Cells("第一階").Value.ToString = "流動資產" Then
                TextBox98.Text = Val(TextBox98.Text) + 月3_dgv.Rows(m).Cells("主項金額").Value
            End If
        Next

        ' Here the subtraction uses TextBox8, the month 02 ending total, so it compares this
        ' month's 上月結存 with that figure. Unlike month 02, there is no second condition.
        If Val(TextBox28.Text) > 0 Then
            TextBox86.Text = Val(TextBox28.Text) - Val(TextBox8.Text)
        Else
            TextBox86.Text = 0
        End If
        ' The same sign flip and formulas as month 02 produce this month's ending total in
        ' TextBox12 and its income-minus-expense figure in TextBox74.
        TextBox11.Text = Val(TextBox11.Text) * -1
        TextBox12.Text = Val(TextBox98.Text) + Val(TextBox28.Text) + Val(TextBox9.Text) + Val(TextBox10.Text) - Val(TextBox11.Text)
        TextBox74.Text = Val(TextBox10.Text) - Val(TextBox11.Text)
    End Sub

End Class
End Namespace
