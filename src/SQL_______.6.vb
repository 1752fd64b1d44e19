Namespace RALSATEC
Module SQL_財務管理系統
    ' The rate boxes of 匯率管理 as the parameters of its saves.
    Private Sub 匯率參數()
        ' cmd is shared by every method in this module, so clearing first stops values left by an
        ' earlier call from being sent alongside these six.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@年", 匯率管理.年_tb.Text)
        cmd.Parameters.AddWithValue("@月", 匯率管理.月_tb.Text)
        cmd.Parameters.AddWithValue("@買進匯率", 匯率管理.買進匯率_tb.Text)
        cmd.Parameters.AddWithValue("@賣出匯率", 匯率管理.賣出匯率_tb.Text)
        ' @中心匯率 is filled from 目前匯率_tb, not from a box of the same name. 修改人民幣匯率 reads only this
        ' one of the six values.
        cmd.Parameters.AddWithValue("@中心匯率", 匯率管理.目前匯率_tb.Text)
        cmd.Parameters.AddWithValue("@美金匯率", 匯率管理.美金匯率_tb.Text)
    End Sub
    ' The text fields of 會計科目管理 as the parameters of its update, delete and inserts.
    Private Sub 會計科目參數()
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@會計科目", 會計科目管理.TextBox8.Text)
        ' @編號 from TextBox16 is the key that 修改會計科目 and 刪除會計科目 match on, and the code stored by
        ' the three inserts.
        cmd.Parameters.AddWithValue("@編號", 會計科目管理.TextBox16.Text)
        cmd.Parameters.AddWithValue("@層級", 會計科目管理.ComboBox6.Text)
        cmd.Parameters.AddWithValue("@英文名稱", 會計科目管理.英文名稱_tb.Text)
        cmd.Parameters.AddWithValue("@附註", 會計科目管理.TextBox18.Text)
        cmd.Parameters.AddWithValue("@第一階", 會計科目管理.ComboBox1.Text)
        cmd.Parameters.AddWithValue("@第二階", 會計科目管理.ComboBox3.Text)
    End Sub
    ''' <summary>
    ''' Sets PA20 to a WHERE clause for 查詢公帳控制表. It keeps operating-cost slips (流動 '0') whose 審核人 is
    ''' still empty, the state 新增一筆公帳控制表 leaves a new slip in. It must run before the query, which
    ''' pastes PA20 in as it stands.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_審核人1()
        PA20 = "WHERE (公帳控制表.審核人 LIKE N'') AND (公帳控制表.流動 LIKE N'0')"

    End Sub
    ''' <summary>
    ''' Keeps voided slips: 審核人 starts with 作廢, as written by 營運成本收支單審核_審核人3 (for example 作廢-
    ''' followed by the user name).
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_審核人2()
        PA20 = "WHERE (公帳控制表.審核人 LIKE N'作廢%') AND (公帳控制表.流動 LIKE N'0')"

    End Sub
    ''' <summary>
    ''' Keeps slips that are neither voided nor empty in 審核人, so only those already given an
    ''' approver, still limited to 流動 '0'.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_審核人3()
        PA20 = "WHERE (公帳控制表.審核人 NOT LIKE N'作廢%') AND (公帳控制表.審核人 NOT LIKE N'') AND (公帳控制表.流動 LIKE N'0')"

    End Sub
    ''' <summary>
    ''' One row per slip and line date. The LEFT OUTER JOIN keeps slips without line items, whose
    ''' 申請日期 is then NULL. DISTINCT folds items that share a date, so a slip with items on two dates
    ''' still gives two rows.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢公帳控制表()

        ConnOpen()

        SQL1 = "SELECT DISTINCT 公帳控制表.支付單號 AS 收支單號, 公帳流水帳.日期 AS 申請日期, 公帳控制表.審核日期, 公帳控制表.申請人, 公帳控制表.公司編號 AS [帳本.],公帳控制表.備註 AS 帳本
                         FROM   公帳控制表  LEFT OUTER JOIN   公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號 " & PA20 & " 
                         ORDER BY 公帳流水帳.日期 DESC"
        CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Lists the items of one slip. 收支單號 is used as a LIKE pattern, so it matches exactly unless it
    ''' holds % or _. The INNER JOIN drops items whose 類別 has no matching 會計科目.編號.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢費用清單(ByVal 收支單號 As String)

        ConnOpen()

        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 公帳流水帳.備註 AS 單據編號,
                            公帳流水帳.零用金, 公帳流水帳.支票數 AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.匯率, 
                            公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號, 公帳流水帳.含稅
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE       (公帳流水帳.支付單號 LIKE N'" & 收支單號 & "')
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Third step of the account picker. It lists accounts whose first 7 code characters equal
    ''' ComboBox4, leaving out rows with 停用 or 統制科目 set. For example, ComboBox4 = 1234567 lists
    ''' codes starting 1234567.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢公帳控制表會計科目()

        ConnOpen()

        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE N'" & 財務_收支單申請.ComboBox4.Text & "') AND (停用 = 0) AND (統制科目 = 0)  ORDER BY 會計科目"
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' First step of the picker. It groups accounts by the first 4 code characters with their 第一階
    ''' name, leaving out the 流動資產 group, which the 流動資產 form loads instead.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢最後一筆公帳控制表會計科目()

        ConnOpen()

        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  WHERE  (第一階 NOT LIKE N'流動資產') AND (停用 = 0)  GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Second step. It lists 7-character prefixes under the 4-character choice in ComboBox2,
    ''' skipping level-3 rows. For example, ComboBox2 = 1234 yields groups such as 1234567 with
    ''' their 第二階 names.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢最左邊公帳控制表會計科目()

        ConnOpen()

        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & 財務_收支單申請.ComboBox2.Text & "') AND (層級 NOT LIKE N'3') AND (停用 = 0)  
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        CmdSet_For_dr()


    End Sub
    ''' <summary>
    ''' PA1 and PA2 are used as prefixes with a trailing %, so the caller must fill them first. An
    ''' empty PA2 matches every month of that year, and more than one row can come back.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_查詢匯率()

        ConnOpen()

        SQL1 = "SELECT 中心匯率, 美金匯率 FROM 歷史匯率表 
                WHERE (年 LIKE N'" & PA1 & "%') AND (月 LIKE N'" & PA2 & "%')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_營運成本會計科目查詢()

        ConnOpen()
        ' The keyword is wrapped in % on both sides. An empty box therefore lists every active
        ' account not flagged 統制科目, ordered by code.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (會計科目 LIKE N'%' + @關鍵字 + N'%') AND (停用 = 0) AND (統制科目 = 0) ORDER BY 編號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@關鍵字", 財務_收支單申請.關鍵字查詢會計科目_tb.Text)
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Rewrites one stored line found by its 流水號 (PA10). PA1 to PA9 map to 明細, 支出, 備註, 類別, 收入, 零用金,
    ''' 支票數, 匯率 and 項次, BL1 goes to 含稅, and 日期 comes from the argument. It pairs with 新增公帳流水帳資料,
    ''' which first inserts the blank row.
    ''' </summary>
    Friend Sub SQL_會計科目管理_修改收支單申請表(ByVal 日期 As String)

        ConnOpen()
        SQL1 = "UPDATE 公帳流水帳 SET  日期=N'" & 日期 & "', 明細 = N'" & PA1 & "', 支出 = N'" & PA2 & "', 項次 = N'" & PA9 & "', 
                       備註 = N'" & PA3 & "' , 類別 = N'" & PA4 & "', 收入 = N'" & PA5 & "',
                       零用金 = N'" & PA6 & "', 支票數 = N'" & PA7 & "', 匯率 = N'" & PA8 & "', 含稅 = N'" & BL1 & "'
                WHERE  (流水號 LIKE N'" & PA10 & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_查詢收支單公帳流水號()
        ConnOpen()
        ' Finds the highest 流水號 containing PA19 and returns only its last 4 characters. For
        ' example, a top serial ending 0012 gives 0012. Because ORDER BY compares text, the result
        ' is the newest one only if the matching serials have equal length.
        SQL1 = "SELECT TOP (1) RIGHT(流水號, 4) AS 流水號 FROM 公帳流水帳 WHERE (流水號 LIKE N'%" & PA19 & "%')  ORDER BY 流水號 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_查詢第一筆公帳支付單號()

        ConnOpen()

        ' Returns a row only if a slip numbered PA already exists in 公帳控制表, so it can be used to
        ' check a new number before inserting.
        SQL1 = "SELECT TOP (1)  支付單號 FROM 公帳控制表 WHERE ( 支付單號 LIKE N'" & PA & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_新增一筆公帳控制表()

        ConnOpen()

        ' Creates the slip header with every approval field empty and 流動 and 平帳 at '0'. The empty
        ' 審核人 places the new slip in the list built by SQL_營運成本收支單申請_審核人1. 申請日期 comes from DTP4
        ' and 公司編號 from PA50.
        SQL1 = "INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號,流動,平帳) VALUES (N'" & PA & "', N'" & gUserName & "', N'" & DTP4 & "', N'', N'', N'', N'', N'', N'', N'', N'" & PA50 & "',N'0',N'0')"
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_營運成本收支單申請_修改公帳控制表憑證()

        ConnOpen()
        ' 備註 is set through a parameter from 憑證_tb. The slip is chosen by PA as a LIKE pattern.
        SQL1 = "UPDATE 公帳控制表 SET  備註 = @備註 WHERE ( 支付單號 LIKE N'" & PA & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@備註", 財務_收支單申請.憑證_tb.Text)
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Deletes the header for slip PA. 刪除公帳流水帳_應收用 clears its lines by the same key. Unlike
    ''' 刪除公帳控制表, the key comes from PA rather than the form.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_刪除公帳控制表_應收用()

        ConnOpen()

        SQL1 = "DELETE FROM 公帳控制表 WHERE (支付單號 LIKE N'" & PA & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_刪除公帳流水帳_應收用()

        ConnOpen()

        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 LIKE N'" & PA & "')"
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Inserts a fully filled line: 會計 '1', the 出納, 現金, 備用金, 公帳 and 支票 flags '0', and DTP as both
    ''' 日期 and 出納日期. PA19 and PA21 to PA30 supply the rest in column order. The slip number comes
    ''' from 營運成本收支單號_tb. Unlike the other inserts, it ends with CmdSet_For_DGV.
    ''' </summary>
    Friend Sub SQL_會計科目管理_開立零用金支付單()

        ConnOpen()

        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) 
                    VALUES (N'" & PA19 & "', N'" & PA21 & "', N'" & DTP & "', N'" & PA22 & "', N'" & PA23 & "', N'" & PA24 & "', N'" & PA25 & "', '', 
                            N'" & gUserName & "', N'" & 財務_收支單申請.營運成本收支單號_tb.Text & "', N'" & PA26 & "', '1', '0', '0', '0', '0', '0', '" & DTP & "', N'" & PA27 & "', 
                            N'" & PA28 & "', N'" & PA29 & "', N'" & PA30 & "')"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單申請_刪除公帳控制表()

        ConnOpen()
        ' Exact-match delete through a parameter. It only removes the header; 刪除公帳流水帳 removes the
        ' lines for the same number.
        SQL1 = "DELETE FROM 公帳控制表 WHERE (支付單號 = @支付單號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@支付單號", 財務_收支單申請.營運成本收支單號_tb.Text)
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_刪除公帳流水帳()

        ConnOpen()
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 = @支付單號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@支付單號", 財務_收支單申請.營運成本收支單號_tb.Text)
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_刪除公帳流水帳支付單號()

        ConnOpen()

        ' Removes only the one item whose 項次 equals 選擇項次_tb on the current slip.
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 = @支付單號 AND 項次 = @項次)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@支付單號", 財務_收支單申請.營運成本收支單號_tb.Text)
        cmd.Parameters.AddWithValue("@項次", 財務_收支單申請.選擇項次_tb.Text)
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_修改公帳流水帳支付單號()

        ConnOpen()
        ' Renumbers the item whose 項次 matches PA17 to PA18 on the current slip. The slip is a
        ' parameter, while both item numbers are pasted into the text.
        SQL1 = "UPDATE 公帳流水帳 SET 項次 = N'" & PA18 & "' WHERE (支付單號 = @支付單號 AND 項次 LIKE N'" & PA17 & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@支付單號", 財務_收支單申請.營運成本收支單號_tb.Text)
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_營運成本收支單申請_查詢最後一筆公帳支付單號()

        ConnOpen()

        ' Returns the highest 項次 on slip PA, or no row for a slip without items. The order follows
        ' the column's own type.
        SQL1 = "SELECT TOP(1) 項次 FROM 公帳流水帳 WHERE 支付單號 LIKE N'" & PA & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單申請_新增公帳流水帳資料()

        ConnOpen()
        ' Adds a placeholder line: amounts '0', 明細 and 備註 empty, 含稅 '0', currency and account from
        ' the form. 項次 comes from PA15 and 匯率 from PA16. Its 流水號 (PA19) is what 修改收支單申請表 later
        ' matches to fill in the real values.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註, 含稅) VALUES (N'" & PA19 & "', N'" & 財務_收支單申請.幣別_cb.Text & "', N'" & DTP & "', N'" & 財務_收支單申請.ComboBox6.Text & "', N'0', N'0', N'', N'" & gUserName & "', N'" & 財務_收支單申請.營運成本收支單號_tb.Text & "', N'" & PA15 & "', N'0', N'0', N'0', N'0', N'0', N'0', N'" & DTP & "', N'0', N'0', N'" & PA16 & "', N'' ,'0')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_匯率管理_歷史匯率清單()

        ConnOpen()

        ' Newest first, ordered by year then month.
        SQL1 = "SELECT 年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率 FROM 歷史匯率表 ORDER BY 年 DESC, 月 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_匯率管理_查詢指定匯率()

        ConnOpen()

        ' Loads the rates for the year and month typed in the boxes. Both are prefixes, so an
        ' empty month box matches any month of that year.
        SQL1 = "SELECT 買進匯率, 賣出匯率, 中心匯率, 美金匯率 FROM 歷史匯率表 WHERE (年 LIKE N'" & 匯率管理.年_tb.Text & "%') AND (月 LIKE N'" & 匯率管理.月_tb.Text & "%')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_匯率管理_修改匯率()

        ConnOpen()

        ' Updates every row whose 年 and 月 start with the typed values, so a partial or empty box
        ' can change more than one month.
        SQL1 = "UPDATE 歷史匯率表 SET 買進匯率 = @買進匯率, 賣出匯率 = @賣出匯率, 中心匯率 = @中心匯率, 
                                      美金匯率 = @美金匯率  
                WHERE (年 LIKE @年 + N'%') AND (月 LIKE @月 + N'%')"
        匯率參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_匯率管理_新增匯率()

        ConnOpen()

        ' All six values come from 匯率參數, which must run after SQL1 is set and before
        ' CmdSet_For_dr. The methods here call it in that order.
        SQL1 = "INSERT INTO 歷史匯率表 (年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率) VALUES (@年, @月,
                          @買進匯率, @賣出匯率, @中心匯率, @美金匯率)"
        匯率參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_匯率管理_查詢人民幣匯率()

        ConnOpen()
        ' Reads the single 匯率 row keyed by 對應 = 人民幣兌台幣. 修改人民幣匯率 writes to the same row.
        SQL1 = "SELECT 匯率 FROM 匯率表 WHERE (對應 = N'人民幣兌台幣')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_匯率管理_修改人民幣匯率()

        ConnOpen()
        ' Takes its value from 目前匯率_tb through @中心匯率. 匯率參數 adds all six values, and the statement
        ' uses only this one.
        SQL1 = "UPDATE 匯率表 SET 匯率 = @中心匯率 WHERE (對應 = N'人民幣兌台幣')"
        匯率參數()
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_會計科目管理_查詢會計科目()

        ConnOpen()

        ' ComboBox2 is a prefix, so an empty box lists every account. 顯示 and 顯示_1 come back under
        ' the aliases melsalin and sellanex, and any grid code must use those names.
        SQL1 = "SELECT 第一階, 第二階, 會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 顯示 AS melsalin ,顯示_1 AS sellanex FROM  會計科目 WHERE 編號 LIKE N'" & 會計科目管理.ComboBox2.Text & "%' ORDER BY  編號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_會計科目管理_查詢第一階編號()

        ConnOpen()

        ' Same first-level grouping as the picker, but over all accounts, including disabled ones
        ' and 流動資產.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目 GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_查詢第二階編號()

        ConnOpen()

        ' Lists second-level prefixes under ComboBox2, limited to the 層級 chosen in ComboBox5.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & 會計科目管理.ComboBox2.Text & "') AND (層級 LIKE N'" & 會計科目管理.ComboBox5.Text & "')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_查詢最後一筆編號1()

        ConnOpen()

        ' Returns the largest 7-character prefix among level-2 accounts under ComboBox2. For
        ' example, with 1234001 and 1234002 present it returns 1234002. It compares text, so it
        ' relies on codes of equal length.
        SQL1 = "SELECT TOP (1) LEFT(編號, 7) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & 會計科目管理.ComboBox2.Text & "') AND (層級 LIKE N'2') 
                                GROUP BY   LEFT(編號, 7) ORDER BY   編號 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_查詢最後一筆編號2()

        ConnOpen()

        ' Same idea one level down. It returns the largest 10-character code among level-3
        ' accounts under the 7-character prefix in ComboBox4.
        SQL1 = "SELECT TOP (1) LEFT(編號, 10) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 7) LIKE N'" & 會計科目管理.ComboBox4.Text & "') AND (層級 LIKE N'3') 
                                GROUP BY   LEFT(編號, 10) ORDER BY   編號 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_修改會計科目()

        ConnOpen()

        ' Concatenating a Boolean Checked value into the string gives the text True or False, and
        ' that text is what is written to 統制科目, 抵銷科目 and 停用. The other fields come from 會計科目參數.
        SQL1 = "UPDATE 會計科目 SET 會計科目 = @會計科目, 層級 = @層級, 
                                    英文名稱 = @英文名稱, 統制科目 = N'" & 會計科目管理.統制科目_cb.Checked & "',   
                                    抵銷科目 = N'" & 會計科目管理.抵銷科目_cb.Checked & "', 停用 = N'" & 會計科目管理.停用_cb.Checked & "', 
                                    附註 = @附註, 第一階 = @第一階, 第二階 = @第二階 
                                    
                WHERE 編號 = @編號"
        會計科目參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_刪除會計科目()

        ConnOpen()

        ' Deletes the exact 編號 from TextBox16. 會計科目參數 adds the other fields too, and this
        ' statement uses only @編號.
        SQL1 = "DELETE FROM 會計科目 WHERE (編號 = @編號)"
        會計科目參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_查詢會計科目編號()

        ConnOpen()

        ' Used as an existence check. It returns a row when the code in TextBox16 is already
        ' taken, matched as a LIKE pattern.
        SQL1 = "SELECT 編號 FROM 會計科目 WHERE 編號 LIKE N'" & 會計科目管理.TextBox16.Text & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_快速修改會計科目()

        ConnOpen()

        ' Grid-driven edit with all values passed in through PA1 to PA9 and the key in PA11. It
        ' also turns 顯示 and 顯示_1 back to '1', which the single-month report filters on.
        SQL1 = "UPDATE 會計科目 SET 會計科目 = N'" & PA1 & "', 層級 = N'" & PA2 & "', 英文名稱 = N'" & PA3 & "', 統制科目 = N'" & PA4 & "', 抵銷科目 = N'" & PA5 & "', 停用 = N'" & PA6 & "', 附註 = N'" & PA7 & "', 第一階 = N'" & PA8 & "', 第二階 = N'" & PA9 & "' , 顯示 = N'1' , 顯示_1 = N'1'
                WHERE  編號 LIKE N'" & PA11 & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_新增會計科目編號1()

        ConnOpen()
        ' Level-1 insert: both 第一階 and 第二階 take the account's own name from @會計科目.
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示, 顯示_1) 
                                  VALUES (@會計科目, @編號, @層級, @英文名稱, N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', @附註, @會計科目, @會計科目, '1', '1')"
        會計科目參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目管理_新增會計科目編號2()

        ConnOpen()
        ' Level-2 insert: 第一階 comes from ComboBox1, and 第二階 is the account's own name.
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示, 顯示_1) 
                                  VALUES (@會計科目, @編號, @層級, @英文名稱, N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', @附註, @第一階, @會計科目, '1', '1' )"
        會計科目參數()
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目管理_新增會計科目編號3()

        ConnOpen()
        ' Level-3 insert: both parent names come from the form's combo boxes.
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示, 顯示_1) 
                                  VALUES (@會計科目, @編號, @層級, @英文名稱, N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', @附註, @第一階, @第二階, '1', '1' )"
        會計科目參數()
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_審核人1()
        ' Sets PA, not PA20, for 查詢收支單審核. It keeps slips with no approver yet.
        PA = "WHERE (審核人 LIKE N'') "

    End Sub
    Friend Sub SQL_營運成本收支單審核_審核人2()
        ' Keeps slips voided by 審核人3 below, whose 審核人 starts with 作廢.
        PA = "WHERE (審核人 LIKE N'作廢%') "

    End Sub
    ''' <summary>
    ''' Voids the slip shown in the review form by writing 作廢- plus the user name into 審核人, with DTP
    ''' as the date. From then on, every NOT LIKE N'作廢%' filter in this module leaves the slip out.
    ''' </summary>
    Friend Sub SQL_營運成本收支單審核_審核人3()

        ConnOpen()

        SQL1 = "UPDATE 公帳控制表 SET 審核人 = N'作廢-" & gUserName & "', 審核日期 = N'" & DTP & "' WHERE (支付單號 = N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_查詢收支單審核()

        ConnOpen()

        ' PA is pasted in after the join and must hold the whole WHERE clause set by 審核人1 or 審核人2,
        ' or be empty.
        SQL1 = "SELECT DISTINCT  公帳控制表.支付單號 AS 收支單號, 公帳流水帳.日期 AS 申請日期, 公帳控制表.審核日期, 公帳控制表.申請人,公帳控制表.備註, 公帳控制表.公司編號
                        FROM      公帳控制表 LEFT OUTER JOIN 公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號   " & PA & " 
                        ORDER BY 收支單號 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單審核_查詢費用清單()

        ConnOpen()
        ' Review version of the item list. Here 備註 is shown as 票期, and 零用金 and 支票數 are cast to
        ' money.
        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            Cast(公帳流水帳.零用金 AS money) AS 零用金, Cast(公帳流水帳.支票數 AS money) AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號, 公帳流水帳.含稅
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳流水帳.支付單號 LIKE N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "')
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單審核_查詢圖片流水號()

        ConnOpen()
        ' Lists stored signature images by 圖片流水號, newest first, for picking one by its code.
        SQL1 = "SELECT 圖片流水號 AS 圖檔編碼, 簽名檔人名 FROM GCM主管簽名檔管理 ORDER BY 圖片流水號 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單審核_查詢簽名檔圖片()

        ConnOpen()
        ' Fetches one image for the code in 圖片編碼_tb, the same code 修改公帳控制表 saves as 核准圖檔.
        SQL1 = "SELECT 簽名檔圖片 FROM GCM主管簽名檔管理 WHERE 圖片流水號 LIKE N'" & 財務_收支單審核.圖片編碼_tb.Text & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_查詢簽名編碼()

        ConnOpen()
        ' Returns a row only when the code typed in 驗證碼_tb is already stored on some slip.
        SQL1 = "SELECT 簽名編碼 FROM 公帳控制表 WHERE 簽名編碼 = @簽名編碼"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@簽名編碼", 財務_收支單審核.驗證碼_tb.Text)
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_修改公帳控制表()

        ConnOpen()

        ' Approves the slip. 審核人 comes from PA, both dates from DTP, 出納 is the current user, and
        ' the image code and signature code are stored from the form. 修改公帳流水帳 then marks the
        ' slip's lines the same way.
        SQL1 = "UPDATE 公帳控制表 SET 審核人 = N'" & PA & "', 審核日期 = N'" & DTP & "', 核准圖檔 = @核准圖檔, 簽名編碼 = @簽名編碼, 出納 = N'" & gUserName & "', 出納日期 = N'" & DTP & "'
                WHERE (支付單號 = @支付單號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@核准圖檔", 財務_收支單審核.圖片編碼_tb.Text)
        cmd.Parameters.AddWithValue("@簽名編碼", 財務_收支單審核.驗證碼_tb.Text)
        cmd.Parameters.AddWithValue("@支付單號", 財務_收支單審核.營運成本收支單號_tb.Text)
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳()

        ConnOpen()

        ' Sets 出納 to '1' on every line of the reviewed slip. 對帳表 shows this as 點交.
        SQL1 = "UPDATE 公帳流水帳 SET 出納 = N'1', 出納日期 = N'" & DTP & "'
                WHERE (支付單號 LIKE N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "')"
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳備用金()

        ConnOpen()
        ' The three methods that follow each set one handover flag to '1' for a single item,
        ' chosen by 項次 = PA1. This one sets 備用金, 現金 is next and 公帳 last. 對帳表 reports them as
        ' 零用金點交, 現金點交 and 支出點交.
        SQL1 = "UPDATE 公帳流水帳 SET  備用金 = N'1' WHERE (支付單號 LIKE N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "' AND 項次 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳現金()

        ConnOpen()
        SQL1 = "UPDATE 公帳流水帳 SET  現金 = N'1' WHERE (支付單號 LIKE N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "' AND 項次 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳支出()

        ConnOpen()
        SQL1 = "UPDATE 公帳流水帳 SET  公帳 = N'1' WHERE (支付單號 LIKE N'" & 財務_收支單審核.營運成本收支單號_tb.Text & "' AND 項次 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢清單純日期()
        ConnOpen()
        ' Lists the distinct line dates in the picked range, leaving out voided slips. The range
        ' is written as yyyy/MM/dd text, so BETWEEN includes both ends and compares correctly only
        ' if 日期 is stored in that same format. PA51 is pasted after the first condition, so it
        ' must be empty or start with AND.
        SQL1 = "SELECT 公帳流水帳.日期 FROM 公帳控制表  LEFT OUTER JOIN  公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號
                WHERE (公帳控制表.審核人 NOT LIKE N'作廢%') " & PA51 & "  AND (公帳流水帳.日期
                       BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                GROUP BY 公帳流水帳.日期
                ORDER BY 公帳流水帳.日期 DESC"

        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢清單()
        ConnOpen()

        ' Same filters as the date list, but with one row per line rather than per date. A slip
        ' therefore repeats once for each of its items.
        SQL1 = "SELECT 公帳控制表.支付單號 AS 收支單號, 公帳控制表.申請人, 公帳流水帳.日期 , 公帳控制表.審核人, 公帳控制表.審核日期, 公帳控制表.核准圖檔,  公帳控制表.簽名編碼 
                FROM 公帳控制表 LEFT OUTER JOIN  公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號
                WHERE (公帳控制表.審核人 NOT LIKE N'作廢%' ) " & PA51 & "  AND 
                (公帳流水帳.日期 BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                ORDER BY 公帳流水帳.日期 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢清單2()

        ConnOpen()
        ' Totals per year (the first 4 characters of 日期), account, currency and rate. For example,
        ' two lines of 支出 100 and 50 in the same account, year, currency and rate give one row
        ' with 支出 150. SQL2 and PA51 must each be empty or start with AND.
        SQL1 = "SELECT      LEFT(公帳流水帳.日期, 4) AS 日期, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 
                            會計科目.會計科目 AS 子細項, SUM(公帳流水帳.零用金) AS 零用金, SUM(公帳流水帳.支票數) 
                            AS 支票, SUM(Cast(公帳流水帳.收入 AS money)) AS 收入, SUM(Cast(公帳流水帳.支出 AS money)) AS 支出, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.匯率
                FROM        公帳控制表 RIGHT OUTER JOIN
                            公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號 RIGHT OUTER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳流水帳.日期 BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' 
                            AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "') " & SQL2 & PA51 & "  AND (公帳控制表.審核人 NOT LIKE N'作廢%')
                GROUP BY    會計科目.第一階, 會計科目.第二階, 會計科目.會計科目, LEFT(會計科目.編號, 7), 
                            LEFT(公帳流水帳.日期, 4), 公帳流水帳.銀行, 公帳流水帳.匯率
                ORDER BY    幣別, LEFT(公帳流水帳.日期, 4), LEFT(會計科目.編號, 7)"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢清單3()

        ConnOpen()
        ' Same totals, but both ends of the range come from 申請日期_dtp, so it covers that single
        ' day.
        SQL1 = "SELECT      LEFT(公帳流水帳.日期, 4) AS 日期, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 
                            會計科目.會計科目 AS 子細項, SUM(公帳流水帳.零用金) AS 零用金, SUM(公帳流水帳.支票數) 
                            AS 支票, SUM(Cast(公帳流水帳.收入 AS money)) AS 收入, SUM(Cast(公帳流水帳.支出 AS money)) AS 支出, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.匯率
                FROM        公帳控制表 RIGHT OUTER JOIN
                            公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號 RIGHT OUTER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳流水帳.日期 BETWEEN '" & Format(財務_收支單一覽表.申請日期_dtp.Value, "yyyy/MM/dd") & "' 
                            AND '" & Format(財務_收支單一覽表.申請日期_dtp.Value, "yyyy/MM/dd") & "') " & SQL2 & PA51 & "  AND (公帳控制表.審核人 NOT LIKE N'作廢%')
                GROUP BY    會計科目.第一階, 會計科目.第二階, 會計科目.會計科目, LEFT(會計科目.編號, 7), 
                            LEFT(公帳流水帳.日期, 4), 公帳流水帳.銀行, 公帳流水帳.匯率
                ORDER BY    幣別, LEFT(公帳流水帳.日期, 4), LEFT(會計科目.編號, 7)"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢清單4()

        ConnOpen()

        ' Line detail in the date range for the one account whose name matches PA56, ordered by
        ' slip.
        SQL1 = "SELECT     公帳流水帳.項次, 公帳流水帳.支付單號,  會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            Cast(公帳流水帳.零用金 AS money) AS 零用金, Cast(公帳流水帳.支票數 AS money) AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號 INNER JOIN
                            公帳控制表 ON 公帳流水帳.支付單號 = 公帳控制表.支付單號
                WHERE      (公帳流水帳.日期 BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' 
                            AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "') " & SQL2 & PA51 & "  
                            AND (公帳控制表.審核人 NOT LIKE N'作廢%') AND (會計科目.會計科目  LIKE N'" & PA56 & "') 
                ORDER BY    公帳流水帳.支付單號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢費用清單()

        ConnOpen()
        ' Line detail for lines whose 日期 matches the pattern in PA55, with the same SQL2 and PA51
        ' filters and voided slips left out.
        SQL1 = "SELECT     公帳流水帳.項次, 公帳流水帳.支付單號,  會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            Cast(公帳流水帳.零用金 AS money) AS 零用金, Cast(公帳流水帳.支票數 AS money) AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號 INNER JOIN
                            公帳控制表 ON 公帳流水帳.支付單號 = 公帳控制表.支付單號
                WHERE      (公帳流水帳.日期 LIKE N'" & PA55 & "') " & SQL2 & PA51 & "  AND (公帳控制表.審核人 NOT LIKE N'作廢%') 
                ORDER BY    公帳流水帳.支付單號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單一覽表_查詢簽名檔圖片()

        ConnOpen()
        ' Same image lookup as in review, keyed by this form's 圖片編碼_tb.
        SQL1 = "SELECT 簽名檔圖片 FROM GCM主管簽名檔管理 WHERE 圖片流水號 LIKE N'" & 財務_收支單一覽表.圖片編碼_tb.Text & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_剔除存檔新增()

        ConnOpen()
        ' Stores the account name in PA1 into the exclusion list. 剔除存檔比對 can be run first to see
        ' whether the name is already there.
        SQL1 = "INSERT INTO  剔除會科存檔 (剔除會科) VALUES (N'" & PA1 & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_剔除存檔比對()

        ConnOpen()
        ' Returns a row when PA1 is already in the exclusion list, matched as a LIKE pattern.
        SQL1 = "SELECT  剔除會科  FROM  剔除會科存檔 WHERE 剔除會科 LIKE N'" & PA1 & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_剔除存檔()

        ConnOpen()
        SQL1 = "SELECT  剔除會科  FROM  剔除會科存檔"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_剔除會科()

        ConnOpen()
        ' The inner query lists each account used on slips whose 審核日期 starts with PA. TOP (100)
        ' PERCENT is what lets SQL Server accept ORDER BY inside a derived table, and it does not
        ' fix the order of the outer result. The RIGHT OUTER JOIN keeps every such account, even
        ' when no button or report row matches.
        SQL1 = "SELECT    GCM系統選擇按鈕.選擇, QQ.會計科目, QQ.類別, YD客製報表2.現金 AS 金額
                FROM      GCM系統選擇按鈕 LEFT OUTER JOIN YD客製報表2 ON GCM系統選擇按鈕.選擇 = YD客製報表2.流水號 RIGHT OUTER JOIN
                         (SELECT    TOP (100) PERCENT 會計科目.會計科目, 公帳流水帳.類別
                          FROM      公帳流水帳 INNER JOIN 會計科目 ON 公帳流水帳.類別 = 會計科目.編號 INNER JOIN 
                                    公帳控制表 ON 公帳流水帳.支付單號 = 公帳控制表.支付單號
                          WHERE    (公帳控制表.審核日期 LIKE N'" & PA & "%')
                          GROUP BY  會計科目.會計科目, 公帳流水帳.類別
                          ORDER BY    公帳流水帳.類別) AS QQ ON GCM系統選擇按鈕.按鈕 = QQ.會計科目"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表()
        ConnOpen()
        ' Reconciliation view with one row per line. Rows with a NULL 匯率 or a voided slip drop
        ' out, and so do accounts starting 9999. PA20, PA19, PA18, PA51 and SQL2 are pasted in one
        ' after another, so each must be empty or a clause that starts with AND.
        SQL1 = "SELECT      公帳控制表.支付單號 AS 收支單號, 公帳控制表.申請人, 公帳流水帳.日期 AS 申請日期, 公帳控制表.審核人, 
                            公帳控制表.審核日期, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途與內容, 
                            公帳流水帳.零用金, 公帳流水帳.支票數 AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註, 公帳流水帳.會計, 公帳流水帳.日期 AS 作帳日期, 
                            公帳流水帳.出納 AS 點交, 公帳流水帳.出納日期 AS 點交日期, 公帳流水帳.備用金 AS 零用金點交, 
                            公帳流水帳.支票 AS 支票兌現, 公帳流水帳.現金 AS 現金點交, 公帳流水帳.公帳 AS 支出點交, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號 FULL OUTER JOIN
                            公帳控制表 ON 公帳流水帳.支付單號 = 公帳控制表.支付單號
                WHERE      (公帳控制表.審核人 NOT LIKE N'作廢%') AND (公帳流水帳.匯率 IS NOT NULL) " & PA20 & PA19 & PA18 & PA51 & SQL2 & " AND (會計科目.會計科目 NOT LIKE N'9999%')
                ORDER BY    收支單號 DESC, 公帳流水帳.項次"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_查詢最後一筆年份清單()

        ConnOpen()

        ' Same year list as 營運報表_年份查詢, newest first.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"

        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改會計()

        ConnOpen()

        ' This and the next five methods turn NULL flags into '0', the value new lines get at
        ' insert, so LIKE tests and the grid see a value. Here the column is 會計; 出納, 現金, 備用金, 公帳
        ' and 支票 follow.
        SQL1 = "UPDATE 公帳流水帳 SET 會計 = N'0' WHERE (會計 IS NULL)"

        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改出納()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 出納 = N'0' WHERE (出納 IS NULL)"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改現金()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 現金 = N'0' WHERE (現金 IS NULL)"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改備用金()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 備用金 = N'0' WHERE (備用金 IS NULL)"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改公帳()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 公帳 = N'0' WHERE (公帳 IS NULL)"

        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改支票()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 支票 = N'0' WHERE (支票 IS NULL)"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改日期()

        ConnOpen()

        ' 日期 and then 出納日期 get an empty string instead of NULL.
        SQL1 = "UPDATE 公帳流水帳 SET 日期 = N'' WHERE (日期 IS NULL)"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改出納日期()

        ConnOpen()

        SQL1 = "UPDATE 公帳流水帳 SET 出納日期 = N'' WHERE (出納日期 IS NULL)"

        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運成本收支單對帳表_修改對帳記錄存檔()

        ConnOpen()

        ' Saves the four handover flags (現金 PA15, 備用金 PA14, 公帳 PA13, 支票 PA12) for the item matched
        ' by slip PA11 and item PA10. These patterns have no N prefix, unlike most of this module.
        SQL1 = "UPDATE 公帳流水帳 SET 現金 = N'" & PA15 & "', 備用金 = N'" & PA14 & "', 
                                      公帳 = N'" & PA13 & "', 支票 = N'" & PA12 & "' 
                WHERE  支付單號   LIKE       '" & PA11 & "' AND 項次 Like '" & PA10 & "'"

        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運報表_年份查詢()

        ConnOpen()
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_營運報表_查詢清單()

        ConnOpen()
        ' Each derived table sums converted amounts for the chosen year. EERR works per full code
        ' as Σ收入×匯率 − Σ支出×匯率. QQWW per 4-character prefix and WWEE per 7-character prefix also add
        ' 零用金×匯率 and 支票數×匯率. For example, 收入 100 and 支出 30 at 匯率 4 give 280 at detail level, plus
        ' 40 at the upper levels if 零用金 is 10.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) 
                                       AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_3 ON 公帳流水帳_3.類別 = 會計科目_3.編號
                                WHERE " & PA33 & " LIKE N'" & 財務_決算表.年份_cb.Text & "') " & SQL4 & PA53 & " AND (公帳控制表_3.審核人 NOT LIKE N'作廢%')
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_2 ON 公帳流水帳_2.類別 = 會計科目_2.編號
                                WHERE " & PA32 & " LIKE N'" & 財務_決算表.年份_cb.Text & "') " & SQL3 & PA52 & " AND (公帳控制表_2.審核人 NOT LIKE N'作廢%')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_1 ON 公帳流水帳_1.類別 = 會計科目_1.編號
                                WHERE " & PA31 & " LIKE N'" & 財務_決算表.年份_cb.Text & "') " & SQL2 & PA51 & " AND (公帳控制表_1.審核人 NOT LIKE N'作廢%')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE (會計科目.停用 = 0)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_營運報表_查詢單月份清單()

        ConnOpen()
        ' Same report for one month. The pattern is the year, a slash and PA36, and only accounts
        ' with 顯示 = 1 are counted. 金額 repeats 細項金額 under a second name.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) 
                                       AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_3 ON 公帳流水帳_3.類別 = 會計科目_3.編號
                                WHERE " & PA33 & " LIKE N'" & 財務_決算表.年份_cb.Text & "/" & PA36 & "') AND (會計科目_3.顯示 = 1) " & SQL4 & PA53 & "   AND (公帳控制表_3.審核人 NOT LIKE N'作廢%')
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_2 ON 公帳流水帳_2.類別 = 會計科目_2.編號
                                WHERE " & PA32 & " LIKE N'" & 財務_決算表.年份_cb.Text & "/" & PA36 & "') AND (會計科目_2.顯示 = 1) " & SQL3 & PA52 & "   AND (公帳控制表_2.審核人 NOT LIKE N'作廢%')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號 INNER JOIN
                                       會計科目 AS 會計科目_1 ON 公帳流水帳_1.類別 = 會計科目_1.編號
                                WHERE " & PA31 & " LIKE N'" & 財務_決算表.年份_cb.Text & "/" & PA36 & "') AND (會計科目_1.顯示 = 1) " & SQL2 & PA51 & "   AND (公帳控制表_1.審核人 NOT LIKE N'作廢%')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE (會計科目.停用 = 0)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_多帳本選擇()

        ConnOpen()

        ' Lists each 公司清單 row with its 是否 value shown as 選擇.
        SQL1 = "SELECT 公司編號 AS 帳本,是否 AS 選擇 FROM 公司清單"

        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_財務流動資產申請_審核人1()
        ' Filter for 查詢公帳控制表 below. It keeps current-asset slips (流動 '1') with no approver that
        ' have not been marked 平帳.
        PA20 = "WHERE (審核人 LIKE N'') AND  (流動 LIKE N'1') AND (平帳 NOT LIKE N'1')"

    End Sub
    Friend Sub SQL_財務流動資產申請_審核人2()
        ' Voided current-asset slips.
        PA20 = "WHERE (審核人 LIKE N'作廢%') AND (流動 LIKE N'1')"

    End Sub
    Friend Sub SQL_財務流動資產申請_審核人3()
        ' Current-asset slips that are not voided and already marked 平帳 by 平帳申請.
        PA20 = "WHERE (審核人 NOT LIKE N'作廢%')  AND  (流動 LIKE N'1') AND (平帳 LIKE N'1')"

    End Sub
    Friend Sub SQL_財務流動資產申請_查詢公帳控制表()

        ConnOpen()
        ' PA20 must hold the full WHERE clause from one of the three methods above. This list
        ' reads 申請日期 from the header instead of joining to the lines.
        SQL1 = "SELECT 支付單號 AS 收支單號, 申請日期, 審核日期, 申請人,公司編號 FROM 公帳控制表 " & PA20 & " ORDER BY 收支單號 DESC"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_財務流動資產申請_新增一筆公帳控制表()

        ConnOpen()
        ' Same as the operating-cost header insert, except that 流動 is '1' and 簽名編碼 is set to
        ' empty. The 流動 value is what keeps the two slip kinds in separate lists.
        SQL1 = "INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號, 簽名編碼,流動,平帳) VALUES (N'" & PA & "', N'" & gUserName & "', N'" & DTP4 & "', N'', N'', N'', N'', N'', N'', N'', N'" & PA50 & "', N'',N'1',N'0')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_查詢最後一筆公帳控制表會計科目()

        ConnOpen()
        ' Only the 流動資產 group here, the opposite of the operating-cost picker. PA51 must be empty
        ' or start with AND.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  WHERE (第一階 LIKE N'流動資產') AND (停用 = 0) " & PA51 & " GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_查詢最左邊公帳控制表會計科目()

        ConnOpen()
        ' Second step for the current-asset form, keyed by its own ComboBox2.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & 財務_流動資產申請.ComboBox2.Text & "') AND (層級 NOT LIKE N'3') AND (停用 = 0) " & PA51 & " 
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_查詢公帳控制表會計科目()

        ConnOpen()
        ' Third step, keyed by this form's ComboBox4, with the same 停用 and 統制科目 exclusions.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE N'" & 財務_流動資產申請.ComboBox4.Text & "') AND (停用 = 0) AND (統制科目 = 0) " & PA51 & " ORDER BY 會計科目"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_平帳申請(ByVal 支付單號 As String)

        ConnOpen()
        ' Sets 平帳 to '1'. That moves the slip out of the 審核人1 list and into the 審核人3 list above.
        SQL1 = "UPDATE 公帳控制表 SET 平帳=N'1' WHERE 支付單號 LIKE N'" & 支付單號 & "'"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_刪除公帳控制表()

        ConnOpen()
        ' Both deletes use the slip number from the current-asset form as a LIKE pattern. The
        ' lines are removed separately by the next method.
        SQL1 = "DELETE FROM 公帳控制表 WHERE (支付單號 LIKE N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_刪除公帳流水帳()

        ConnOpen()
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 LIKE N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_開立零用金支付單()

        ConnOpen()
        ' Same layout as the operating-cost version, but 日期 comes from DTP4 while 出納日期 still comes
        ' from DTP.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) 
                    VALUES (N'" & PA19 & "', N'" & PA21 & "', N'" & DTP4 & "', N'" & PA22 & "', N'" & PA23 & "', N'" & PA24 & "', N'" & PA25 & "', '', 
                            N'" & gUserName & "', N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "', N'" & PA26 & "', '1', '0', '0', '0', '0', '0', '" & DTP & "', N'" & PA27 & "', 
                            N'" & PA28 & "', N'" & PA29 & "', N'" & PA30 & "')"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_財務流動資產申請_新增公帳流水帳資料()

        ConnOpen()
        ' Placeholder line as in the operating-cost form, with 日期 taken from DTP3 instead of DTP.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註, 含稅) VALUES (N'" & PA19 & "', N'" & 財務_流動資產申請.幣別_cb.Text & "', N'" & DTP3 & "', N'" & 財務_流動資產申請.ComboBox6.Text & "', N'0', N'0', N'', N'" & gUserName & "', N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "', N'" & PA15 & "', N'0', N'0', N'0', N'0', N'0', N'0', N'" & DTP & "', N'0', N'0', N'" & PA16 & "', N'' ,'0')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_修改公帳流水帳支付單號()

        ConnOpen()
        ' Renumbers item PA17 to PA18 on the current-asset slip, with both values pasted into the
        ' text.
        SQL1 = "UPDATE 公帳流水帳 SET 項次 = N'" & PA18 & "' WHERE (支付單號 LIKE N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "' AND 項次 LIKE N'" & PA17 & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_刪除公帳流水帳支付單號()

        ConnOpen()
        ' Removes the selected item from the current-asset slip. Both keys are LIKE patterns taken
        ' from the form.
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 LIKE N'" & 財務_流動資產申請.營運成本收支單號_tb.Text & "' AND 項次 LIKE N'" & 財務_流動資產申請.選擇項次_tb.Text & "')"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_財務流動資產申請_查詢費用清單(ByVal 收支單號 As String)

        ConnOpen()
        ' Adds 日期 as 作帳日期 and shows 備註 as 票期, unlike the operating-cost item list.
        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 公帳流水帳.日期 AS 作帳日期, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            公帳流水帳.零用金, 公帳流水帳.支票數 AS 支票, Cast(公帳流水帳.收入 AS money) AS 收入, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 
                            公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號, 公帳流水帳.含稅
                FROM        公帳流水帳 INNER JOIN   會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE       (公帳流水帳.支付單號 LIKE N'" & 收支單號 & "')
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()

    End Sub
    Friend Sub SQL_財務流動資產申請_修改收支單申請表()

        ConnOpen()
        ' Same field mapping as 修改收支單申請表 above, except that 日期 is left unchanged.
        SQL1 = "UPDATE 公帳流水帳 SET  明細 = N'" & PA1 & "', 支出 = N'" & PA2 & "', 項次 = N'" & PA9 & "', 
                       備註 = N'" & PA3 & "' , 類別 = N'" & PA4 & "', 收入 = N'" & PA5 & "',
                       零用金 = N'" & PA6 & "', 支票數 = N'" & PA7 & "', 匯率 = N'" & PA8 & "', 含稅 = N'" & BL1 & "'
                WHERE  (流水號 LIKE N'" & PA10 & "')"
        CmdSet_For_dr()

    End Sub

End Module

End Namespace
