Imports System.Reflection

Namespace Tests
    ' Finance: 財務_決算表 (with 財務_選擇帳本), 財務_收支單一覽表 and 匯率管理, on catalogs 20-22.
    <TestFixture>
    Public Class FinanceTests
        ' A small chart of accounts: level 1 = 4 characters, level 2 = 7, level 3 = 10.
        Private Sub 科目()
            執行("DELETE FROM 會計科目")
            執行("DELETE FROM 公帳控制表")
            執行("DELETE FROM 公帳流水帳")
            ' Each entry is 編號, 第一階, 第二階, 會計科目 and 層級; an empty field is stored as an empty
            ' string.
            For Each a In {"5100,歲出合計,,,1", "5100001,歲出合計,行政,,2", "5100001001,歲出合計,行政,文具,3",
                           "4100,歲入合計,,,1", "4100001,歲入合計,捐款,,2", "4100001001,歲入合計,捐款,香油錢,3", "4100001002,歲入合計,捐款,點燈,3",
                           "3100,資本,,,1", "3100001,資本,股本,,2", "3100001001,資本,股本,股本,3",
                           "2100,上月結存,,,1", "2100001,上月結存,結存,,2", "2100001001,上月結存,結存,結存,3",
                           "1100,流動資產,,,1", "1100001,流動資產,零用金,,2", "1100001001,流動資產,零用金,零用金,3"}
                Dim f = a.Split(","c)
                執行($"INSERT INTO 會計科目 (編號, 第一階, 第二階, 會計科目, 層級) VALUES (N'{f(0)}', N'{f(1)}', N'{f(2)}', N'{f(3)}', N'{f(4)}')")
            Next
        End Sub

        ''' <summary>
        ''' 單 adds a voucher header with applicant 甲; its 審核人 and 審核日期 decide whether it is approved
        ''' or voided.
        ''' </summary>
        Private Sub 單(單號 As String, 日期 As String, 審核人 As String, 審核日期 As String, Optional 公司編號 As String = "A")
            執行($"INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 公司編號) VALUES (N'{單號}', N'甲', N'{日期}', N'{審核人}', N'{審核日期}', N'{公司編號}')")
        End Sub

        ''' <summary>
        ''' 流水號 is the voucher number followed by the account, so a voucher holds at most one line
        ''' per account; 項次 is always 1.
        ''' </summary>
        Private Sub 行(單號 As String, 日期 As String, 類別 As String, 收入 As Double, 支出 As Double, Optional 匯率 As Double = 1,
                      Optional 零用金 As Double = 0, Optional 含稅 As Integer = 0, Optional 明細 As String = "", Optional 銀行 As String = "台幣現金")
            執行($"INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 支付單號, 項次, 零用金, 匯率, 備註, 含稅) VALUES (N'{單號}{類別}', N'{銀行}', N'{日期}', N'{類別}', {收入}, {支出}, N'{明細}', N'{單號}', 1, {零用金}, {匯率}, N'', {含稅})")
        End Sub

        ' January: income 1000 + 500, expense 300, capital 5000, petty cash 200 (a current asset);
        ' a voided voucher; February (approved in March): income 200 at rate 4, a taxed expense
        ' 100, and 6000 carried as 上月結存 on ledger B.
        Private Sub 帳()
            科目()
            單("P-20240110", "2024/01/10", "主管", "2024/01/12")
            行("P-20240110", "2024/01/10", "4100001001", 1000, 0)
            行("P-20240110", "2024/01/10", "4100001002", 500, 0)
            行("P-20240110", "2024/01/10", "5100001001", 0, 300)
            行("P-20240110", "2024/01/10", "3100001001", 5000, 0)
            行("P-20240110", "2024/01/10", "1100001001", 0, 0, 零用金:=200)
            單("P-20240115", "2024/01/15", "作廢-主管", "2024/01/15")
            行("P-20240115", "2024/01/15", "4100001001", 9999, 0)
            單("P-20240205", "2024/02/05", "主管", "2024/03/01", "B")
            行("P-20240205", "2024/02/05", "4100001001", 200, 0, 匯率:=4)
            行("P-20240205", "2024/02/05", "5100001001", 0, 100, 含稅:=1)
            行("P-20240205", "2024/02/05", "2100001001", 6000, 0)
        End Sub

        ''' <summary>
        ''' Catalog 20 is filled with 帳, the report is shown as an MDI child of the main window, and
        ''' the year is set to 2024; the tests read the figures after this.
        ''' </summary>
        Private Function 決算表() As 財務_決算表
            連線("20")
            帳()
            Dim f As 財務_決算表 = 表單.財務_決算表
            表單.RALSATEC.Show()
            f.MdiParent = 表單.RALSATEC
            f.Show()
            f.年份_cb.Text = "2024"
            Return f
        End Function

        Private Function 數(c As DataGridViewCell) As Double
            Return CDbl(c.Value)
        End Function

        Private Function 值(f As Form, 名稱 As String) As String
            Return f.Controls.Find(名稱, True)(0).Text
        End Function

        ' Raises a control's event the way the user's click or pick does.
        Private Sub 點(c As Control)
            引發(c, "OnClick")
        End Sub

        Private Sub 引發(c As Control, 方法 As String, Optional 參數 As EventArgs = Nothing)
            ' The method is looked up on the control's runtime type as a non-public instance
            ' method; with no 參數, EventArgs.Empty is passed.
            c.GetType().GetMethod(方法, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {If(參數, EventArgs.Empty)})
        End Sub

        <TearDown>
        Public Sub 關閉()
            ' The list is copied with ToList before closing, since closing forms changes
            ' Application.OpenForms; the main window stays open.
            For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) TypeOf x IsNot RALSATEC.RALSATEC).ToList()
                f.Close()
            Next
            ' The closed forms' pending messages go before the next test opens a modal window.
            Application.DoEvents()
            公司 = False : 廟 = False
        End Sub

        <Test>
        Public Sub 決算表_computes_the_year_and_month_figures_by_its_rules()
            Dim f = 決算表()
            ' Year: level-1 totals; expenditure negated; 上月結存 zeroed; 損益 = income - expense.
            Assert.AreEqual({"5,000 ", "2,300 ", "400 ", "1,900 "}, {值(f, "TextBox61"), 值(f, "TextBox62"), 值(f, "TextBox63"), 值(f, "TextBox64")})
            ' Rows: main amount on level 1 (with petty cash), sub amount on level 2, detail without petty cash.
            Dim g = f.主表_dgv
            ' One row per account: 16 accounts, in the order 5100, 4100, 3100, 2100, 1100.
            Assert.AreEqual(16, g.Rows.Count)
            Assert.AreEqual(400.0, 數(g.Rows(0).Cells("主項金額")))
            Assert.AreEqual(400.0, 數(g.Rows(2).Cells("細項金額")))
            Assert.AreEqual(2300.0, 數(g.Rows(4).Cells("子項金額")))
            ' 香油錢 is 1000 + 200 × 4 = 1800, and 點燈 is 500.
            Assert.AreEqual({1800.0, 500.0}, {數(g.Rows(5).Cells("細項金額")), 數(g.Rows(6).Cells("細項金額"))})
            ' A detail row names only its own account and leaves the higher-level names blank.
            Assert.AreEqual({"香油錢", "", ""}, {g.Rows(5).Cells("子細項").Value, g.Rows(5).Cells("子項").Value, g.Rows(5).Cells("主項").Value})
            ' Row 10 is 2100 上月結存, which is zeroed; row 13 is 1100, carrying the petty cash 200;
            ' row 15 is its detail, which leaves petty cash out.
            Assert.AreEqual(0.0, 數(g.Rows(10).Cells("主項金額")))
            Assert.AreEqual(200.0, 數(g.Rows(13).Cells("主項金額")))
            Assert.AreEqual(0.0, 數(g.Rows(15).Cells("細項金額")))
            ' January: capital, income, expense, current assets, month-end balance, 損益.
            Assert.AreEqual({"5,000 ", "1,500 ", "300 ", "200 ", "0 ", "6,400 ", "1,200 "},
                            {值(f, "TextBox1"), 值(f, "TextBox2"), 值(f, "TextBox3"), 值(f, "TextBox100"), 值(f, "TextBox30"), 值(f, "TextBox4"), 值(f, "TextBox76")})
            Assert.AreEqual(300.0, 數(f.月1_dgv.Rows(0).Cells("金額")))
            ' February: 上月結存 6000, balance 6000 + 800 - 100, 匯差 = 6000 - January's 6400.
            Assert.AreEqual({"800 ", "100 ", "6,000 ", "6,700 ", "-400 ", "700 "},
                            {值(f, "TextBox6"), 值(f, "TextBox7"), 值(f, "TextBox29"), 值(f, "TextBox8"), 值(f, "TextBox87"), 值(f, "TextBox75")})
            f.年份_cb.Text = "2023"
            ' 2023 has no vouchers, so its totals are 0.
            Assert.AreEqual({"0 ", "0 "}, {值(f, "TextBox62"), 值(f, "TextBox2")})
            Assert.Greater(f.月1_dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Sum(Function(c) c.Width), f.月1_dgv.Width * 0.7)
        End Sub

        <Test>
        Public Sub 決算表_date_basis_tax_filter_and_font_size()
            Dim f = 決算表()
            ' With basis 1, February's voucher, approved on March 1, moves its 800 from February
            ' (TextBox6) to March (TextBox10).
            f.計算基礎_ch.SelectedIndex = 1
            引發(f.計算基礎_ch, "OnSelectionChangeCommitted")
            Assert.AreEqual({"0 ", "800 "}, {值(f, "TextBox6"), 值(f, "TextBox10")})
            點(f.含稅_ch)
            ' Only the taxed line is counted: expense 100 and no income.
            Assert.AreEqual({"0 ", "100 ", "0 ", "100 "}, {值(f, "TextBox62"), 值(f, "TextBox63"), 值(f, "TextBox3"), 值(f, "TextBox11")})
            點(f.非稅_ch)
            ' Untaxed lines: income 2300 and expense 300.
            Assert.AreEqual({"2,300 ", "300 "}, {值(f, "TextBox62"), 值(f, "TextBox63")})
            f.字體_NUD.Value = 10
            ' The font size chosen in 字體_NUD reaches the month 12 grid.
            Assert.AreEqual(10.0F, f.月12_dgv.RowsDefaultCellStyle.Font.Size)
        End Sub

        <Test>
        Public Sub 決算表_ledger_choice_through_財務_選擇帳本_when_公司_is_set()
            公司 = True
            Dim f = 決算表()
            執行("DELETE FROM 公司清單")
            執行("INSERT INTO 公司清單 (公司編號, 是否) VALUES (N'A', 1), (N'B', 1)")
            Assert.IsTrue(f.公司編號_cb.Visible)
            ' The dialog clears every choice, ticks row 1, ledger B, and confirms; 1 is expected
            ' back as the count.
            Dim n = 回應(Of 財務_選擇帳本)(Sub() 點(f.公司編號_cb), Sub(d)
                                                                 d.全部取消_bt.PerformClick()
                                                                 d.清單_dgv.Rows(1).Cells("選擇").Value = True
                                                                 d.確認_bt.PerformClick()
                                                             End Sub)
            Assert.AreEqual(1, n)
            Assert.AreEqual("B", f.公司編號_cb.Text)
            ' With ledger B alone, only February's voucher counts: income 200 × 4 = 800, and
            ' expense 100.
            Assert.AreEqual({"800 ", "100 "}, {值(f, "TextBox62"), 值(f, "TextBox63")})
        End Sub

        <Test>
        Public Sub 決算表_exports_the_annual_report_when_廟_is_set()
            廟 = True
            Dim f = 決算表()
            Dim 檔 = Path.Combine(Application.StartupPath, "pdf", "113年度收支報告表.pdf")
            ' The old file is deleted first, so the lines read come from this export.
            If File.Exists(檔) Then File.Delete(檔)
            回應(Of Form)(Sub() f.支付單列印成EXCEL.PerformClick(), Sub(m) If m.GetType().Name = "MessageBoxForm" Then m.Close())
            Dim 行 = File.ReadAllLines(檔)
            Assert.AreEqual("113年度收支報告表" & vbTab & vbTab & vbTab & vbTab & vbTab & "113年度收支報告表", 行(0))
            ' The 112年度 row carries 0; its right-hand fields list the income account 香油錢 1,800 and
            ' the expense account 文具 400.
            Assert.AreEqual(String.Join(vbTab, "112年度", "", "", "0 ", "", "香油錢", "1,800", "文具", "400"), 行(3))
            Assert.AreEqual(String.Join(vbTab, "1月份", "1,500 ", "300 ", "6,400 ", "", "點燈", "500"), 行(4))
            ' The 5月份 row carries the income and expense totals in its right-hand fields.
            Assert.AreEqual(String.Join(vbTab, "5月份", "0 ", "0 ", "0 ", "", "收入合計", "2,300", "支出合計", "400"), 行(8))
            Assert.AreEqual(String.Join(vbTab, "年度總計", "2,300 ", "400 "), 行(16))
        End Sub

        ' The list: vouchers on the first and last day of this accounting month (26th of last month
        ' to the 25th of this one), one day either side of it, and a voided one.
        Private ReadOnly 月初 As Date = New Date(Today.Year, Today.Month, 1)
        ''' <summary>
        ''' The accounting month runs from 首日, the 26th of last month, to 末日, the 25th of this
        ''' month: in May, from April 26 to May 25.
        ''' </summary>
        Private ReadOnly 末日 As Date = 月初.AddDays(24), 首日 As Date = 月初.AddMonths(-1).AddDays(25)

        Private Function 日(d As Date) As String
            Return Format(d, "yyyy/MM/dd")
        End Function

        Private Function 一覽表() As 財務_收支單一覽表
            連線("21")
            科目()
            執行("DELETE FROM 公司清單")
            執行("INSERT INTO 公司清單 (公司編號, 是否) VALUES (N'A', 1), (N'B', 1)")
            執行("DELETE FROM 公司稱謂清單")
            執行("INSERT INTO 公司稱謂清單 (使用位置, 編號一, 編號六) VALUES (N'收支一覽表', N'經手', N'董事長')")
            ' Voucher numbers are built from 末日 plus a two-digit suffix.
            Dim 號 = "P-" & Format(末日, "yyyyMMdd")
            單(號 & "01", 日(末日), "主管", 日(末日))
            行(號 & "01", 日(末日), "4100001001", 1000, 0, 明細:="香油")
            行(號 & "01", 日(末日), "5100001001", 0, 300, 含稅:=1, 明細:="文具")
            單(號 & "06", 日(末日), "", "")
            行(號 & "06", 日(末日), "4100001002", 100, 0, 匯率:=4, 明細:="點燈", 銀行:="人民幣現金")
            單(號 & "09", 日(末日), "作廢-主管", 日(末日))
            行(號 & "09", 日(末日), "4100001001", 9999, 0)
            單("P-00000002", 日(首日), "主管", 日(首日), "B")
            行("P-00000002", 日(首日), "4100001001", 500, 0, 零用金:=50, 明細:="香油")
            單("P-00000003", 日(末日.AddDays(1)), "主管", "")
            行("P-00000003", 日(末日.AddDays(1)), "4100001001", 7000, 0)
            單("P-00000004", 日(首日.AddDays(-1)), "主管", "")
            行("P-00000004", 日(首日.AddDays(-1)), "4100001001", 8000, 0)
            表單.RALSATEC.Show()
            Dim f As 財務_收支單一覽表 = 表單.財務_收支單一覽表
            f.MdiParent = 表單.RALSATEC
            f.Show()
            Return f
        End Function

        Private Function 日期(f As 財務_收支單一覽表) As String()
            Return f.日期彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString).ToArray()
        End Function

        Private Function 科目欄(g As DataGridView, 欄 As String) As String()
            Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(欄).Value.ToString).ToArray()
        End Function

        <Test>
        Public Sub 收支單一覽表_opens_on_the_accounting_month_with_its_dates_and_summary()
            Dim f = 一覽表()
            Assert.AreEqual({首日, 末日}, {f.開始日期_dtp.Value.Date, f.結束日期_dtp.Value.Date})
            ' The dates are listed newest first.
            Assert.AreEqual({日(末日), 日(首日)}, 日期(f))
            Assert.AreEqual({"點燈", "香油錢", "文具"}, 科目欄(f.財務彙總_dgv, "子細項"))
            ' 點燈 shows 100, its stored amount; 香油錢 is 1000 + 500 from two vouchers.
            Assert.AreEqual({100.0, 1500.0, 0.0}, f.財務彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells("收入").Value)).ToArray())
        End Sub

        <Test>
        Public Sub 收支單一覽表_period_buttons_and_month_kinds()
            Dim f = 一覽表()
            f.上個月_bt.PerformClick()
            ' The previous accounting month ends the day before 首日, and only P-00000004 falls in
            ' it.
            Assert.AreEqual({首日.AddMonths(-1), 首日.AddDays(-1)}, {f.開始日期_dtp.Value.Date, f.結束日期_dtp.Value.Date})
            Assert.AreEqual({日(首日.AddDays(-1))}, 日期(f))
            f.下個月_bt.PerformClick()
            Assert.AreEqual({日(末日), 日(首日)}, 日期(f))
            點(f.一般月_ch)
            ' A calendar month runs from the 1st to its last day; it takes in 末日 + 1, and 首日 falls
            ' before it.
            Assert.AreEqual({月初, 月初.AddMonths(1).AddDays(-1)}, {f.開始日期_dtp.Value.Date, f.結束日期_dtp.Value.Date})
            Assert.AreEqual({日(末日.AddDays(1)), 日(末日)}, 日期(f))
            f.當月_bt.PerformClick()
            ' 當月 runs from the 1st of the month to today.
            Assert.AreEqual({月初, Today}, {f.開始日期_dtp.Value.Date, f.結束日期_dtp.Value.Date})
            f.當日_bt.PerformClick()
            Assert.AreEqual({Today, Today}, {f.開始日期_dtp.Value.Date, f.結束日期_dtp.Value.Date})
        End Sub

        <Test>
        Public Sub 收支單一覽表_tax_and_company_filters()
            公司 = True
            Dim f = 一覽表()
            點(f.含稅_ch)
            Assert.AreEqual({"文具"}, 科目欄(f.財務彙總_dgv, "子細項"))
            點(f.非稅_ch)
            Assert.AreEqual({"點燈", "香油錢"}, 科目欄(f.財務彙總_dgv, "子細項"))
            點(f.全部_ch)
            回應(Of 下拉清單_2)(Sub() 點(f.公司編號_cb), Sub(d) d.ListBox1.SelectedItem = "B")
            Assert.AreEqual("B", f.公司編號_cb.Text)
            Assert.AreEqual({日(首日)}, 日期(f))
            ' Ledger B holds only P-00000002, with income 500; its petty cash 50 is not counted as
            ' income.
            Assert.AreEqual({"500"}, 科目欄(f.財務彙總_dgv, "收入"))
        End Sub

        <Test>
        Public Sub 收支單一覽表_a_date_or_an_account_shows_its_lines_and_totals()
            Dim f = 一覽表()
            引發(f.日期彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
            ' The top date is 末日: its three lines are listed, and the voided voucher is not.
            Assert.AreEqual({"香油", "文具", "點燈"}, 科目欄(f.明細_dgv, "用途"))
            ' 點燈 is in 人民幣現金, so the NT figures give 1000 − 300 = 700.
            Assert.AreEqual({"1,000", "300", "700"}, {f.台幣現金_tb.Text, f.台幣支出_tb.Text, f.台幣現金餘額_tb.Text})
            引發(f.財務彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
            ' Row 1 is 香油錢, found in both P-00000002 and voucher 01.
            Assert.AreEqual({"P-00000002", "P-" & Format(末日, "yyyyMMdd") & "01"}, 科目欄(f.明細_dgv, "支付單號"))
            ' The balance adds petty cash: 50 + 1500 - 0.
            Assert.AreEqual({"1,500", "0", "1,550"}, {f.台幣現金_tb.Text, f.台幣支出_tb.Text, f.台幣現金餘額_tb.Text})
        End Sub

        <Test>
        Public Sub 收支單一覽表_summary_totals_count_NT_cash_only()
            Dim f = 一覽表()
            點(f.彙總_rb)
            Assert.IsFalse(f.明細_dgv.Visible)
            ' 1500 = 1000 + 500, and 1250 = 1500 − 300 + 50 petty cash; the RMB 100 is left out.
            Assert.AreEqual({"1,500", "300", "1,250"}, {f.台幣現金_tb.Text, f.台幣支出_tb.Text, f.台幣現金餘額_tb.Text})
            點(f.明細_rb)
            ' Back in detail mode, with no date clicked, the NT cash shows 0.
            Assert.AreEqual("0", f.台幣現金_tb.Text)
        End Sub

        <Test>
        Public Sub 收支單一覽表_sums_the_selected_amounts_on_the_main_window()
            Dim f = 一覽表()
            Dim g = f.財務彙總_dgv
            g.ClearSelection()
            ' Column 6 of the two rows holds 100 and 1500, which sum to 1,600 in the main window's
            ' status label.
            g.Rows(0).Cells(6).Selected = True
            g.Rows(1).Cells(6).Selected = True
            引發(g, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Dim 主 As RALSATEC.RALSATEC = 表單.RALSATEC
            Assert.AreEqual("合計 : 1,600", 主.合計_TSSL.Text)
            g.ClearSelection()
            g.Rows(0).Cells(2).Selected = True
            g.Rows(1).Cells(6).Selected = True
            引發(g, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            ' A selection spanning two columns gives a total of 0.
            Assert.AreEqual("合計 : 0", 主.合計_TSSL.Text)
        End Sub

        <Test>
        Public Sub 收支單一覽表_prints_the_day_as_a_voucher_pasting_sheet()
            Dim f = 一覽表()
            引發(f.日期彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
            Dim 檔 = Path.Combine(Application.StartupPath, "pdf", Format(末日, "yyyyMMdd") & "-傳票.pdf")
            If File.Exists(檔) Then File.Delete(檔)
            回應(Of Form)(Sub() f.支付單列印成EXCEL.PerformClick(), Sub(m) If m.GetType().Name = "MessageBoxForm" Then m.Close())
            Dim 行 = File.ReadAllLines(檔)
            Assert.AreEqual("收支粘貼憑證用紙-" & 日(末日), 行(0))
            ' The income line is marked 收, and its last field is " 張".
            Assert.AreEqual(String.Join(vbTab, "", "1", "香油錢", "香油", "", "", "", "收", "1,000", " 張"), 行(3))
            Assert.AreEqual(String.Join(vbTab, "", "2", "文具", "文具", "", "", "", "支", "300"), 行(4))
            ' 合計收入 is 1000 − 300 = 700.
            Assert.AreEqual(String.Join(vbTab, "", "合計收入 : ", "", "", "", "", "", "", "700"), 行(6))
            ' 董事長 (編號六) opens the signature line, and 經手 (編號一) ends it.
            Assert.AreEqual(String.Join(vbTab, "董事長", "", "", "", "", "", "經手"), 行(7))
        End Sub

        ''' <summary>
        ''' Returns the first column of the first row as text, or "" when the query returns no row.
        ''' </summary>
        Private Function 查(sql As String) As String
            ConnOpen()
            SQL1 = sql
            CmdSet_For_dr()
            Dim v = If(dr.Read(), dr(0).ToString(), "")
            dr.Close()
            Return v
        End Function

        Private Sub 存(f As 匯率管理)
            回應(Of Form)(Sub() f.儲存修改_bt.PerformClick(), Sub(m) If m.GetType().Name = "MessageBoxForm" Then m.Close())
        End Sub

        <Test>
        Public Sub 匯率管理_saves_this_months_rate_and_a_past_months_history()
            連線("22")
            執行("DELETE FROM 歷史匯率表")
            執行("UPDATE 匯率表 SET 匯率 = 4.4 WHERE 對應 = N'人民幣兌台幣'")
            執行("INSERT INTO 歷史匯率表 (年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率) VALUES (N'2024', N'01', 4.3, 4.5, 4.4, 30)")
            Dim f As 匯率管理 = 表單.匯率管理
            f.Show()
            Assert.AreEqual("4.4", f.目前匯率_tb.Text)
            Assert.AreEqual(1, f.歷史匯率_dgv.Rows.Count)
            ' This month: a new history row (the month stored as two digits) and the current rate.
            f.修改_bt.PerformClick()
            f.買進匯率_tb.Text = "4.2"
            f.賣出匯率_tb.Text = "4.6"
            f.美金匯率_tb.Text = "31"
            ' Typing new rates leaves the current rate unchanged until the form is saved.
            Assert.AreEqual("4.4", f.目前匯率_tb.Text)
            f.買進匯率_tb.Text = "4.3"
            存(f)
            Assert.AreEqual(Format(Today, "MM"), 查($"SELECT 月 FROM 歷史匯率表 WHERE 年 = N'{Today.Year}'"))
            ' The central rate is the mean of buying and selling: (4.3 + 4.6) / 2 = 4.45.
            Assert.AreEqual("4.45", 查("SELECT 匯率 FROM 匯率表 WHERE 對應 = N'人民幣兌台幣'"))
            Assert.AreEqual(2, f.歷史匯率_dgv.Rows.Count)
            ' A past month with 寫入歷史資料: that month's row is updated, the current rate stays.
            f.寫入歷史資料_cb.Checked = True
            f.DateTimePicker1.Value = New Date(2024, 1, 15)
            f.修改_bt.PerformClick()
            f.買進匯率_tb.Text = "4.1"
            f.賣出匯率_tb.Text = "4.3"
            存(f)
            ' The past month is recalculated as (4.1 + 4.3) / 2 = 4.2, while the current rate
            ' stays at 4.45.
            Assert.AreEqual("4.2", 查("SELECT 中心匯率 FROM 歷史匯率表 WHERE 年 = N'2024' AND 月 = N'01'"))
            Assert.AreEqual("4.45", 查("SELECT 匯率 FROM 匯率表 WHERE 對應 = N'人民幣兌台幣'"))
            ' The existing January row is updated, so no row is added.
            Assert.AreEqual(2, f.歷史匯率_dgv.Rows.Count)
            ' Reopened, it shows this month's rate, not the first month stored.
            f.Close()
            f = 表單.匯率管理
            f.Show()
            ' After reopening, the buying rate shown is this month's 4.3, not January's.
            Assert.AreEqual("4.3", f.買進匯率_tb.Text)
            Assert.AreEqual("4.45", f.目前匯率_tb.Text)
        End Sub
    End Class
End Namespace
