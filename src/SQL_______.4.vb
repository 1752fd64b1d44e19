Namespace RALSATEC
''' <summary>
''' Each Sub below calls ConnOpen, leaves one SQL statement in the shared SQL1 field and then calls
''' CmdSet_For_dr or CmdSet_For_DGV with no arguments. Inputs come either from form controls read
''' directly or from shared fields such as PA, PA1 to PA58, SQL2 and SQL3. A caller therefore has to
''' set those fields right before each call, and the same field carries different columns in
''' different routines.
''' </summary>
Module SQL_業務管理系統
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside an N'...' literal, so O'Neil becomes
    ''' O''Neil. Nothing else is escaped, so %, _ and [ in the text still act as wildcards when the
    ''' result is used in a LIKE pattern.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Builds a LIKE pattern that matches the text literally. Quotes are doubled first, then [
    ''' becomes [[], % becomes [%] and _ becomes [_]. The bracket step has to run first, or the
    ''' brackets added for % and _ would be escaped again; a_b'[ becomes a[_]b''[[].
    ''' </summary>
    Private Function SqlLike(value As String) As String
        Return Replace(Replace(Replace(SqlText(value), "[", "[[]"), "%", "[%]"), "_", "[_]")
    End Function
#Region "客戶資料表"
    '客戶資料表查詢
    Friend Sub SQL_客戶資料表_清單()
        ConnOpen()
        ' An empty PA leaves SQL2 empty, so the query below has no WHERE clause and lists every
        ' row of 客戶資料表.
        If PA = "" Then
            SQL2 = ""
        Else
            ' Each of the thirteen columns gets a contains match on PA, and the tests are joined
            ' by OR, so a row is listed when any one column holds the text. SQL2 starts with a
            ' space and WHERE so it can follow the table name directly.
            SQL2 = " WHERE 簡稱 LIKE N'%" & SqlText(PA) & "%' OR 客戶名稱 LIKE N'%" & SqlText(PA) & "%' OR 公司電話 LIKE N'%" & SqlText(PA) & "%' OR 地址 LIKE N'%" & SqlText(PA) & "%' OR 負責人 LIKE N'%" & SqlText(PA) & "%' OR 
                           負責人電話 LIKE N'%" & SqlText(PA) & "%' OR 聯繫人1 LIKE N'%" & SqlText(PA) & "%' OR 聯繫人1電話 LIKE N'%" & SqlText(PA) & "%' OR 聯繫人1郵件 LIKE N'%" & SqlText(PA) & "%' OR 聯繫人2 LIKE N'%" & SqlText(PA) & "%' OR 
                           聯繫人2電話 LIKE N'%" & SqlText(PA) & "%' OR 聯繫人2郵件 LIKE N'%" & SqlText(PA) & "%' OR 客戶車號 LIKE N'%" & SqlText(PA) & "%'"
        End If
        ' 簡稱 is returned twice, once as [NO.] and once under the 表頭(50) caption. The other
        ' captions also come from 表頭 by index, so the grid headers follow that array, while 流水號
        ' and 客戶車號 keep their own names.
        SQL1 = "SELECT  簡稱 AS [NO.], 簡稱 AS [" & 表頭(50) & "], 客戶名稱 AS [" & 表頭(51) & "], 公司電話 AS [" & 表頭(53) & "], 地址 AS [" & 表頭(52) & "], 負責人 AS [" & 表頭(145) & "], 
                        負責人電話 AS [" & 表頭(146) & "], 聯繫人1 AS [" & 表頭(59) & "], 聯繫人1電話 AS [" & 表頭(147) & "], 聯繫人1郵件 AS [" & 表頭(148) & "], 聯繫人2 AS [" & 表頭(60) & "], 
                        聯繫人2電話 AS [" & 表頭(149) & "], 聯繫人2郵件 AS [" & 表頭(150) & "], 流水號,客戶車號
                FROM   客戶資料表 " & SQL2 & " 
                ORDER BY 流水號"
        Call CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Carries a plate change into 車輛銷售控制表. Rows whose 買入牌照號碼 equals 舊車號 and whose 買入車主名稱 equals
    ''' the name now in 客戶名稱_tb get the plate from 客戶車號_tb. The caller has to pass the plate as it
    ''' was before the edit, and a name changed in the same edit no longer matches rows stored under
    ''' the old name.
    ''' </summary>
    Friend Sub SQL_客戶資料表_明細車號修改(舊車號 As String)
        ConnOpen()
        SQL1 = "UPDATE 車輛銷售控制表 SET 買入牌照號碼 = N'" & 客戶資料表.客戶車號_tb.Text & "'
                 WHERE (買入牌照號碼 = N'" & 舊車號 & "') AND (買入車主名稱 = N'" & 客戶資料表.客戶名稱_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Does the same plate carry-over for the sale side, matching 賣出牌照號碼 and 賣出車主名稱. Calling both
    ''' routines updates rows where the customer either bought or sold the vehicle.
    ''' </summary>
    Friend Sub SQL_客戶資料表_明細車號修改1(舊車號 As String)
        ConnOpen()
        SQL1 = "UPDATE 車輛銷售控制表 SET 賣出牌照號碼 = N'" & 客戶資料表.客戶車號_tb.Text & "'
                 WHERE (賣出牌照號碼 = N'" & 舊車號 & "') AND (賣出車主名稱 = N'" & 客戶資料表.客戶名稱_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '客戶資料表下拉清單
    Friend Sub SQL_客戶資料表_下拉清單()
        ConnOpen()
        SQL1 = "SELECT 客戶名稱 FROM 客戶資料表 ORDER BY 客戶名稱"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表簡稱_下拉清單()
        ConnOpen()
        ' GROUP BY with no aggregate returns each distinct 簡稱 once, highest first.
        SQL1 = "SELECT 簡稱 FROM 客戶資料表 GROUP BY 簡稱 ORDER BY 簡稱 DESC"
        Call CmdSet_For_dr()
    End Sub
    '客戶資料表流水號查詢
    Friend Sub SQL_客戶資料表_最後一筆資料()
        ConnOpen()
        ' Returns the single highest 流水號, or no row when the table is empty.
        SQL1 = "SELECT TOP (1) 流水號 FROM 客戶資料表 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_客戶資料表_最後一筆資料1()
        ConnOpen()
        ' Returns the highest 簡稱 that begins with GR. The order is by text, not by the digits'
        ' value: with GR9 and GR10 both present, GR9 is returned because 9 sorts after 1.
        SQL1 = "SELECT TOP (1) 簡稱 FROM 客戶資料表 WHERE 簡稱 LIKE N'GR%'  ORDER BY 簡稱 DESC"
        Call CmdSet_For_dr()
    End Sub
    '客戶資料表新增
    Friend Sub SQL_客戶資料表_新增()
        ConnOpen()
        ' 流水號 comes from 供應商編號_tb, which SQL_客戶資料表_修改 and _刪除 later match on. Each value passes
        ' through SqlText, so a quote typed in any box is stored as typed.
        SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號) 
                VALUES (N'" & SqlText(客戶資料表.供應商編號_tb.Text) & "', N'" + SqlText(客戶資料表.客戶簡稱_cb.Text) + "', N'" & SqlText(客戶資料表.客戶名稱_tb.Text) & "', N'" & SqlText(客戶資料表.電話1_tb.Text) & "', 
                        N'" & SqlText(客戶資料表.地址_tb.Text) & "', N'" & SqlText(客戶資料表.負責人_tb.Text) & "', N'" & SqlText(客戶資料表.負責人電話_tb.Text) & "', N'" & SqlText(客戶資料表.聯繫人1_tb.Text) & "', 
                        N'" & SqlText(客戶資料表.聯繫電話1_tb.Text) & "', N'" & SqlText(客戶資料表.信箱1_tb.Text) & "', N'" & SqlText(客戶資料表.聯繫人2_tb.Text) & "', N'" & SqlText(客戶資料表.聯繫電話2_tb.Text) & "', 
                        N'" & SqlText(客戶資料表.信箱2_tb.Text) & "', N'" & SqlText(客戶資料表.客戶車號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '客戶資料表修改
    Friend Sub SQL_客戶資料表_修改()
        ConnOpen()
        ' Rewrites every editable column of the row whose 流水號 equals 供應商編號_tb. 流水號 itself is not
        ' changed, and nothing is updated when no row has that number.
        SQL1 = "UPDATE 客戶資料表 SET 簡稱 = N'" & SqlText(客戶資料表.客戶簡稱_cb.Text) & "', 客戶名稱 = N'" & SqlText(客戶資料表.客戶名稱_tb.Text) & "', 
                                        地址 = N'" & SqlText(客戶資料表.地址_tb.Text) & "', 公司電話 = N'" & SqlText(客戶資料表.電話1_tb.Text) & "', 
                                        負責人 = N'" & SqlText(客戶資料表.負責人_tb.Text) & "', 負責人電話 = N'" & SqlText(客戶資料表.負責人電話_tb.Text) & "', 
                                        聯繫人1 = N'" & SqlText(客戶資料表.聯繫人1_tb.Text) & "', 聯繫人2 = N'" & SqlText(客戶資料表.聯繫人2_tb.Text) & "', 
                                        聯繫人1電話 = N'" & SqlText(客戶資料表.聯繫電話1_tb.Text) & "', 聯繫人2電話 = N'" & SqlText(客戶資料表.聯繫電話2_tb.Text) & "', 
                                        聯繫人1郵件 = N'" & SqlText(客戶資料表.信箱1_tb.Text) & "', 聯繫人2郵件 = N'" & SqlText(客戶資料表.信箱2_tb.Text) & "' , 
                                        客戶車號 = N'" & SqlText(客戶資料表.客戶車號_tb.Text) & "'
                 WHERE (流水號 = N'" & SqlText(客戶資料表.供應商編號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '客戶資料表刪除
    Friend Sub SQL_客戶資料表_刪除()
        ConnOpen()
        ' Removes the customer row by 流水號 only; rows in 車輛銷售控制表 that carry the customer's name or
        ' plate stay in place.
        SQL1 = "DELETE FROM 客戶資料表 WHERE (流水號 = N'" & SqlText(客戶資料表.供應商編號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "信眾資料表"
    '信眾資料表新增
    Friend Sub SQL_客戶資料表1_新增()
        ConnOpen()
        ' Writes to the same 客戶資料表 as the customer screen, but puts 性別_cb into 負責人 and 生肖_cb into
        ' 負責人電話 and stores an empty 客戶車號. Any reader of those columns sees these values under the
        ' customer column names.
        SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號) 
                VALUES (N'" & 信眾資料表.供應商編號_tb.Text & "', N'" + 信眾資料表.客戶簡稱_cb.Text + "', N'" & 信眾資料表.客戶名稱_tb.Text & "', N'" & 信眾資料表.電話1_tb.Text & "', 
                        N'" & 信眾資料表.地址_tb.Text & "', N'" & 信眾資料表.性別_cb.Text & "', N'" & 信眾資料表.生肖_cb.Text & "', N'" & 信眾資料表.聯繫人1_tb.Text & "', 
                        N'" & 信眾資料表.聯繫電話1_tb.Text & "', N'" & 信眾資料表.信箱1_tb.Text & "', N'" & 信眾資料表.聯繫人2_tb.Text & "', N'" & 信眾資料表.聯繫電話2_tb.Text & "', 
                        N'" & 信眾資料表.信箱2_tb.Text & "', N'')"
        Call CmdSet_For_dr()
    End Sub
    '信眾資料表修改
    Friend Sub SQL_客戶資料表1_修改()
        ConnOpen()
        ' Uses the same column mapping as SQL_客戶資料表1_新增 and finds the row by 流水號 = 供應商編號_tb. It
        ' leaves 客戶車號 and 備註 untouched.
        SQL1 = "UPDATE 客戶資料表 SET 簡稱 = N'" & 信眾資料表.客戶簡稱_cb.Text & "', 客戶名稱 = N'" & 信眾資料表.客戶名稱_tb.Text & "', 
                                        地址 = N'" & 信眾資料表.地址_tb.Text & "', 公司電話 = N'" & 信眾資料表.電話1_tb.Text & "', 
                                        負責人 = N'" & 信眾資料表.性別_cb.Text & "', 負責人電話 = N'" & 信眾資料表.生肖_cb.Text & "', 
                                        聯繫人1 = N'" & 信眾資料表.聯繫人1_tb.Text & "', 聯繫人2 = N'" & 信眾資料表.聯繫人2_tb.Text & "', 
                                        聯繫人1電話 = N'" & 信眾資料表.聯繫電話1_tb.Text & "', 聯繫人2電話 = N'" & 信眾資料表.聯繫電話2_tb.Text & "', 
                                        聯繫人1郵件 = N'" & 信眾資料表.信箱1_tb.Text & "', 聯繫人2郵件 = N'" & 信眾資料表.信箱2_tb.Text & "'
                 WHERE (流水號 = N'" & 信眾資料表.供應商編號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '信眾資料表刪除
    Friend Sub SQL_客戶資料表1_刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 客戶資料表 WHERE (流水號 = N'" & 信眾資料表.供應商編號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "點燈關聯客戶資料表"
    '點燈關聯客戶資料表查詢
    Friend Sub SQL_群組編號_搜尋()
        ConnOpen()
        ' The pattern gets no added %, so it acts as an equality test on 簡稱 unless the box text
        ' itself holds %, _ or [. A row comes back only when some 簡稱 matches.
        SQL1 = "SELECT  簡稱 FROM 客戶資料表 WHERE 簡稱 LIKE N'" + 信眾資料表.客戶簡稱_cb.Text + "'"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_群組編號_搜尋1()
        ConnOpen()
        ' Runs the same lookup, reading 簡稱 from the 快速加入 form instead of 信眾資料表.
        SQL1 = "SELECT  簡稱 FROM 客戶資料表 WHERE 簡稱 LIKE N'" + 快速加入.客戶簡稱_cb.Text + "'"
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "車輛銷售控制表"
    '車輛銷售控制表單號查詢
    Friend Sub SQL_車輛銷售管理_單號查詢()
        ConnOpen()
        ' TOP (1) with no ORDER BY returns at most one matching 控制表單號. An empty result means no
        ' control record matches PA.
        SQL1 = "SELECT TOP (1)  控制表單號 FROM 車輛銷售控制表 WHERE ( 控制表單號 LIKE N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表重複查詢
    Friend Sub SQL_車輛銷售管理_重複查詢()
        ConnOpen()
        ' Looks for vehicle-trade rows with the same buyer plate and buyer name. SqlText only
        ' doubles quotes, so % or _ typed in either box widens the match.
        SQL1 = "SELECT *  FROM 車輛銷售控制表 WHERE ( 買入牌照號碼 LIKE N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "'
                              AND  買入車主名稱 LIKE N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "') AND 狀態 = N'車輛買賣'"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表新增
    Friend Sub SQL_車輛銷售管理_控制表新增()
        ConnOpen()
        ' With 車廠型態 set, the new row also records the buyer name and plate from the form.
        ' Otherwise only the number, 狀態, a zero 買入進價 and an empty 買入車主地址 are written, and the
        ' other columns hold whatever the table supplies until SQL_車輛銷售管理_控制表修改 writes them.
        If 車廠型態 = True Then
            SQL1 = "INSERT INTO 車輛銷售控制表 (控制表單號,狀態,買入進價,買入車主地址,買入車主名稱,買入牌照號碼) VALUES (N'" & PA & "',N'" & 狀態 & "',0,N'',N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "',N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "')"
        Else
            SQL1 = "INSERT INTO 車輛銷售控制表 (控制表單號,狀態,買入進價,買入車主地址) VALUES (N'" & PA & "',N'" & 狀態 & "',0,N'')"
        End If
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表清單
    Friend Sub SQL_車輛銷售管理_控制表清單()
        ConnOpen()
        ' An empty PA56 adds no condition, leaving only the 狀態 test.
        If PA56 = "" Then
            SQL2 = ""
        Else
            ' Contains matches on plate, 年份型式, owner name and engine number are joined by OR. The
            ' parentheses make the whole group combine with the 狀態 test through AND.
            SQL2 = " AND (車輛銷售控制表.買入牌照號碼 LIKE N'%" & PA56 & "%' OR 車輛銷售控制表.年份型式 LIKE N'%" & PA56 & "%' OR 車輛銷售控制表.買入車主名稱 LIKE N'%" & PA56 & "%' OR 車輛銷售控制表.引擎號碼 LIKE N'%" & PA56 & "%')"
        End If
        ' The WHERE clause is the 狀態 test, then SQL2, then PA55, so PA55 has to be empty or a
        ' condition starting with AND. 買入牌照號碼 and 買入車主名稱 come back as 車號 and 車主, and rows are
        ' ordered by 控制表單號, highest first.
        SQL1 = "SELECT 車輛銷售控制表.控制表單號 ,車輛銷售控制表.廠牌 ,車輛銷售控制表.年份型式 ,車輛銷售控制表.引擎號碼 ,車輛銷售控制表.買入日期 ,車輛銷售控制表.買入牌照號碼 AS 車號,
                車輛銷售控制表.買入顏色 ,車輛銷售控制表.買入車主名稱 AS 車主,車輛銷售控制表.買入車主電話 ,車輛銷售控制表.買入車主地址 ,車輛銷售控制表.買入進價 ,車輛銷售控制表.買入經手人 ,
	            車輛銷售控制表.支出合計 ,車輛銷售控制表.買入總成本 ,車輛銷售控制表.賣出日期 ,車輛銷售控制表.賣出牌照號碼 ,車輛銷售控制表.賣出顏色 ,車輛銷售控制表.賣出車主名稱 ,
	            車輛銷售控制表.賣出車主電話 ,車輛銷售控制表.賣出車主地址 ,車輛銷售控制表.賣出售價 ,車輛銷售控制表.賣出經手人 ,車輛銷售控制表.備註 ,車輛銷售控制表.檢測日期 ,
                車輛銷售控制表.已交車 ,車輛銷售控制表.進廠里程 ,車輛銷售控制表.出廠里程 FROM 車輛銷售控制表
                WHERE 狀態 = N'" & 狀態 & "' " & SQL2 & " " & PA55 & " 
                ORDER BY 車輛銷售控制表.控制表單號 DESC"
        Call CmdSet_For_DGV()
    End Sub
    '車輛銷售控制表物料清單
    Friend Sub SQL_車輛銷售管理_物料清單()
        ConnOpen()
        If PA56 = "" Then
            ' Without PA56, each material from suppliers whose 公司名 contains the chosen supplier
            ' text is listed. An empty supplier box gives the pattern %%, which matches any
            ' non-null 公司名.
            SQL1 = "SELECT 物料資料庫.料號,物料資料庫.品名  ,物料資料庫.廠牌,物料資料庫.車種年份 ,物料資料庫.狀態 ,物料資料庫.成本 FROM 物料資料庫
                    INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼
                    WHERE 供應商資料表.公司名 LIKE N'%" & 車輛銷售管理.選擇供應商_cb.Text & "%' ORDER BY 物料資料庫.料號"
        Else
            ' With PA56, the material must also contain it in 品名, 廠牌 or 車種年份. The parentheses keep
            ' that OR group from swallowing the supplier test.
            SQL1 = "SELECT 物料資料庫.料號,物料資料庫.品名  ,物料資料庫.廠牌,物料資料庫.車種年份 ,物料資料庫.狀態 ,物料資料庫.成本 FROM 物料資料庫
                    INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼
                    WHERE (物料資料庫.品名 LIKE N'%" & PA56 & "%'  OR  物料資料庫.廠牌 LIKE N'%" & PA56 & "%' OR 物料資料庫.車種年份 LIKE N'%" & PA56 & "%')  AND
                    供應商資料表.公司名 LIKE N'%" & 車輛銷售管理.選擇供應商_cb.Text & "%' ORDER BY 物料資料庫.料號 "
        End If
        Call CmdSet_For_DGV()
    End Sub
    '車輛銷售控制表修改
    Friend Sub SQL_車輛銷售管理_控制表修改()
        ConnOpen()
        ' 車廠型態 picks which set of boxes on 車輛銷售管理 feeds the row. The same flag picks the branch in
        ' the customer lookup, update and insert below, so all of them read the same owner and
        ' plate boxes.
        If 車廠型態 = True Then
            ' Writes both sides of the deal. 買入總成本 takes 利潤率.Value and 支出合計 is not touched. Date
            ' pickers are stored as their displayed text, and 已交車 receives the Boolean as the text
            ' True or False.
            SQL1 = "UPDATE 車輛銷售控制表 SET 廠牌 = N'" & SqlText(車輛銷售管理.廠牌_tb.Text) & "', 年份型式 = N'" & SqlText(車輛銷售管理.年分_tb.Text) & "', 
                                        引擎號碼 = N'" & SqlText(車輛銷售管理.引擎_tb.Text) & "', 買入日期 = N'" & SqlText(車輛銷售管理.買入日期_dtp.Text) & "', 
                                        買入牌照號碼 = N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "', 買入顏色 = N'" & SqlText(車輛銷售管理.買入顏色_tb.Text) & "', 
                                        買入車主名稱 = N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "', 買入車主電話 = N'" & SqlText(車輛銷售管理.買入車主電話_tb.Text) & "', 
                                        買入車主地址 = N'" & SqlText(車輛銷售管理.買入車主地址_tb.Text) & "', 買入進價 = N'" & SqlText(車輛銷售管理.進價_tb.Text) & "', 
                                        買入經手人 = N'" & SqlText(車輛銷售管理.買入經手人_tb.Text) & "', 賣出日期 = N'" & SqlText(車輛銷售管理.賣出日期_dtp.Text) & "', 
                                        賣出牌照號碼  = N'" & SqlText(車輛銷售管理.賣出牌照號碼_tb.Text) & "', 賣出顏色 = N'" & SqlText(車輛銷售管理.賣出顏色_tb.Text) & "', 
                                        賣出車主名稱 = N'" & SqlText(車輛銷售管理.賣出車主名稱_tb.Text) & "', 賣出車主電話 = N'" & SqlText(車輛銷售管理.賣出車主電話_tb.Text) & "', 
                                        賣出車主地址 = N'" & SqlText(車輛銷售管理.賣出車主地址_tb.Text) & "', 賣出售價 = N'" & SqlText(車輛銷售管理.售價_tb.Text) & "', 
                                        賣出經手人 = N'" & SqlText(車輛銷售管理.賣出經手人_tb.Text) & "', 備註 = N'" & SqlText(車輛銷售管理.備註_tb.Text) & "', 
                                        檢測日期 = N'" & SqlText(車輛銷售管理.檢測日期_dtp.Text) & "', 買入總成本 = N'" & 車輛銷售管理.利潤率.Value & "',
                                        已交車 = N'" & 車輛銷售管理.已交車_cb.Checked & "',進廠里程 = N'" & SqlText(車輛銷售管理.進廠里程_tb.Text) & "',
                                        出廠里程 = N'" & SqlText(車輛銷售管理.出廠里程_tb.Text) & "'
                 WHERE (控制表單號 = N'" & SqlText(車輛銷售管理.單號_tb.Text) & "')"
        Else
            ' This branch puts other boxes into the sale-table columns: 輪胎尺寸_tb into 買入顏色, 出險公司_tb
            ' into 買入經手人, 賒帳_tb into 賣出車主地址, 現金_tb into 賣出售價, 信用卡_tb into 買入總成本, 支票_tb into 支出合計,
            ' 是否收稅_cb into 已交車 and 保養預示_tb into 出廠里程. 賣出日期, 賣出牌照號碼, 賣出顏色, 賣出車主名稱, 賣出車主電話, 賣出經手人
            ' and 備註 are cleared.
            SQL1 = "UPDATE 車輛銷售控制表 SET 廠牌 = N'" & SqlText(車輛銷售管理.車型_tb.Text) & "', 年份型式 = N'" & SqlText(車輛銷售管理.年_tb.Text) & "', 
                                        引擎號碼 = N'" & SqlText(車輛銷售管理.引擎號碼1_tb.Text) & "', 買入日期 = N'" & SqlText(車輛銷售管理.入廠日期_dtp.Text) & "', 
                                        買入牌照號碼 = N'" & SqlText(車輛銷售管理.車號_tb.Text) & "', 買入顏色 = N'" & SqlText(車輛銷售管理.輪胎尺寸_tb.Text) & "', 
                                        買入車主名稱 = N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "', 買入車主電話 = N'" & SqlText(車輛銷售管理.電話_tb.Text) & "', 
                                        買入車主地址 = N'" & SqlText(車輛銷售管理.地址_tb.Text) & "', 買入進價 = N'" & SqlText(車輛銷售管理.全部_tb.Text) & "', 
                                        買入經手人 = N'" & SqlText(車輛銷售管理.出險公司_tb.Text) & "', 賣出日期 = N'', 
                                        賣出牌照號碼  = N'', 賣出顏色 = N'', 
                                        賣出車主名稱 = N'', 賣出車主電話 = N'', 
                                        賣出車主地址 = N'" & SqlText(車輛銷售管理.賒帳_tb.Text) & "', 賣出售價 = N'" & SqlText(車輛銷售管理.現金_tb.Text) & "', 
                                        賣出經手人 = N'', 備註 = N'', 
                                        檢測日期 = N'" & SqlText(車輛銷售管理.應驗車日_dtp.Text) & "', 買入總成本 = N'" & SqlText(車輛銷售管理.信用卡_tb.Text) & "',
                                        支出合計 = N'" & SqlText(車輛銷售管理.支票_tb.Text) & "',
                                        已交車 = N'" & 車輛銷售管理.是否收稅_cb.Checked & "',進廠里程 = N'" & SqlText(車輛銷售管理.里程_tb.Text) & "',
                                        出廠里程 = N'" & SqlText(車輛銷售管理.保養預示_tb.Text) & "'
                 WHERE (控制表單號 = N'" & SqlText(車輛銷售管理.單號_tb.Text) & "')"
        End If
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表車號備註查詢
    Friend Sub SQL_車輛銷售管理_車號備註查詢()
        ConnOpen()
        ' Reads the 備註 kept on the customer row for this owner and plate. The name pattern has no
        ' added %, so it matches the whole name.
        SQL1 = "SELECT 備註  FROM 客戶資料表 WHERE ( 客戶名稱 LIKE N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "')
                              AND (客戶車號 = N'" & SqlText(車輛銷售管理.車號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表車號備註儲存
    Friend Sub SQL_車輛銷售管理_車號備註儲存()
        ConnOpen()
        ' Writes the remark back to the customer row matched by exact name and plate. No row is
        ' created when none matches.
        SQL1 = "UPDATE 客戶資料表 SET 備註 = N'" & 車輛銷售管理.備註1_tb.Text & "'
                 WHERE (客戶名稱 = N'" & 車輛銷售管理.車主名稱_tb.Text & "') AND (客戶車號 = N'" & 車輛銷售管理.車號_tb.Text & "') "
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表控制表刪除
    Friend Sub SQL_車輛銷售管理_控制表刪除()
        ConnOpen()
        ' Removes only the control row. The detail rows in 車輛銷售明細表 and 倉儲明細表 are removed by the
        ' two routines that follow, which match the same 單號_tb.
        SQL1 = "DELETE FROM 車輛銷售控制表 WHERE (控制表單號= N'" & 車輛銷售管理.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表刪除
    Friend Sub SQL_車輛銷售管理_明細表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 車輛銷售明細表 WHERE (控制表單號=N'" & 車輛銷售管理.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_車輛銷售管理_倉儲明細表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 倉儲明細表 WHERE (控制表單號= N'" & 車輛銷售管理.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表流水號查詢
    Friend Sub SQL_車輛銷售管理_查詢明細表流水號()
        ConnOpen()
        ' Returns the row when 流水號 PA19 is already in use, and nothing otherwise.
        SQL1 = "SELECT 流水號 FROM 車輛銷售明細表 WHERE (流水號 =N'" & PA19 & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表項次查詢
    Friend Sub SQL_車輛銷售管理_查詢最後一筆單號項次()
        ConnOpen()
        ' Returns the highest 項次 on order PA, or no row when the order has no details yet.
        SQL1 = "SELECT TOP(1) 項次 FROM 車輛銷售明細表 WHERE 控制表單號 LIKE N'" & PA & "' ORDER BY 項次 DESC"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表新增
    Friend Sub SQL_車輛銷售管理_新增明細表()
        ConnOpen()
        ' Adds a blank detail line numbered 項次 PA15 under 流水號 PA19. Name, part and remark are
        ' empty, quantity, price and cost are zero, 已儲存 is '0' and 狀態 is 免.
        SQL1 = "INSERT INTO 車輛銷售明細表 (流水號, 各項支出名稱, 數量, 金額, 備註, 控制表單號, 料號, 項次,成本,已儲存,狀態) VALUES (N'" & PA19 & "', N'', N'0', '0', N'', N'" & 車輛銷售管理.單號_tb.Text & "', N'', N'" & PA15 & "','0','0',N'免')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_車輛銷售管理_新增明細表1()
        ConnOpen()
        ' Adds a line for the picked material, copying 品名, 料號 and 狀態_tb. 成本.Text goes in without
        ' quotes, so it must hold a number; an empty box leaves a gap in VALUES and the insert
        ' fails.
        SQL1 = "INSERT INTO 車輛銷售明細表 (流水號, 各項支出名稱, 數量, 金額, 備註, 控制表單號, 料號, 項次,成本,已儲存,狀態) VALUES (N'" & PA19 & "', N'" & 車輛銷售管理.品名.Text & "', N'0', '0', N'', N'" & 車輛銷售管理.單號_tb.Text & "', N'" & 車輛銷售管理.料號_tb.Text & "', N'" & PA15 & "'," & 車輛銷售管理.成本.Text & ",'0',N'" & 車輛銷售管理.狀態_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表查詢
    Friend Sub SQL_車輛銷售管理_查詢明細表()
        ConnOpen()
        ' 金額 is returned four times, as 售價, 總成本, 總售價 and 利潤, so the grid gets those four columns,
        ' each starting at the stored 金額. The order number pattern has no added %, so it matches
        ' the whole number.
        SQL1 = "SELECT      車輛銷售明細表.控制表單號,車輛銷售明細表.項次 ,車輛銷售明細表.各項支出名稱,車輛銷售明細表.數量,車輛銷售明細表.成本,
		                    車輛銷售明細表.金額 AS 售價,車輛銷售明細表.金額 AS 總成本,車輛銷售明細表.金額 AS 總售價,車輛銷售明細表.金額 AS 利潤,車輛銷售明細表.備註,
                            車輛銷售明細表.料號,車輛銷售明細表.流水號,車輛銷售明細表.已儲存,車輛銷售明細表.狀態
                FROM        車輛銷售明細表 
                WHERE       (車輛銷售明細表.控制表單號 LIKE N'" & 車輛銷售管理.單號_tb.Text & "')
                ORDER BY    車輛銷售明細表.項次"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_車輛銷售管理_刪除明細表項次()
        ConnOpen()
        ' SqlLike makes both patterns literal, so an order number containing _ or % matches only
        ' itself. 項次 is matched against the text in 流水號_tb.
        SQL1 = "DELETE FROM 車輛銷售明細表 WHERE (控制表單號 LIKE N'" & SqlLike(車輛銷售管理.單號_tb.Text) & "' AND 項次 LIKE N'" & SqlLike(車輛銷售管理.流水號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_車輛銷售管理_修改明細表項次()
        ConnOpen()
        ' Moves the line numbered PA17 on this order to 項次 PA18. Rows already holding PA18 are not
        ' checked, so the caller has to move lines in an order that keeps the numbers apart.
        SQL1 = "UPDATE 車輛銷售明細表 SET 項次 = N'" & PA18 & "' WHERE (控制表單號 LIKE N'" & SqlLike(車輛銷售管理.單號_tb.Text) & "' AND 項次 LIKE N'" & PA17 & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_車輛銷售管理_修改明細表()
        ConnOpen()
        ' Saves a grid row by 流水號 PA10. PA1 to PA6 and PA8 fill name, quantity, price, remark,
        ' part, line number and cost, PA7 fills the status, and 已儲存 becomes '1'. PA2 to PA5 are
        ' also read by SQL_車輛銷售管理_新增倉儲明細表 and _修改倉儲明細表.
        SQL1 = "UPDATE 車輛銷售明細表 SET 各項支出名稱 = N'" & PA1 & "', 數量 = N'" & PA2 & "', 金額 = N'" & PA3 & "', 
                       備註 = N'" & PA4 & "' , 料號 = N'" & PA5 & "', 項次 = N'" & PA6 & "', 成本 = N'" & PA8 & "',已儲存 ='1',狀態 =N'" & PA7 & "'
                WHERE  (流水號 LIKE N'" & PA10 & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表明細表合計
    Friend Sub SQL_車輛銷售管理_修改支出合計()
        ConnOpen()
        ' Stores PA7 as the order's 支出合計. PA7 holds a status in SQL_車輛銷售管理_修改明細表, so it has to be
        ' set again between the two calls.
        SQL1 = "UPDATE 車輛銷售控制表 SET 支出合計 = N'" & PA7 & "' WHERE (控制表單號 LIKE N'" & 車輛銷售管理.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表控制表供應商類別下拉
    Friend Sub SQL_車輛銷售管理_供應商類別下拉()
        ConnOpen()
        ' GROUP BY gives each category once. With no ORDER BY, the order of the list is not fixed.
        SQL1 = "SELECT 物料資料庫.供應商類別 FROM 物料資料庫 GROUP BY 物料資料庫.供應商類別 "
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表查詢
    Friend Sub SQL_車輛銷售管理_查詢客戶資料()
        ConnOpen()
        If 車廠型態 = True Then
            ' A customer matches only when both name and plate equal the boxes, since the patterns
            ' get no added %.
            SQL1 = "SELECT * FROM 客戶資料表 
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "')"
        Else
            SQL1 = "SELECT * FROM 客戶資料表 
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.車號_tb.Text) & "')"
        End If
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表修改
    Friend Sub SQL_車輛銷售管理_修改客戶資料()
        ConnOpen()
        If 車廠型態 = True Then
            ' The SET writes back the same name and plate the WHERE matches on. In effect only
            ' 公司電話 and 地址 change, plus 備註 in the second branch.
            SQL1 = "UPDATE 客戶資料表 SET 客戶名稱 = N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "', 公司電話 = N'" & SqlText(車輛銷售管理.買入車主電話_tb.Text) & "', 
                地址 = N'" & SqlText(車輛銷售管理.買入車主地址_tb.Text) & "',客戶車號 = N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "'
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "')"
        Else
            SQL1 = "UPDATE 客戶資料表 SET 客戶名稱 = N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "', 公司電話 = N'" & SqlText(車輛銷售管理.電話_tb.Text) & "', 
                地址 = N'" & SqlText(車輛銷售管理.地址_tb.Text) & "',客戶車號 = N'" & SqlText(車輛銷售管理.車號_tb.Text) & "',備註 = N'" & SqlText(車輛銷售管理.備註1_tb.Text) & "'
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.車號_tb.Text) & "')"
        End If
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表新增
    Friend Sub SQL_車輛銷售管理_新增客戶資料()
        ConnOpen()
        If 車廠型態 = True Then
            ' The new customer takes its 流水號 from 供應商編號_tb and gets an empty 簡稱. The other contact
            ' columns are stored as empty strings, and only the second branch writes 備註, also
            ' empty.
            SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號) 
                VALUES (N'" & SqlText(車輛銷售管理.供應商編號_tb.Text) & "', N'', N'" & SqlText(車輛銷售管理.買入車主名稱_tb.Text) & "', N'" & SqlText(車輛銷售管理.買入車主電話_tb.Text) & "', 
                        N'" & SqlText(車輛銷售管理.買入車主地址_tb.Text) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'" & SqlText(車輛銷售管理.買入牌照號碼_tb.Text) & "')"
        Else
            SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號,備註) 
                VALUES (N'" & SqlText(車輛銷售管理.供應商編號_tb.Text) & "', N'', N'" & SqlText(車輛銷售管理.車主名稱_tb.Text) & "', N'" & SqlText(車輛銷售管理.電話_tb.Text) & "', 
                        N'" & SqlText(車輛銷售管理.地址_tb.Text) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'" & SqlText(車輛銷售管理.車號_tb.Text) & "', N'')"
        End If
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表查詢2
    Friend Sub SQL_車輛銷售管理_查詢客戶資料1()
        ConnOpen()
        ' Runs the same lookup as SQL_車輛銷售管理_查詢客戶資料 but for the sale-side owner and plate.
        SQL1 = "SELECT * FROM 客戶資料表 
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.賣出車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.賣出牌照號碼_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表修改2
    Friend Sub SQL_車輛銷售管理_修改客戶資料1()
        ConnOpen()
        ' As in the buy-side update, name and plate are matched and rewritten with the same
        ' values, so only phone and address change.
        SQL1 = "UPDATE 客戶資料表 SET 客戶名稱 = N'" & SqlText(車輛銷售管理.賣出車主名稱_tb.Text) & "', 公司電話 = N'" & SqlText(車輛銷售管理.賣出車主電話_tb.Text) & "', 
                地址 = N'" & SqlText(車輛銷售管理.賣出車主地址_tb.Text) & "',客戶車號 = N'" & SqlText(車輛銷售管理.賣出牌照號碼_tb.Text) & "'
                WHERE  (客戶名稱 LIKE N'" & SqlText(車輛銷售管理.賣出車主名稱_tb.Text) & "') AND (客戶車號 LIKE N'" & SqlText(車輛銷售管理.賣出牌照號碼_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表客戶資料表新增2
    Friend Sub SQL_車輛銷售管理_新增客戶資料1()
        ConnOpen()
        ' Inserts the sale-side owner as a new customer, with 流水號 from 供應商編號_tb and the other
        ' contact columns empty.
        SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號) 
                VALUES (N'" & SqlText(車輛銷售管理.供應商編號_tb.Text) & "', N'', N'" & SqlText(車輛銷售管理.賣出車主名稱_tb.Text) & "', N'" & SqlText(車輛銷售管理.賣出車主電話_tb.Text) & "', 
                        N'" & SqlText(車輛銷售管理.賣出車主地址_tb.Text) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'" & SqlText(車輛銷售管理.賣出牌照號碼_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表倉儲明細表新增
    Friend Sub SQL_車輛銷售管理_新增倉儲明細表()
        ConnOpen()
        ' Records a stock-out for part PA5 on this order under 流水號 PA19. 出庫數量 is PA2, 單價 is PA3,
        ' 備註 is PA4, 入庫數量 is '0' and 狀態 is 使用出庫, stamped with gUserName and DTP4.
        SQL1 = "INSERT INTO 倉儲明細表 (流水號, 申請人, 申請日期, 料號, 入庫數量,單價,備註,出庫數量,狀態,控制表單號) VALUES (N'" & PA19 & "', N'" & gUserName & "', N'" & DTP4 & "', N'" & PA5 & "', N'0', N'" & PA3 & "', N'" & PA4 & "', N'" & PA2 & "',N'使用出庫',N'" & 車輛銷售管理.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表倉儲明細表修改
    Friend Sub SQL_車輛銷售管理_修改倉儲明細表()
        ConnOpen()
        ' Changes 單價 and 出庫數量 on every stock row for part PA5 on this order, not just one line.
        SQL1 = "UPDATE 倉儲明細表 SET 單價 = N'" & PA3 & "', 出庫數量 = N'" & PA2 & "'
                WHERE  (控制表單號 LIKE N'" & 車輛銷售管理.單號_tb.Text & "') AND (料號 LIKE N'" & PA5 & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表倉儲明細表刪除
    Friend Sub SQL_車輛銷售管理_刪除倉儲明細表()
        ConnOpen()
        ' Both patterns go through SqlLike, so exactly the stock rows of that part on that order
        ' are removed.
        SQL1 = "DELETE FROM 倉儲明細表 WHERE (控制表單號 LIKE N'" & SqlLike(車輛銷售管理.單號_tb.Text) & "' AND 料號 LIKE N'" & SqlLike(車輛銷售管理.料號1_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表查詢庫存量
    Friend Sub SQL_車輛銷售管理_查詢庫存量()
        ConnOpen()
        ' Returns each stock movement of the part as its own row, with no summing. The part number
        ' is matched as a pattern with no added %.
        SQL1 = "SELECT 入庫數量,出庫數量  FROM 倉儲明細表 WHERE 料號 LIKE N'" & 車輛銷售管理.料號1_tb.Text & "'"
        Call CmdSet_For_DGV()
    End Sub
    '車輛銷售控制表儲存列印資訊
    Friend Sub SQL_車輛銷售管理_儲存列印資訊()
        ConnOpen()
        ' There is no WHERE clause, so every row of 系統預設值 receives the four print notes.
        SQL1 = "UPDATE 系統預設值 SET 列印1 = N'" & 車輛銷售管理.註解1_tb.Text & "',列印2 = N'" & 車輛銷售管理.註解2_tb.Text & "',
                列印3 = N'" & 車輛銷售管理.註解3_tb.Text & "',列印4 = N'" & 車輛銷售管理.註解4_tb.Text & "'"
        Call CmdSet_For_dr()
    End Sub
    '車輛銷售控制表讀取列印資訊
    Friend Sub SQL_車輛銷售管理_讀取列印資訊()
        ConnOpen()
        SQL1 = "SELECT 列印1,列印2,列印3,列印4 FROM 系統預設值"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_車輛銷售管理_人員明細(姓名 As String, 車號 As String)
        ConnOpen()
        ' 姓名 and 車號 are both contains matches, and TOP(1) with 控制表單號 DESC picks the
        ' highest-numbered match. No row comes back when none match.
        SQL1 = "SELECT TOP(1) 廠牌 ,年份型式,引擎號碼,買入顏色 FROM 車輛銷售控制表 WHERE 買入車主名稱 LIKE N'%" & 姓名 & "%' AND 買入牌照號碼 LIKE N'%" & 車號 & "%' ORDER BY  控制表單號 DESC "
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "連動模組"
    Friend Sub SQL_連動模組_人員清單()
        ConnOpen()
        If PA57 = "" Then
            ' Columns come back under other names: 簡稱 as 群組編號, 客戶名稱 as 姓名, 公司電話 as 電話, 負責人 as 性別
            ' and 備註 as 生肖. Grid code has to address them by these aliases.
            SQL1 = "SELECT 客戶資料表.流水號,客戶資料表.簡稱 AS 群組編號,客戶資料表.客戶名稱 AS 姓名,客戶資料表.公司電話 AS 電話,客戶資料表.地址 ,客戶資料表.客戶車號 ,
                    客戶資料表.負責人 AS 性別 , 客戶資料表.負責人電話 , 客戶資料表.備註 AS 生肖 FROM 客戶資料表 ORDER BY 客戶資料表.流水號"
        Else
            ' With PA57 set, a row is listed when name, phone, address, plate or 簡稱 contains it.
            SQL1 = "SELECT 客戶資料表.流水號,客戶資料表.簡稱 AS 群組編號,客戶資料表.客戶名稱 AS 姓名,客戶資料表.公司電話 AS 電話,客戶資料表.地址 ,客戶資料表.客戶車號 ,
                    客戶資料表.負責人 AS 性別 , 客戶資料表.負責人電話, 客戶資料表.備註 AS 生肖 FROM 客戶資料表 
                    WHERE 客戶資料表.客戶名稱 LIKE N'%" & PA57 & "%' OR 客戶資料表.公司電話 LIKE N'%" & PA57 & "%' OR 
                    客戶資料表.地址 LIKE N'%" & PA57 & "%'  OR 客戶資料表.客戶車號 LIKE N'%" & PA57 & "%' OR 客戶資料表.簡稱 LIKE N'%" & PA57 & "%'
                    ORDER BY 客戶資料表.流水號"
        End If
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_連動模組_修改客戶資料()
        ConnOpen()
        ' Updates name, phone, address and plate on the row whose 流水號 matches 流水號_tb, used as a
        ' pattern with no added %.
        SQL1 = "UPDATE 客戶資料表 SET 客戶名稱 = N'" & 連動模組.買入車主名稱_tb.Text & "', 公司電話 = N'" & 連動模組.買入車主電話_tb.Text & "', 
                地址 = N'" & 連動模組.買入車主地址_tb.Text & "' , 客戶車號 = N'" & 連動模組.車號_tb.Text & "'
                WHERE  (流水號 LIKE N'" & 連動模組.流水號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "車輛銷售報表"
    Friend Sub SQL_車輛銷售報表_車種(價 As String, 狀態 As String)
        ConnOpen()
        ' 價 is spliced into SUM() as SQL text, so it must be a column name or expression, not a
        ' value. The 狀態 parameter hides any other 狀態 in scope. Rows whose number starts with CR-
        ' and PA58 are counted and summed per 廠牌, most frequent first, then by larger total.
        SQL1 = "SELECT 廠牌, COUNT(*) AS 次數, SUM(" & 價 & ") AS 總價
                FROM  車輛銷售控制表
                WHERE  (控制表單號 LIKE N'CR-" & PA58 & "%') AND (狀態 LIKE N'" & 狀態 & "')
                GROUP BY   廠牌
                ORDER BY   次數 DESC, 總價 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_車輛銷售報表_車種合計(價 As String, 狀態 As String)
        ConnOpen()
        ' With no number filter, TOP(1) returns the single 廠牌 with the highest count among rows of
        ' that status. Brands tied on count come back in no fixed order.
        SQL1 = "SELECT TOP(1) 廠牌, COUNT(*) AS 次數, SUM(" & 價 & ") AS 總價
                FROM  車輛銷售控制表 WHERE (狀態 LIKE N'" & 狀態 & "')
                GROUP BY   廠牌
                ORDER BY   次數 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_車輛銷售報表_日期(價 As String, 狀態 As String)
        ConnOpen()
        ' SUBSTRING is 1-based, so start 4 skips the three-character CR- prefix. For CR-12345678
        ' the group key is 12345678 and the filter compares 123456 with PA58; each key's 價 total
        ' is returned in key order.
        SQL1 = "SELECT  SUBSTRING(控制表單號, 4, 8) AS 日期, SUM(" & 價 & ") AS 總價
                FROM    車輛銷售控制表 
                WHERE   (SUBSTRING(控制表單號, 4, 6) = N'" & PA58 & "') AND (狀態 LIKE N'" & 狀態 & "')
                GROUP BY   SUBSTRING(控制表單號, 4, 8)
                ORDER BY   日期"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_車輛銷售報表_日期年(價 As String, 狀態 As String)
        ConnOpen()
        ' Works one level up from the routine above: for CR-12345678 the group key is 123456 and
        ' the filter compares 1234 with PA58.
        SQL1 = "SELECT  SUBSTRING(控制表單號, 4, 6) AS 日期, SUM(" & 價 & ") AS 總價
                FROM    車輛銷售控制表
                WHERE   (SUBSTRING(控制表單號, 4, 4) = N'" & PA58 & "') AND (狀態 LIKE N'" & 狀態 & "')
                GROUP BY   SUBSTRING(控制表單號, 4, 6)
                ORDER BY   日期"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_車輛銷售報表_日期合計(價 As String, 狀態 As String)
        ConnOpen()
        ' Groups all rows of the status by the 8-character key. Ascending order with TOP(1)
        ' returns only the lowest key and its total.
        SQL1 = "SELECT TOP(1) SUBSTRING(控制表單號, 4, 8) AS 日期, SUM(" & 價 & ") AS 總價
                FROM    車輛銷售控制表 WHERE (狀態 LIKE N'" & 狀態 & "')
                GROUP BY   SUBSTRING(控制表單號, 4, 8) 
                ORDER BY   日期"
        Call CmdSet_For_DGV()
    End Sub
#End Region

#Region "估價單"
    '估價單控制表單號查詢
    Friend Sub SQL_估價單_單號查詢()
        ConnOpen()
        ' Returns the number when a quotation with 控制表單號 PA exists, and nothing otherwise.
        SQL1 = "SELECT TOP (1)  控制表單號 FROM 估價單控制表 WHERE ( 控制表單號 LIKE N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    '估價單控制表新增
    Friend Sub SQL_估價單_控制表新增()
        ConnOpen()
        ' Creates the quotation header with every text column empty and 總計 '0'. SQL_估價單_控制表修改
        ' fills it from the form.
        SQL1 = "INSERT INTO 估價單控制表 (控制表單號,客戶,報價日期,廠牌車種,進廠,車身型式,業務,總計,備註,付款方式)
                VALUES (N'" & PA & "',N'',N'',N'',N'',N'',N'',N'0',N'',N'')"
        Call CmdSet_For_dr()
    End Sub
    '估價單控制表修改
    Friend Sub SQL_估價單_控制表修改()
        ConnOpen()
        ' Writes the header fields from the 估價單 form onto the row whose number equals 單號_tb; 年分_tb
        ' goes into 車身型式.
        SQL1 = "UPDATE 估價單控制表 SET 客戶 = N'" & SqlText(估價單.客戶_tb.Text) & "', 報價日期 = N'" & SqlText(估價單.選擇日期_dtp.Text) & "', 
                                        廠牌車種 = N'" & SqlText(估價單.廠牌_tb.Text) & "', 進廠= N'" & SqlText(估價單.進廠_tb.Text) & "', 
                                        車身型式 = N'" & SqlText(估價單.年分_tb.Text) & "', 業務 = N'" & SqlText(估價單.業務_tb.Text) & "', 
                                        總計 = N'" & SqlText(估價單.總價_tb.Text) & "', 備註 = N'" & SqlText(估價單.備註_tb.Text) & "', 
                                        付款方式 = N'" & SqlText(估價單.付款_tb.Text) & "'
                 WHERE (控制表單號 = N'" & SqlText(估價單.單號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '估價單控制表刪除
    Friend Sub SQL_估價單_控制表刪除()
        ConnOpen()
        ' Removes only the header; the lines are deleted by SQL_估價單_明細表刪除 with the same 單號_tb.
        SQL1 = "DELETE FROM 估價單控制表 WHERE (控制表單號= N'" & 估價單.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '估價單明細表刪除
    Friend Sub SQL_估價單_明細表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 估價單明細表 WHERE (控制表單號=N'" & 估價單.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_估價單_控制表清單()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            ' SQL2 begins with WHERE and is placed after FROM, so an empty PA56 lists every
            ' quotation. Otherwise 客戶 or 廠牌車種 must contain PA56.
            SQL2 = "WHERE 估價單控制表.客戶 LIKE N'%" & PA56 & "%' OR 估價單控制表.廠牌車種 LIKE N'%" & PA56 & "%'"
        End If
        SQL1 = "SELECT 估價單控制表.控制表單號,估價單控制表.客戶,估價單控制表.報價日期,估價單控制表.廠牌車種,
                        估價單控制表.進廠,估價單控制表.車身型式,估價單控制表.業務,估價單控制表.總計,
                        估價單控制表.備註,估價單控制表.付款方式   FROM 估價單控制表 " & SQL2 & " 
                ORDER BY 估價單控制表.控制表單號 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_估價單_查詢明細表()
        ConnOpen()
        ' Lists the current quotation's lines in 項次 order. The number is matched as a pattern with
        ' no added %.
        SQL1 = "SELECT      估價單明細表.控制表單號,估價單明細表.項次 ,估價單明細表.內容
                FROM        估價單明細表
                WHERE       (估價單明細表.控制表單號 LIKE N'" & 估價單.單號_tb.Text & "')
                ORDER BY    估價單明細表.項次"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_估價單_查詢最後一筆單號項次()
        ConnOpen()
        ' Returns the highest 項次 of the current quotation, or no row when it has none.
        SQL1 = "SELECT TOP(1) 項次 FROM 估價單明細表 WHERE 控制表單號 LIKE N'" & 估價單.單號_tb.Text & "' ORDER BY 項次 DESC"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_估價單_新增明細表()
        ConnOpen()
        ' Adds an empty line numbered PA15 to the current quotation.
        SQL1 = "INSERT INTO 估價單明細表 (控制表單號,項次,內容) VALUES (N'" & 估價單.單號_tb.Text & "', N'" & PA15 & "',N'')"
        Call CmdSet_For_dr()
    End Sub
    ' 估價單明細表刪除
    Friend Sub SQL_估價單_刪除明細表項次()
        ConnOpen()
        ' Deletes the line whose 項次 matches 項次_tb; SQL_估價單_明細表項次更新 can close the gap it leaves.
        SQL1 = "DELETE FROM 估價單明細表 WHERE (控制表單號 LIKE N'" & 估價單.單號_tb.Text & "' AND 項次 LIKE N'" & 估價單.項次_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    ' 估價單明細表修改
    Friend Sub SQL_估價單_修改明細表()
        ConnOpen()
        ' Stores PA2 as the content of line PA1 on the current quotation.
        SQL1 = "UPDATE 估價單明細表 SET 內容= N'" & PA2 & "'
                WHERE  (控制表單號 LIKE N'" & 估價單.單號_tb.Text & "' AND 項次 LIKE N'" & PA1 & "') "
        Call CmdSet_For_dr()
    End Sub
    '估價單明細表項次更新
    Friend Sub SQL_估價單_明細表項次更新()
        ConnOpen()
        SQL1 = "WITH NumberedRows AS (
                SELECT
                        項次,
                        ROW_NUMBER() OVER (ORDER BY 項次) AS RowNum
                FROM
                        估價單明細表 WHERE 控制表單號 = N'" & SqlText(估價單.單號_tb.Text) & "' )
                UPDATE 估價單明細表
                SET 項次 = RowNum
                FROM NumberedRows
                WHERE 估價單明細表.項次 = NumberedRows.項次 AND 估價單明細表.控制表單號 = N'" & SqlText(估價單.單號_tb.Text) & "'; "
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "點燈系統"
    ' 點燈單號查詢
    Friend Sub SQL_點燈_查詢第一筆單號()
        ConnOpen()
        ' Returns the number when lamp order PA exists, and nothing otherwise.
        SQL1 = "SELECT TOP (1)  單號 FROM 點燈控制表 WHERE ( 單號 LIKE N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    ' 點燈控制表新增
    Friend Sub SQL_點燈_新增一筆點燈控制表()
        ConnOpen()
        ' Creates the order header with date PA1, empty text fields and an empty 金額. 已收款 and 已點燈
        ' both start at '0'.
        SQL1 = "INSERT INTO 點燈控制表 (單號, 日期, 住址, 電話, 內容, 金額, 主任委員, 收款人, 姓名,財務單號,群組編號,已收款,已點燈) VALUES (N'" & PA & "', N'" & PA1 & "', N'', N'', N'', '', N'', N'', N'', N'', N'', '0', '0')"
        Call CmdSet_For_dr()
    End Sub
    ' 點燈控制表群組編號修改: the group picked in 信眾燈位編輯 on the order PA
    Friend Sub SQL_點燈_控制表群組編號修改()
        ConnOpen()
        ' The values travel as parameters, so quotes in the group text need no escaping.
        SQL1 = "UPDATE 點燈控制表 SET 群組編號 = @群組編號 WHERE (單號 = @單號)"
        ' Clearing first keeps parameters left on cmd by an earlier call from being sent with this
        ' one.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@群組編號", 信眾燈位編輯.群組編號_tb.Text)
        cmd.Parameters.AddWithValue("@單號", PA)
        Call CmdSet_For_dr()
    End Sub
    '點燈控制表刪除
    Friend Sub SQL_點燈_控制表刪除()
        ConnOpen()
        ' Removes the header of order PA. Its lines go through SQL_點燈_明細表刪除, which matches 控制表單號
        ' against the same PA.
        SQL1 = "DELETE FROM 點燈控制表 WHERE (單號 = N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    ' 點燈明細表刪除
    Friend Sub SQL_點燈_明細表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 點燈明細表 WHERE (控制表單號 = N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    '點燈控制表修改
    Friend Sub SQL_點燈_控制表修改()
        ConnOpen()
        ' Saves address, phone, name, group and total from 點燈系統 onto the order in 單號_tb; 車主名稱_tb
        ' supplies 姓名.
        SQL1 = "UPDATE 點燈控制表 SET 住址 = N'" & SqlText(點燈系統.地址_tb.Text) & "', 電話 = N'" & SqlText(點燈系統.電話_tb.Text) & "', 姓名= N'" & SqlText(點燈系統.車主名稱_tb.Text) & "'
                , 群組編號= N'" & SqlText(點燈系統.群組編號_cb.Text) & "', 金額= N'" & SqlText(點燈系統.總金額_tb.Text) & "' WHERE (單號 =N'" & SqlText(點燈系統.單號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    '收款查詢
    Friend Sub SQL_點燈_收款查詢()
        ConnOpen()
        ' Returns the payment lines of order PA1 with the ten CH columns, highest 項 first.
        SQL1 = "SELECT  姓名, 會計科目, 科目編號, 內容, 非點燈收款, CH1, CH2, CH3, CH4, CH5, CH6, CH7, CH8, CH9, CH10,性別,生肖
                FROM    點燈收款資料  WHERE    (單號 LIKE N'" & PA1 & "')  ORDER BY  項 DESC"
        Call CmdSet_For_DGV()
    End Sub
    '未安燈位查詢: every free position of the year PA, of every lamp type
    Friend Sub SQL_點燈_未安查詢()
        ConnOpen()
        ' Lists each position in zones allocated to year PA that no 點燈明細表 row of that year
        ' occupies, whatever the lamp type. Both tests compare the year with LIKE, so a % in PA
        ' widens them both.
        SQL1 = "SELECT    燈區年度分配.年度, 燈區年度分配.區編, 燈區年度分配.燈種, 燈位資料.牆柱位, 燈位資料.列位, 
                          燈位資料.層位, 燈位資料.編號
                FROM      燈區年度分配 INNER JOIN 燈位資料 ON 燈區年度分配.區編 = 燈位資料.區編
                WHERE    (燈區年度分配.年度 LIKE @年度) AND (NOT EXISTS
                         (SELECT  1 AS Expr1  FROM  點燈明細表  WHERE  (年度 LIKE @年度) AND (燈位資料.編號 = 位置)))
                ORDER BY  燈位資料.層位, 燈區年度分配.區編, 燈位資料.列位"
        ' After the clear, @年度 is the only parameter sent, and it serves both LIKE tests.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@年度", PA)
        Call CmdSet_For_DGV()
    End Sub
    '剩餘總燈數
    Friend Sub SQL_點燈_剩餘查詢()
        ConnOpen()
        ' Counts free positions per lamp type for year PA. AA keeps positions with no booking in
        ' that year, and the join on 區編 assigns them to the year's allocations. A zone of 10
        ' positions with 3 taken adds 7 to its lamp type; a zone listed under two types that year
        ' is counted under each.
        SQL1 = "SELECT    燈區年度分配.燈種, COUNT(AA.編號) AS 燈數
                FROM      燈區年度分配 INNER JOIN
                         (SELECT  區編, 編號  FROM  燈位資料
                          WHERE  (NOT EXISTS
                                 (SELECT   1 AS Expr1
                                  FROM    點燈明細表
                                  WHERE  (燈位資料.編號 = 位置) AND (年度 LIKE N'" & PA & "')))) AS AA ON 
                          燈區年度分配.區編 = AA.區編
                WHERE    (燈區年度分配.年度 LIKE N'" & PA & "')
                GROUP BY  燈區年度分配.燈種
                ORDER BY  燈區年度分配.燈種"
        Call CmdSet_For_DGV()
    End Sub
    ' 點燈收款資料新增
    Friend Sub SQL_點燈_收款新增()
        ConnOpen()
        ' SQL2 sits between 非點燈收款 and ,性別,生肖, so it must be empty or begin with a comma, such as ,
        ' CH1, CH2. SQL3 must hold one or more parenthesised value rows in that column order. List
        ' queries such as SQL_點燈_控制表清單 overwrite SQL2, so set both right before this call.
        SQL1 = "INSERT INTO 點燈收款資料 (單號, 項, 姓名, 會計科目, 科目編號, 內容, 非點燈收款 " & SQL2 & ",性別,生肖) VALUES " & SQL3 & ""
        Call CmdSet_For_dr()
    End Sub
    '點燈收款資料刪除
    Friend Sub SQL_點燈_收款刪除()
        ConnOpen()
        ' Removes every payment line of order PA, matched as a pattern with no added %.
        SQL1 = "DELETE 點燈收款資料 WHERE 單號 LIKE N'" & PA & "'"
        Call CmdSet_For_dr()
    End Sub
    ' 點燈控制表清單
    Friend Sub SQL_點燈_控制表清單()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            ' A row is listed when 住址, 電話 or 姓名 contains PA56. SQL2 carries its own WHERE.
            SQL2 = "WHERE 點燈控制表.住址 LIKE N'%" & PA56 & "%' OR 點燈控制表.電話 LIKE N'%" & PA56 & "%' OR 點燈控制表.姓名 LIKE N'%" & PA56 & "%' "
        End If
        SQL1 = "SELECT 點燈控制表.單號 ,點燈控制表.住址 ,點燈控制表.電話 ,點燈控制表.日期 ,點燈控制表.內容 ,點燈控制表.金額 ,點燈控制表.主任委員 ,
                        點燈控制表.收款人 ,點燈控制表.姓名 ,點燈控制表.財務單號,點燈控制表.群組編號,點燈控制表.已收款
                FROM 點燈控制表 " & SQL2 & "  ORDER BY 點燈控制表.單號 DESC"
        Call CmdSet_For_DGV()
    End Sub
    '點燈客戶下拉清單
    Friend Sub SQL_點燈_人員下拉清單()
        ConnOpen()
        ' Returns the members of the group chosen in 群組編號_cb, with 負責人 and 負責人電話 as the 信眾資料表
        ' routines stored them.
        SQL1 = "SELECT 客戶名稱,負責人,負責人電話 FROM 客戶資料表 WHERE (簡稱 =N'" & 點燈系統.群組編號_cb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '點燈明細表清單
    Friend Sub SQL_點燈_明細表清單()
        ConnOpen()
        ' Takes the grid layout from GCM空白圖片: 選擇 is shown as 姓名 and as 金額, and 是否 appears under
        ' seven lamp names. Each row that table holds becomes a starting row with those values.
        SQL1 = "SELECT      選擇 AS 姓名,是否 AS 光明燈 ,是否 AS 太歲燈 ,是否 AS 智慧燈 ,是否 AS 財利燈 ,是否 AS 姻緣燈 ,
                            是否 AS 延壽燈 ,是否 AS 解厄燈 , 選擇 AS 金額
                FROM        GCM空白圖片 "
        Call CmdSet_For_DGV()
    End Sub
    '點燈登牆查詢
    Friend Sub SQL_登牆清單()
        ConnOpen()
        ' Counts positions per 廳位, zone and 牆柱位 for each lamp type allocated in year PA, carrying
        ' 價格 and 排序 along. A zone allocated to two lamp types appears once for each.
        SQL1 = "SELECT     燈位資料.廳位, 燈位資料.區編, 燈位資料.牆柱位, 燈區年度分配.燈種, COUNT(燈位資料.編號) AS 燈數,燈區年度分配.價格,燈區年度分配.排序
                FROM       燈位資料 INNER JOIN
                           燈區年度分配 ON 燈位資料.區編 = 燈區年度分配.區編
                WHERE     (燈區年度分配.年度 LIKE N'" & PA & "')
                GROUP BY   燈位資料.廳位, 燈位資料.區編, 燈位資料.牆柱位, 燈區年度分配.燈種,燈區年度分配.價格,燈區年度分配.排序
                ORDER BY   燈位資料.廳位, 燈位資料.區編, 燈位資料.牆柱位"
        Call CmdSet_For_DGV()
    End Sub
    '點燈燈號明細
    Friend Sub SQL_燈號明細()
        ConnOpen()
        ' Lists the positions of zone PA on 牆柱位 PA1 by 層位, then 列位. The LEFT JOIN attaches the
        ' name and 流水號 of a booking in year PA10, leaving both null on free positions.
        SQL1 = "SELECT     燈位資料.列位, 燈位資料.層位, 燈位資料.編號, AA.姓名, AA.流水號
                FROM       燈位資料 LEFT OUTER JOIN
                          (SELECT          姓名, 位置, 流水號
                           FROM               點燈明細表
                           WHERE           (年度 LIKE N'" & PA10 & "')) AS AA ON 燈位資料.編號 = AA.位置
                WHERE     (燈位資料.區編 LIKE N'" & PA & "') AND (燈位資料.牆柱位 LIKE N'" & PA1 & "')
                ORDER BY   燈位資料.層位, 燈位資料.列位"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_燈號明細_列數()
        ConnOpen()
        ' Returns each 列位 of that wall once, highest first. The first row gives the highest 列位 and
        ' the row count gives the number of distinct 列位.
        SQL1 = "SELECT  列位  FROM  燈位資料  WHERE  (區編 LIKE N'" & PA & "') AND (牆柱位 LIKE N'" & PA1 & "')  GROUP BY  列位  ORDER BY  列位 DESC"
        Call CmdSet_For_DGV()
    End Sub
    '點燈明細查詢
    Friend Sub SQL_點燈明細查詢()
        ConnOpen()
        ' Returns one detail line by 流水號 PA20, joined to 客戶資料表 by name for 負責人 and 負責人電話. Several
        ' customers with that name give several rows; none gives nulls.
        SQL1 = "SELECT  點燈明細表.控制表單號, 點燈明細表.姓名, 點燈明細表.燈種, 點燈明細表.金額, 點燈明細表.位置, 點燈明細表.年度 ,客戶資料表.負責人,客戶資料表.負責人電話 FROM  點燈明細表 
                LEFT OUTER JOIN 客戶資料表 ON 客戶資料表.客戶名稱 = 點燈明細表.姓名
                WHERE  (點燈明細表.流水號 LIKE N'" & PA20 & "')"
        Call CmdSet_For_dr()
    End Sub
    '燈號明細年份查詢
    Friend Sub SQL_燈年份()
        ConnOpen()
        ' Returns each allocated year once, highest first.
        SQL1 = "SELECT  年度  FROM  燈區年度分配  GROUP BY  年度  ORDER BY  年度 DESC"
        Call CmdSet_For_dr()
    End Sub
    '燈號年份新增
    Friend Sub SQL_燈年份新增()
        ConnOpen()
        ' Adds one allocation for year PA, zone PA1 and lamp type PA2 with 排序 順排. 價格 and 科目編號 are
        ' written by SQL_燈價格修改 and SQL_燈價格修改_科目.
        SQL1 = "INSERT INTO 燈區年度分配 (年度, 區編, 燈種,排序) VALUES (N'" & PA & "', N'" & PA1 & "', N'" & PA2 & "',N'順排')"
        Call CmdSet_For_dr()
    End Sub
    '燈號年份刪除
    Friend Sub SQL_燈年份刪除()
        ConnOpen()
        ' Removes every zone allocation of year PA.
        SQL1 = "DELETE 燈區年度分配 WHERE 年度 LIKE N'" & PA & "'"
        Call CmdSet_For_dr()
    End Sub
    '點燈價格
    Friend Sub SQL_燈價格()
        ConnOpen()
        ' GROUP BY over all selected columns returns each distinct combination of year, type,
        ' price, account and sort once. The LEFT JOIN keeps types with no matching account, giving
        ' a null 會計科目.
        SQL1 = "SELECT     燈區年度分配.年度, 燈區年度分配.燈種, 燈區年度分配.價格, 燈區年度分配.科目編號, 會計科目.會計科目,燈區年度分配.排序
                FROM       燈區年度分配 LEFT OUTER JOIN
                           會計科目 ON 燈區年度分配.科目編號 = 會計科目.編號
                WHERE     (燈區年度分配.年度 LIKE N'" & PA & "')
                GROUP BY   燈區年度分配.年度, 燈區年度分配.燈種, 燈區年度分配.價格, 燈區年度分配.科目編號, 會計科目.會計科目,燈區年度分配.排序
                ORDER BY   燈區年度分配.年度, 燈區年度分配.燈種, 燈區年度分配.價格"
        Call CmdSet_For_DGV()
    End Sub
    '點燈價格修改
    Friend Sub SQL_燈價格修改()
        ConnOpen()
        ' Sets price PA2 on every zone of lamp type PA1 in year PA at once.
        SQL1 = "UPDATE  燈區年度分配 SET  價格 = N'" & PA2 & "'  WHERE  (年度 LIKE N'" & PA & "') AND (燈種 LIKE N'" & PA1 & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_燈價格修改_科目()
        ConnOpen()
        ' Uses the same scope as the price update and writes account PA3.
        SQL1 = "UPDATE  燈區年度分配 SET  科目編號 = N'" & PA3 & "'  WHERE  (年度 LIKE N'" & PA & "') AND (燈種 LIKE N'" & PA1 & "')"
        Call CmdSet_For_dr()
    End Sub
    '點燈價格查詢
    Friend Sub SQL_燈價格查詢()
        ConnOpen()
        ' Works like SQL_燈價格 but for one year, without the year column, ordered by lamp type.
        SQL1 = "SELECT   燈區年度分配.燈種, 燈區年度分配.價格, 燈區年度分配.科目編號, 會計科目.會計科目,燈區年度分配.排序
                FROM     燈區年度分配 LEFT OUTER JOIN
                         會計科目 ON 燈區年度分配.科目編號 = 會計科目.編號
                WHERE   (燈區年度分配.年度 LIKE N'" & PA & "')  GROUP BY  燈區年度分配.燈種, 燈區年度分配.價格, 燈區年度分配.科目編號, 會計科目.會計科目,燈區年度分配.排序  
                ORDER BY 燈區年度分配.燈種"
        Call CmdSet_For_DGV()
    End Sub
    '點燈科目查詢
    Friend Sub SQL_燈科目查詢()
        ConnOpen()
        ' Returns the distinct accounts used by year PA's allocations, with their names when the
        ' account exists.
        SQL1 = "SELECT  燈區年度分配.科目編號, 會計科目.會計科目
                FROM    燈區年度分配 LEFT OUTER JOIN
                        會計科目 ON 燈區年度分配.科目編號 = 會計科目.編號
                WHERE  (燈區年度分配.年度 LIKE N'" & PA & "')  GROUP BY  燈區年度分配.科目編號, 會計科目.會計科目  ORDER BY 燈區年度分配.科目編號"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_燈科目讀取()
        ConnOpen()
        ' Returns active level-3 accounts whose 編號 starts with C-03-07.
        SQL1 = "SELECT  會計科目, 編號  FROM  會計科目  WHERE  (編號 LIKE N'C-03-07%') AND (層級 LIKE N'3') AND (停用 = 0)"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_燈科目讀取1()
        ConnOpen()
        ' Uses the same filter with SQL2 appended after the last condition. SQL2 must be empty or
        ' something that can follow it, such as an AND term or an ORDER BY; a WHERE left in SQL2
        ' by a list query breaks the statement.
        SQL1 = "SELECT  會計科目, 編號  FROM  會計科目  WHERE  (編號 LIKE N'C-03-07%') AND (層級 LIKE N'3') AND (停用 = 0) " & SQL2 & ""
        Call CmdSet_For_dr()
    End Sub
    '點燈明細表流水號查詢
    Friend Sub SQL_點燈流水號()
        ConnOpen()
        ' Returns the highest 流水號 in 點燈明細表, or no row when the table is empty. SQL_點燈_明細表流水號查詢
        ' runs the same query.
        SQL1 = "SELECT TOP(1) 流水號 FROM 點燈明細表 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub
    '點燈明細新增
    Friend Sub SQL_點燈明細新增()
        ConnOpen()
        ' Here PA7 is the new 流水號 and PA is the order number, while SQL_點燈明細修改 uses PA as the 流水號.
        ' In both, PA2 to PA6 are name, lamp type, amount, position and year.
        SQL1 = "INSERT INTO 點燈明細表 (流水號, 控制表單號, 姓名, 燈種, 金額, 位置, 年度) 
                VALUES (N'" & PA7 & "', N'" & PA & "', N'" & PA2 & "', N'" & PA3 & "', N'" & PA4 & "', N'" & PA5 & "', N'" & PA6 & "')"
        Call CmdSet_For_dr()
    End Sub
    '點燈明細修改
    Friend Sub SQL_點燈明細修改()
        ConnOpen()
        ' Updates the detail line whose 流水號 matches PA; the order it belongs to stays the same.
        SQL1 = "UPDATE 點燈明細表 SET  姓名 = N'" & PA2 & "', 燈種 = N'" & PA3 & "', 金額 = N'" & PA4 & "', 位置 = N'" & PA5 & "', 年度 = N'" & PA6 & "'
                WHERE  流水號 LIKE N'" & PA & "'"
        Call CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' PA21 is spliced right after 燈位資料.層位 in ORDER BY, so it can set that key's direction, such as
    ''' DESC; with nothing there, 層位 sorts ascending. TOP(1) keeps only the first candidate, and no
    ''' row means no free position fits.
    ''' </summary>
    Friend Sub SQL_點燈自動搜尋位置()
        ConnOpen()
        ' Finds the first free position of lamp type PA3 in year PA6, by zone, then 層位, then 列位,
        ' checking bookings of the same year and lamp type only. The WHERE tests 燈區年度分配 columns,
        ' so zones without such an allocation drop out as with an inner join.
        SQL1 = "SELECT TOP(1) 燈區年度分配.年度, 燈區年度分配.燈種, 燈位資料.區編, 燈位資料.列位, 燈位資料.層位, 燈位資料.編號  
                FROM 燈位資料 
                LEFT OUTER JOIN 燈區年度分配 ON 燈區年度分配.區編 = 燈位資料.區編
                WHERE 燈區年度分配.年度 = N'" & PA6 & "' AND 燈區年度分配.燈種 = N'" & PA3 & "'
                AND NOT EXISTS (
                    SELECT 1 
                    FROM 點燈明細表 
                    WHERE 點燈明細表.年度 = N'" & PA6 & "' AND 點燈明細表.燈種 = N'" & PA3 & "' AND 點燈明細表.位置 = 燈位資料.編號
                )
                ORDER BY 燈位資料.區編, 燈位資料.層位 " & PA21 & ",  燈位資料.列位"
        Call CmdSet_For_dr()
    End Sub
    '點燈控制表已收款修改
    Friend Sub SQL_點燈_控制表已收款修改()
        ConnOpen()
        ' Marks the order in 單號_tb as paid.
        SQL1 = "UPDATE 點燈控制表 SET 已收款 = '1' WHERE (單號 =N'" & 點燈系統.單號_tb.Text & "')"
        Call CmdSet_For_dr()
    End Sub
    '點燈明細表流水號
    Friend Sub SQL_點燈_明細表流水號查詢()
        ConnOpen()
        SQL1 = "SELECT TOP(1) 流水號 FROM 點燈明細表 ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub
    '燈區排序修改
    Friend Sub SQL_點燈_排序修改()
        ConnOpen()
        ' Sets 排序 PA8 on every zone of lamp type PA7 in year PA9. Here PA7 is a lamp type, not the
        ' status or total it carries in other routines.
        SQL1 = "UPDATE 燈區年度分配 SET 排序 =N'" & PA8 & "' WHERE 年度=N'" & PA9 & "' AND 燈種=N'" & PA7 & "'"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_個人燈位查詢()
        ConnOpen()
        ' Returns the bookings of name PA11 in group PA10, with 位置 also returned as 座標. The WHERE
        ' on 點燈控制表 drops lines whose order is missing, despite the LEFT JOIN.
        SQL1 = "SELECT   點燈明細表.控制表單號,點燈明細表.姓名,點燈明細表.燈種,點燈明細表.位置,點燈明細表.年度,點燈明細表.金額,點燈明細表.位置 AS 座標 FROM 點燈明細表
                LEFT OUTER JOIN 點燈控制表 ON 點燈控制表.單號 = 點燈明細表.控制表單號 
                WHERE 點燈控制表.群組編號 =N'" & PA10 & "' AND 點燈明細表.姓名 =N'" & PA11 & "'"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_點燈_控制表財務單號修改()
        ConnOpen()
        ' The roles are reversed from most routines: PA is the finance number written and PA1 is
        ' the order matched.
        SQL1 = "UPDATE 點燈控制表 SET 財務單號 =N'" & PA & "' WHERE 單號=N'" & PA1 & "' "
        Call CmdSet_For_dr()
    End Sub
    '公帳
    Friend Sub SQL_點燈_新增公帳流水帳資料()
        ConnOpen()
        ' Posts one cash income line linked to voucher PA with 流水號 PA19: 收入 PA13, 支出 '0', category
        ' PA12, detail PA15 and item PA14. 日期 and 出納日期 both take DTP, and 出納, 現金 and 匯率 are '1'.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註, 含稅) VALUES (N'" & PA19 & "', N'台幣現金', N'" & DTP & "', N'" & PA12 & "', N'" & PA13 & "', N'0', N'" & PA15 & "', N'" & gUserName & "', N'" & PA & "', N'" & PA14 & "', N'0', N'1', N'1', N'0', N'0', N'0', N'" & DTP & "', N'0', N'0', N'1', N'' ,'0')"
        Call CmdSet_For_dr()
    End Sub
    ' 公帳控制表新增
    Friend Sub SQL_點燈_新增一筆公帳控制表()
        ConnOpen()
        ' Creates voucher PA with gUserName as applicant, reviewer and cashier, and DTP4 for each
        ' of their dates. 會計 and 作帳日期 stay empty, 公司編號 is PA50, and 流動 and 平帳 are '0'.
        SQL1 = "INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號,流動,平帳) VALUES (N'" & PA & "', N'" & gUserName & "', N'" & DTP4 & "', N'" & gUserName & "', N'" & DTP4 & "', N'', N'', N'" & gUserName & "', 
                        N'" & DTP4 & "', N'', N'" & PA50 & "',N'0',N'0')"
        Call CmdSet_For_dr()
    End Sub
    '點燈單號年度查詢
    Friend Sub SQL_點燈_單號年度查詢()
        ConnOpen()
        ' Returns each year booked on order PA20 once. The INNER JOIN drops lines whose order
        ' header is missing.
        SQL1 = "SELECT   點燈明細表.年度  FROM 點燈控制表 INNER JOIN 點燈明細表 ON 點燈明細表.控制表單號 = 點燈控制表.單號 WHERE 點燈控制表.單號 = N'" & PA20 & "'  GROUP BY 點燈明細表.年度"
        Call CmdSet_For_dr()
    End Sub
    '點燈單號收款日查詢
    Friend Sub SQL_點燈_單號收款日查詢()
        ConnOpen()
        ' Follows the order's 財務單號 to 公帳流水帳.支付單號 and returns each posting date once. No row comes
        ' back while 財務單號 matches no ledger line.
        SQL1 = "SELECT 公帳流水帳.日期  FROM 點燈控制表 INNER JOIN  公帳流水帳 ON 公帳流水帳.支付單號 = 點燈控制表.財務單號
                WHERE 點燈控制表.單號 = N'" & 點燈系統.單號_tb.Text & "'  GROUP BY 公帳流水帳.日期"
        Call CmdSet_For_dr()
    End Sub
    '財務單號查詢
    Friend Sub SQL_點燈_支付單號查詢()
        ConnOpen()
        ' Returns the highest voucher number containing DTP1, or no row when none does.
        SQL1 = "SELECT TOP (1)  支付單號 FROM 公帳控制表  WHERE  支付單號 LIKE N'%" & DTP1 & "%' ORDER BY  支付單號 DESC"
        Call CmdSet_For_dr()
    End Sub
    '公帳明細流水號查詢
    Friend Sub SQL_點燈_支付明細流水號查詢()
        ConnOpen()
        ' Returns the highest ledger 流水號 containing PA19, or no row when none does.
        SQL1 = "SELECT TOP (1) 流水號  FROM 公帳流水帳 WHERE (流水號 LIKE N'%" & PA19 & "%')  ORDER BY 流水號 DESC"
        Call CmdSet_For_dr()
    End Sub
    '點燈控制表已點燈修改
    Friend Sub SQL_點燈_控制表已點燈修改()
        ConnOpen()
        ' Marks order PA as lit, so SQL_自動點燈_控制表清單 leaves it out from then on.
        SQL1 = "UPDATE 點燈控制表 SET 已點燈 = '1' WHERE (單號 =N'" & PA & "')"
        Call CmdSet_For_dr()
    End Sub
    '自動點燈
    Friend Sub SQL_自動點燈_控制表清單()
        ConnOpen()
        ' Returns the same columns as SQL_點燈_控制表清單, limited to orders whose 已點燈 is still '0'.
        SQL1 = "SELECT 點燈控制表.單號 ,點燈控制表.住址 ,點燈控制表.電話 ,點燈控制表.日期 ,點燈控制表.內容 ,點燈控制表.金額 ,點燈控制表.主任委員 ,
                        點燈控制表.收款人 ,點燈控制表.姓名 ,點燈控制表.財務單號,點燈控制表.群組編號,點燈控制表.已收款
                FROM 點燈控制表 WHERE 點燈控制表.已點燈 = '0' ORDER BY 點燈控制表.單號 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_自動點燈_未點控制表搜尋()
        ConnOpen()
        ' Returns the ten CH columns of each payment line on order PA2.
        SQL1 = "SELECT 點燈收款資料.單號,點燈收款資料.CH1,點燈收款資料.CH2,點燈收款資料.CH3,點燈收款資料.CH4,點燈收款資料.CH5,
                點燈收款資料.CH6,點燈收款資料.CH7,點燈收款資料.CH8,點燈收款資料.CH9,點燈收款資料.CH10
	            FROM 點燈收款資料 WHERE (單號 =N'" & PA2 & "')"
        Call CmdSet_For_DGV()
    End Sub
#End Region

#Region "快速加入"
    '客戶資料表新增
    Friend Sub SQL_快速加入_客戶資料表新增()
        ConnOpen()
        ' PA30 to PA36 fill 流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人 and 負責人電話. The other contact columns and
        ' 客戶車號 are stored empty.
        SQL1 = "INSERT INTO 客戶資料表 (流水號, 簡稱, 客戶名稱, 公司電話, 地址, 負責人, 負責人電話, 聯繫人1, 聯繫人1電話, 聯繫人1郵件, 聯繫人2, 聯繫人2電話, 聯繫人2郵件,客戶車號) 
                VALUES (N'" & PA30 & "', N'" & PA31 & "', N'" & PA32 & "', N'" & PA33 & "', N'" & PA34 & "', N'" & PA35 & "', N'" & PA36 & "', N'', N'', N'', N'', N'', N'', N'')"
        Call CmdSet_For_dr()
    End Sub
#End Region

End Module
End Namespace
