' Fills the month-twelve grid of a finance statement form, derives its display amounts and summary
' totals, and wires the form events that reload all grids. Each Set_清單 routine sets shared filter
' fields, calls a query routine, fills a DataSet through da and closes conn. Load, the basis
' picker, the year list and the refresh button each run Set_清單 through Set_清單12 and then 格式設定,
' because the formatting reads text boxes those routines fill. The tax boxes reuse the refresh
' button's click, and the paint handlers draw group separators and row colours.
Imports System.Reflection

Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits Form

    ''' <summary>
    ''' Rebuilds 月12_dgv from scratch: unbinds and clears ds12 first so rows from an earlier year or
    ''' filter never linger, then queries and post-processes each row into 金額 and the summary text
    ''' boxes.
    ''' </summary>
    Private Sub Set_清單12()
        月12_dgv.DataSource = Nothing
        ds12.Clear()

        月12_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        月12_dgv.ColumnHeadersHeight = 50
        月12_dgv.AllowUserToAddRows = False
        ' The three Click handlers keep exactly one tax box checked; under any other combination
        ' SQL2..SQL4 keep whatever they held from the previous call.
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
            SQL3 = ""
            SQL4 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            ' Three fragments are needed because the query uses three aliases of the ledger (_1,
            ' _2, _3), and each alias gets the same tax condition.
            SQL2 = " AND (公帳流水帳_1.含稅 = 1)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 1)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            ' Rows with 含稅 NULL count as non-taxed, so the non-tax view and the taxed view
            ' together cover every row.
            SQL2 = " AND (公帳流水帳_1.含稅 = 0 OR 公帳流水帳_1.含稅 IS NULL)"
            SQL3 = " AND (公帳流水帳_2.含稅 = 0 OR 公帳流水帳_2.含稅 IS NULL)"
            SQL4 = " AND (公帳流水帳_3.含稅 = 0 OR 公帳流水帳_3.含稅 IS NULL)"
        End If

        ' PA36 is a shared field, so whatever reads it after the Set_清單 calls sees the value from
        ' the last call made, which in every caller shown is this one.
        PA36 = "12"
        ' LEFT(...,7) keeps the first seven characters, so a value shaped yyyy-mm-dd becomes
        ' yyyy-mm; each fragment opens a parenthesis that it does not close.
        If 計算基礎_ch.Text = "申請日期" Then
            PA31 = " (LEFT(公帳流水帳_1.日期,7) "
            PA32 = " (LEFT(公帳流水帳_2.日期,7) "
            PA33 = " (LEFT(公帳流水帳_3.日期,7) "
        Else
            PA31 = " (LEFT(公帳控制表_1.審核日期,7) "
            PA32 = " (LEFT(公帳控制表_2.審核日期,7) "
            PA33 = " (LEFT(公帳控制表_3.審核日期,7) "
        End If

        ' With 全部 the company fragments are empty, which leaves the query unfiltered by company.
        If 公司編號_cb.Text = "全部" Then
            PA51 = ""
            PA52 = ""
            PA53 = ""
        Else

            PA51 = ""
            PA52 = ""
            PA53 = ""
            ' Builds one OR chain per alias. Entries are quote-escaped by doubling ', and LIKE
            ' makes any % or _ in an entry a wildcard. For two entries A and B the result is "AND
            ' ( c LIKE N'A' OR c LIKE N'A' OR c LIKE N'B' )", since the first pass both opens the
            ' chain and appends.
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
            PA51 = PA51 + " )"
            PA52 = PA52 + " )"
            PA53 = PA53 + " )"
        End If
        ' Only shared fields feed this call; afterwards da is filled into ds12, whose first table
        ' becomes the grid source.
        SQL_營運報表_查詢單月份清單()
        da.Fill(ds12)
        月12_dgv.DataSource = ds12.Tables(0)
        ' Closed after the fill so the next Set_清單 routine starts on a closed connection.
        conn.Close()

        月12_dgv.Columns(0).FillWeight = 30
        月12_dgv.Columns(1).Visible = False
        月12_dgv.Columns(2).Visible = False
        月12_dgv.Columns(3).Visible = False
        月12_dgv.Columns(4).Visible = False
        月12_dgv.Columns(5).Visible = False
        月12_dgv.Columns(6).Visible = False
        月12_dgv.Columns(7).Visible = False
        月12_dgv.Columns(8).Visible = False

        月12_dgv.Columns(9).FillWeight = 75
        月12_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        月12_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        月12_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        月12_dgv.Columns(9).ReadOnly = True
        月12_dgv.PerformLayout()

        ' These totals are accumulated with Val(...) + amount below, so they must start at "0" or
        ' the previous month's sums would carry over.
        TextBox56.Text = "0"
        TextBox57.Text = "0"
        TextBox58.Text = "0"
        TextBox59.Text = "0"
        TextBox60.Text = "0"
        TextBox65.Text = "0"
        TextBox89.Text = "0"

        ' Per row: blanks become 0, only a level 1 row keeps 主項金額, only a level 2 row keeps 子項金額,
        ' then 金額 takes the first non-zero of 主項, 子項, 細項. A level 2 row with 主項 500, 子項 300, 細項 0
        ' ends with 主項 0 and 金額 300.
        For i = 0 To 月12_dgv.Rows.Count - 1
            ' A DBNull cell converts to "", which is how missing amounts are detected here.
            If 月12_dgv.Rows(i).Cells("主項金額").Value.ToString = "" Then 月12_dgv.Rows(i).Cells("主項金額").Value = 0
            If 月12_dgv.Rows(i).Cells("子項金額").Value.ToString = "" Then 月12_dgv.Rows(i).Cells("子項金額").Value = 0
            If 月12_dgv.Rows(i).Cells("細項金額").Value.ToString = "" Then 月12_dgv.Rows(i).Cells("細項金額").Value = 0

            If 月12_dgv.Rows(i).Cells("層級").Value.ToString = "1" Then
            Else
                月12_dgv.Rows(i).Cells("主項金額").Value = 0
            End If
            If 月12_dgv.Rows(i).Cells("層級").Value.ToString = "2" Then
            Else
                月12_dgv.Rows(i).Cells("子項金額").Value = 0
            End If

            If 月12_dgv.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                月12_dgv.Rows(i).Cells("金額").Value = 月12_dgv.Rows(i).Cells("主項金額").Value
            ElseIf 月12_dgv.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                月12_dgv.Rows(i).Cells("金額").Value = 月12_dgv.Rows(i).Cells("子項金額").Value
            ElseIf 月12_dgv.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                月12_dgv.Rows(i).Cells("金額").Value = 月12_dgv.Rows(i).Cells("細項金額").Value
            Else
                月12_dgv.Rows(i).Cells("金額").Value = 0
            End If

            ' Expense total rows show a negated amount, so they read opposite in sign to income
            ' rows.
            If 月12_dgv("第一階", i).Value.ToString = "歲出合計" Then
                月12_dgv("金額", i).Value = Val(月12_dgv.Rows(i).Cells("金額").Value) * -1
            End If

            ' These sums read 主項金額 after it was zeroed for every row not at level 1, so only level
            ' 1 rows contribute; Val makes the addition numeric rather than string joining.
            If 月12_dgv.Rows(i).Cells("第一階").Value.ToString = "資本" Then TextBox60.Text = Val(TextBox60.Text) + 月12_dgv.Rows(i).Cells("主項金額").Value
            If 月12_dgv.Rows(i).Cells("第一階").Value.ToString = "歲入合計" Then TextBox59.Text = Val(TextBox59.Text) + 月12_dgv.Rows(i).Cells("主項金額").Value
            ' This adds the un-negated 主項金額, so TextBox58 holds a positive expense sum until it is
            ' flipped below.
            If 月12_dgv.Rows(i).Cells("第一階").Value.ToString = "歲出合計" Then TextBox58.Text = Val(TextBox58.Text) + 月12_dgv.Rows(i).Cells("主項金額").Value
            If 月12_dgv.Rows(i).Cells("第一階").Value.ToString = "上月結存" Then TextBox56.Text = Val(TextBox56.Text) + 月12_dgv.Rows(i).Cells("主項金額").Value
            If 月12_dgv.Rows(i).Cells("第一階").Value.ToString = "流動資產" Then TextBox89.Text = Val(TextBox89.Text) + 月12_dgv.Rows(i).Cells("主項金額").Value
        Next

        ' TextBox52 is not set in this routine, so TextBox77 depends on its current text; a zero
        ' or negative TextBox56 yields 0.
        If Val(TextBox56.Text) > 0 Then
            TextBox77.Text = Val(TextBox56.Text) - Val(TextBox52.Text)
        Else
            TextBox77.Text = 0
        End If

        ' Worked case: 89=100, 60=50, 59=200, 58 summed to 80 then flipped to -80, 56=10 gives
        ' TextBox57 = 100+50+200+80+10 = 440 and TextBox65 = 200+80 = 280.
        TextBox58.Text = Val(TextBox58.Text) * -1
        TextBox57.Text = Val(TextBox89.Text) + Val(TextBox60.Text) + Val(TextBox59.Text) - Val(TextBox58.Text) + Val(TextBox56.Text)
        TextBox65.Text = Val(TextBox59.Text) - Val(TextBox58.Text)
    End Sub
    ''' <summary>
    ''' Closes conn before the query so a connection left open elsewhere does not block it, and
    ''' again after reading every 年份 row from dr.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        conn.Close()
        SQL_營運報表_年份查詢()
        年份_cb.Items.Clear()
        While dr.Read
            年份_cb.Items.Add(dr("年份"))
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' Rewrites TextBox1 through TextBox100 as thousands-separated text; Find(...)(0) needs each of
    ''' these names to exist somewhere in the control tree or the index throws.
    ''' </summary>
    Private Sub 格式設定()
        Dim tbox As TextBox
        For a = 1 To 100
            tbox = CType(Me.Controls.Find("TextBox" & a.ToString, True)(0), TextBox)
            ' Val stops at the first comma, so text already formatted by an earlier pass is read
            ' only up to that comma.
            tbox.Text = Format(Val(tbox.Text), "#,##0 ")
        Next
        ' Only TextBox64..88 are coloured; a zero value keeps whatever colour it had before, and
        ' the sign test survives the comma because Val keeps the leading minus.
        For a = 64 To 88
            Dim tbox56 As TextBox = CType(Me.Controls.Find("TextBox" & a.ToString, True)(0), TextBox)
            If Val(tbox56.Text) > 0 Then
                tbox56.ForeColor = Color.Blue
            ElseIf Val(tbox56.Text) < 0 Then
                tbox56.ForeColor = Color.Red
            End If
        Next

    End Sub
    ''' <summary>
    ''' Ordering matters: company set to 全部 and years loaded before the grids fill, grids filled
    ''' before 格式設定, and the company name read last on its own query.
    ''' </summary>
    Private Sub 營運報表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RALSATEC.WindowState = FormWindowState.Maximized
        計算基礎_ch.SelectedIndex = 0
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        ' Without company mode the company selector stays hidden and its text stays 全部, so the
        ' company filter is always empty.
        If 公司 = True Then
        Else
            公司編號_lb.Visible = False
            公司編號_cb.Visible = False
        End If
        支付單列印成EXCEL.Visible = 廟 ' hidden in the designer: shown for a temple only
        ' DoubleBuffered is a protected Control property, so reflection with NonPublic is the
        ' route to set it from outside; it is repeated for the main grid and each month grid to
        ' cut flicker while painting.
        Dim Obj As Type = Me.主表_dgv.GetType
        Dim pi As PropertyInfo = Obj.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi.SetValue(Me.主表_dgv, True, Nothing)

        Dim Obj1 As Type = Me.月1_dgv.GetType
        Dim pi1 As PropertyInfo = Obj1.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi1.SetValue(Me.月1_dgv, True, Nothing)

        Dim Obj2 As Type = Me.月2_dgv.GetType
        Dim pi2 As PropertyInfo = Obj2.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi2.SetValue(Me.月2_dgv, True, Nothing)

        Dim Obj3 As Type = Me.月3_dgv.GetType
        Dim pi3 As PropertyInfo = Obj3.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi3.SetValue(Me.月3_dgv, True, Nothing)

        Dim Obj4 As Type = Me.月4_dgv.GetType
        Dim pi4 As PropertyInfo = Obj4.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi4.SetValue(Me.月4_dgv, True, Nothing)

        Dim Obj5 As Type = Me.月5_dgv.GetType
        Dim pi5 As PropertyInfo = Obj5.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi5.SetValue(Me.月5_dgv, True, Nothing)

        Dim Obj6 As Type = Me.月6_dgv.GetType
        Dim pi6 As PropertyInfo = Obj6.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi6.SetValue(Me.月6_dgv, True, Nothing)

        Dim Obj7 As Type = Me.月7_dgv.GetType
        Dim pi7 As PropertyInfo = Obj7.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi7.SetValue(Me.月7_dgv, True, Nothing)

        Dim Obj8 As Type = Me.月8_dgv.GetType
        Dim pi8 As PropertyInfo = Obj8.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi8.SetValue(Me.月8_dgv, True, Nothing)

        Dim Obj9 As Type = Me.月9_dgv.GetType
        Dim pi9 As PropertyInfo = Obj9.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi9.SetValue(Me.月9_dgv, True, Nothing)

        Dim Obj10 As Type = Me.月10_dgv.GetType
        Dim pi10 As PropertyInfo = Obj10.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi10.SetValue(Me.月10_dgv, True, Nothing)

        Dim Obj11 As Type = Me.月11_dgv.GetType
        Dim pi11 As PropertyInfo = Obj11.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi11.SetValue(Me.月11_dgv, True, Nothing)

        Dim Obj12 As Type = Me.月12_dgv.GetType
        Dim pi12 As PropertyInfo = Obj12.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi12.SetValue(Me.月12_dgv, True, Nothing)
        公司編號_cb.Text = "全部"
        ComboBox1下拉表單資料載入()
        年份_cb.Text = Year(Today)
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()

        ' One row height is applied to the main grid and all twelve month grids.
        Dim intHeight As Integer = 21
        月1_dgv.RowTemplate.Height = intHeight
        月2_dgv.RowTemplate.Height = intHeight
        月3_dgv.RowTemplate.Height = intHeight
        月4_dgv.RowTemplate.Height = intHeight
        月5_dgv.RowTemplate.Height = intHeight
        月6_dgv.RowTemplate.Height = intHeight
        月7_dgv.RowTemplate.Height = intHeight
        月8_dgv.RowTemplate.Height = intHeight
        月9_dgv.RowTemplate.Height = intHeight
        月10_dgv.RowTemplate.Height = intHeight
        月11_dgv.RowTemplate.Height = intHeight
        月12_dgv.RowTemplate.Height = intHeight
        主表_dgv.RowTemplate.Height = intHeight
        SQL_讀取公司名稱()
        ' If the query returns no row, the label keeps its designer text.
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Reloads when the user picks a basis (not when Load sets the first one).
    ''' </summary>
    Private Sub 計算基礎_ch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 計算基礎_ch.SelectionChangeCommitted

        ' Same reload sequence as Load; the basis text is read inside each Set_清單 routine, so it
        ' needs no argument here.
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()

    End Sub

    Private Sub 營運報表_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        RALSATEC.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Changing the year reruns every grid, so one selection triggers thirteen queries.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 年份_cb.SelectedIndexChanged
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()

    End Sub
    ''' <summary>
    ''' The tax-box handlers reuse this button through PerformClick, so this is the single reload
    ''' path for filter changes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 重新整理_bt.Click
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()

    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged so the forced Checked settings below do not
    ''' retrigger these handlers, and the three boxes act as one exclusive choice.
    ''' </summary>
    Private Sub 全部_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 全部_ch.Click
        全部_ch.Checked = True
        含稅_ch.Checked = False
        非稅_ch.Checked = False
        重新整理_bt.PerformClick()
    End Sub

    Private Sub 含稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 含稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = True
        非稅_ch.Checked = False
        重新整理_bt.PerformClick()
    End Sub

    Private Sub 非稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 非稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = False
        非稅_ch.Checked = True
        重新整理_bt.PerformClick()
    End Sub

    ''' <summary>
    ''' Each grid gets its own Font object at the size from 字體_NUD.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        月1_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月2_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月3_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月4_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月5_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月6_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月7_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月8_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月9_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月10_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月11_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        月12_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        主表_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
    End Sub

    ''' <summary>
    ''' Draws a separator under a row when the next row differs: blue when column 1 changes, red
    ''' when only column 2 changes. Otherwise it recolours every row by 層級 and 第一階.
    ''' </summary>
    Private Sub 主表_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 主表_dgv.RowPostPaint
        ' Static pens are created on first paint and reused on every later call instead of being
        ' built per row.
        Static linePen As New Pen(Color.Blue, 2)
        Static linePen1 As New Pen(Color.Red, 2)
        ' The last row has no next row to compare against, so it gets no line.
        If e.RowIndex = Me.主表_dgv.Rows.Count - 1 Then
            Exit Sub
        End If

        If Me.主表_dgv(1, e.RowIndex).Value.ToString <> Me.主表_dgv(1, e.RowIndex + 1).Value.ToString Then
            ' The line starts after the row headers and ends at the right edge of the visible
            ' columns, shifted left by the horizontal scroll; y1 is the row's bottom pixel.
            Dim adjustment As Integer = IIf(Me.主表_dgv.RowHeadersVisible, Me.主表_dgv.RowHeadersWidth, 0)

            Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim x2 As Integer = adjustment + Me.主表_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.主表_dgv.HorizontalScrollingOffset

            e.Graphics.DrawLine(linePen, adjustment, y1, x2, y1)
        Else
            If Me.主表_dgv(2, e.RowIndex).Value.ToString <> Me.主表_dgv(2, e.RowIndex + 1).Value.ToString Then
                Dim adjustment As Integer = IIf(Me.主表_dgv.RowHeadersVisible, Me.主表_dgv.RowHeadersWidth, 0)
                Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x2 As Integer = adjustment + Me.主表_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.主表_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(linePen1, adjustment, y1, x2, y1)
            Else
                ' Runs for each painted row that sits inside a group, so the full-grid colour pass
                ' repeats many times per repaint; level 1 rows turn pink and level 2 rows yellow.
                For i = 0 To Me.主表_dgv.Rows.Count - 1
                    ' Value = 1 compares late-bound, so a numeric or a "1" text cell both match.
                    If Me.主表_dgv.Item("層級", i).Value = 1 Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf Me.主表_dgv.Item("層級", i).Value = 2 Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If
                    If Me.主表_dgv.Item("第一階", i).Value.ToString = "資本" Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Green
                    ElseIf Me.主表_dgv.Item("第一階", i).Value.ToString = "上月結存" Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Black
                    ElseIf Me.主表_dgv.Item("第一階", i).Value.ToString = "歲入合計" Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Blue
                    ElseIf Me.主表_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then
                        Me.主表_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Red
                    End If

                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same separator and colouring logic as the main grid, applied to 月1_dgv with its own static
    ''' pens.
    ''' </summary>
    Private Sub 月1_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 月1_dgv.RowPostPaint

        Static linePen As New Pen(Color.Blue, 2)
        Static linePen1 As New Pen(Color.Red, 2)
        If e.RowIndex = Me.月1_dgv.Rows.Count - 1 Then
            Exit Sub
        End If

        If Me.月1_dgv(1, e.RowIndex).Value.ToString <> Me.月1_dgv(1, e.RowIndex + 1).Value.ToString Then
            Dim adjustment As Integer = IIf(Me.月1_dgv.RowHeadersVisible, Me.月1_dgv.RowHeadersWidth, 0)

            Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim x2 As Integer = adjustment + Me.月1_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.月1_dgv.HorizontalScrollingOffset

            e.Graphics.DrawLine(linePen, adjustment, y1, x2, y1)
        Else
            If Me.月1_dgv(2, e.RowIndex).Value.ToString <> Me.月1_dgv(2, e.RowIndex + 1).Value.ToString Then
                Dim adjustment As Integer = IIf(Me.月1_dgv.RowHeadersVisible, Me.月1_dgv.RowHeadersWidth, 0)
                Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x2 As Integer = adjustment + Me.月1_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - Me.月1_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(linePen1, adjustment, y1, x2, y1)
            Else
                For i = 0 To Me.月1_dgv.Rows.Count - 1
                    If Me.月1_dgv.Item("層級", i).Value = 1 Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf Me.月1_dgv.Item("層級", i).Value = 2 Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If
                    If Me.月1_dgv.Item("第一階", i).Value.ToString = "資本" Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Green
                    ElseIf Me.月1_dgv.Item("第一階", i).Value.ToString = "上月結存" Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Black
                    ElseIf Me.月1_dgv.Item("第一階", i).Value.ToString = "歲入合計" Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Blue
                    ElseIf Me.月1_dgv.Item("第一階", i).Value.ToString = "歲出合計" Then
                        Me.月1_dgv.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Red
                    End If

                Next
            End If
        End If

    End Sub

End Class
End Namespace
