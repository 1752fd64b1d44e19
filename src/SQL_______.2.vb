Namespace RALSATEC
''' <summary>
''' Every procedure here follows the same order: call ConnOpen, build the statement text in the
''' shared SQL1 variable, then pass it to CmdSet_For_DGV, CmdSet_For_dr or CmdSet_For_dr_pic. None
''' of them return a value, so results reach callers through those helpers and the module-level
''' state they share.
''' </summary>
Module SQL_倉儲管理系統

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal: O'Neil becomes
    ''' O''Neil. The characters % and _ are left unchanged, so inside LIKE they still act as
    ''' wildcards.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Friend Sub SQL_物料檔案_清單()
        Call ConnOpen()
        ' The emptiness test reads the search box, but the pattern itself uses PA. There are four
        ' cases: no search text and no supplier gives no filter; a supplier alone matches its code
        ' exactly, since LIKE has no wildcard; search text alone matches a part-number prefix or a
        ' name substring; both together also match vehicle/year. For example, PA = "AB" gives 料號
        ' LIKE 'AB%'.
        If 物料資料庫.查詢_tb.Text = "" Then
            If 物料資料庫.供應商編碼_cb.Text = "" Then
                SQL2 = ""
            Else
                SQL2 = " WHERE 物料資料庫.供應商編號 LIKE N'" & SqlText(物料資料庫.供應商編碼_cb.Text) & "' "
            End If
        Else
            If 物料資料庫.供應商編碼_cb.Text = "" Then
                SQL2 = " WHERE (物料資料庫.料號 LIKE N'" & SqlText(PA) & "%' OR 物料資料庫.品名 LIKE N'%" & SqlText(PA) & "%') "
            Else
                SQL2 = " WHERE (物料資料庫.供應商編號 LIKE N'" & SqlText(物料資料庫.供應商編碼_cb.Text) & "') AND (物料資料庫.料號 LIKE N'" & SqlText(PA) & "%' OR 物料資料庫.品名 LIKE N'%" & SqlText(PA) & "%' OR 物料資料庫.車種年份 LIKE N'%" & SqlText(PA) & "%') "
            End If

        End If
        ' SQL2 is placed between the join and ORDER BY, so it must be empty or start with WHERE.
        ' The INNER JOIN drops materials whose supplier code has no supplier row. 是否有圖 is selected
        ' twice, under the aliases 圖片 and 刪除.
        SQL1 = "SELECT      物料資料庫.料號,物料資料庫.車種年份,物料資料庫.品名,物料資料庫.廠牌, 物料資料庫.最低庫存量,物料資料庫.成本,
                            物料資料庫.單位,物料資料庫.倉庫, 供應商資料表.公司名  AS 廠商, 物料資料庫.狀態 ,
                            物料資料庫.停用,物料資料庫.是否有圖 AS 圖片, 物料資料庫.供應商編號 AS 供應商 ,物料資料庫.是否有圖 AS 刪除
                FROM              物料資料庫 INNER JOIN
                            供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼 
                " & SQL2 & "
                ORDER BY   物料資料庫.料號"
        Call CmdSet_For_DGV()

    End Sub

    Friend Sub SQL_物料資料庫_料號_最後一筆()
        Call ConnOpen()
        SQL1 = "SELECT TOP (1) 料號 FROM 物料資料庫  ORDER BY 料號 DESC"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料資料庫_圖檔入系統()
        Call ConnOpen()
        ' The image bytes are sent through the @binary_file parameter. Only the part number is
        ' written into the text.
        SQL1 = "UPDATE 物料資料庫 SET  圖片 = @binary_file , 是否有圖 = N'1' WHERE (料號 = N'" & SqlText(PA) & "')"
        Call CmdSet_For_dr_pic()
    End Sub
    Friend Sub SQL_物料檔案_圖片修改()
        Call ConnOpen()
        ' OPENROWSET BULK reads the file from the database server's own file system, and
        ' SINGLE_BLOB returns it as the single column BULKCOLUMN. Backslashes are turned into
        ' slashes before GetFileName, so "C:\pics\a.jpg" reduces to "a.jpg", which is then joined
        ' to FTP物理位置 and AA(1).
        SQL1 = "UPDATE 物料資料庫 SET 是否有圖 = N'1', 圖片 = BULKCOLUMN FROM OPENROWSET ( BULK '" & SqlText(FTP物理位置 & AA(1) & "\" & System.IO.Path.GetFileName(Replace(物料資料庫.檔案名稱_tb.Text, "\", "/"))) & "', SINGLE_BLOB) AS EMPLOYEEPICTURE 
                WHERE (料號 LIKE N'" & SqlText(物料資料庫.料號_tb.Text) & "')"
        Call CmdSet_For_dr()

    End Sub
    Friend Sub SQL_物料圖庫_圖片下載()
        Call ConnOpen()
        SQL1 = "SELECT 圖片 FROM 物料資料庫 WHERE 料號 LIKE N'" & SqlText(物料資料庫.料號_tb.Text) & "'"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_物料檔案_料號_最後一筆資料()
        Call ConnOpen()
        ' The supplier code is used as a part-number prefix, so code "S01" matches "S01005".
        ' Ordering descending with TOP (1) returns the highest such number.
        SQL1 = "SELECT TOP (1) 料號 FROM 物料資料庫 WHERE (料號 LIKE N'" & SqlText(物料資料庫.供應商編碼_cb.Text) & "%') ORDER BY 料號 DESC"

        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料檔案_新增()
        Call ConnOpen()
        ' Creates a skeleton row with zero cost, stock and flags and an empty name. 供應商類別 is taken
        ' from the region combo.
        SQL1 = "INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量,供應商類別) 
                VALUES (N'" & SqlText(物料資料庫.料號_tb.Text) & "', N'" & SqlText(物料資料庫.供應商編碼_cb.Text) & "', N'0', N'', N'0', N'0', N'0',N'" & SqlText(物料資料庫.地區_cb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_物料檔案_修改()
        Call ConnOpen()
        ' Updates the row whose part number equals PA2 exactly; the new name comes from PA1.
        SQL1 = "UPDATE 物料資料庫 SET 成本 = N'" & NU1 & "', 品名 = N'" & SqlText(PA1) & "', 停用 = N'" & BL1 & "', 最低庫存量 = N'" & NU2 & "' ,
                              車種年份 = N'" & SqlText(物料資料庫.車種年份_tb.Text) & "', 廠牌 = N'" & SqlText(物料資料庫.廠牌_tb.Text) & "', 單位 = N'" & SqlText(物料資料庫.單位_cb.Text) & "' ,
                              倉庫 = N'" & SqlText(物料資料庫.倉庫_tb.Text) & "', 狀態 = N'" & SqlText(物料資料庫.狀態_cb.Text) & "'
                              WHERE (料號 = N'" & SqlText(PA2) & "')"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_物料檔案_刪除()
        Call ConnOpen()
        SQL1 = "DELETE 物料資料庫 WHERE (料號 = N'" & SqlText(PA20) & "')"
        Call CmdSet_For_dr()

    End Sub
    Friend Sub SQL_物料資料庫單位_下拉清單()
        Call ConnOpen()
        ' GROUP BY on one column yields each distinct unit once, sorted, for a dropdown.
        SQL1 = "SELECT 單位 FROM 物料資料庫 GROUP BY 單位 ORDER BY 單位 "
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料入庫系統_物料清單()
        Call ConnOpen()
        ' With no keyword this lists every material of any supplier whose company name contains
        ' the combo text. With a keyword, the name, vehicle/year or brand must also contain it.
        If PA56 = "" Then
            SQL1 = "SELECT 料號,車種年份,品名,廠牌,成本,單位 FROM 物料資料庫 
                    INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼
                    WHERE 供應商資料表.公司名 LIKE N'%" & SqlText(物料入庫系統.選擇供應商_cb.Text) & "%' ORDER BY 物料資料庫.料號"
        Else
            SQL1 = "SELECT 料號,車種年份,品名,廠牌,成本,單位 FROM 物料資料庫 
                    INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼
                    WHERE 供應商資料表.公司名 LIKE N'%" & SqlText(物料入庫系統.選擇供應商_cb.Text) & "%'
                    AND (物料資料庫.品名 LIKE N'%" & SqlText(PA56) & "%' OR 物料資料庫.車種年份 LIKE N'%" & SqlText(PA56) & "%' OR 物料資料庫.廠牌
                    LIKE N'%" & SqlText(PA56) & "%') ORDER BY 物料資料庫.料號 "
        End If
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_物料入庫系統_查詢入庫明細流水號()
        Call ConnOpen()
        SQL1 = "SELECT 流水號 FROM 倉儲明細表 WHERE (流水號 ='" & SqlText(PA19) & "')"
        Call CmdSet_For_dr()

    End Sub
    Friend Sub SQL_物料入庫系統_新增明細表()
        Call ConnOpen()
        ' Adds a zero-quantity row with status 銷貨入庫. The inbound list and the reconciliation list
        ' filter on exactly that status.
        SQL1 = "INSERT INTO 倉儲明細表 (流水號, 申請人, 申請日期, 料號, 入庫數量,單價,備註,出庫數量,狀態) VALUES (N'" & SqlText(PA19) & "', N'" & SqlText(gUserName) & "', N'" & SqlText(物料入庫系統.選擇日期_dtp.Text) & "', N'" & SqlText(物料入庫系統.料號_tb.Text) & "', N'0', N'0', N'', N'0',N'銷貨入庫')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料入庫系統_新增明細表1()
        Call ConnOpen()
        ' Rows with status 沖抵項 put PA2 into 出庫數量, so they lower the stock sum in 倉儲明細表 but stay
        ' out of the 銷貨入庫 lists.
        SQL1 = "INSERT INTO 倉儲明細表 (流水號, 申請人, 申請日期, 料號, 入庫數量,單價,備註,出庫數量,狀態) VALUES (N'" & SqlText(PA19) & "', N'" & SqlText(gUserName) & "', N'" & SqlText(物料入庫系統.選擇日期_dtp.Text) & "', N'" & SqlText(PA5) & "', N'0', '" & SqlText(PA3) & "', N'" & SqlText(PA4) & "', N'" & SqlText(PA2) & "',N'沖抵項')"
        Call CmdSet_For_dr()
    End Sub

    Friend Sub SQL_物料入庫系統_明細表清單()
        Call ConnOpen()
        ' 單價 appears twice, as 單價 and 總額, and 停用 is exposed as 是否儲存. The date LIKE has no
        ' wildcard, so it compares the date picker's text literally.
        SQL1 = "SELECT 倉儲明細表.流水號  , 倉儲明細表.料號 ,物料資料庫.成本 ,物料資料庫.廠牌 ,物料資料庫.車種年份 ,物料資料庫.品名 ,
	            倉儲明細表.入庫數量,倉儲明細表.單價,倉儲明細表.單價 AS 總額,倉儲明細表.備註 ,倉儲明細表.申請人,倉儲明細表.申請日期 ,物料資料庫.停用 AS 是否儲存 FROM 倉儲明細表
                INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 
                INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼 
	            WHERE 倉儲明細表.申請日期 LIKE N'" & SqlText(物料入庫系統.選擇日期_dtp.Text) & "' AND 倉儲明細表.狀態 = N'銷貨入庫' 
                AND  供應商資料表.公司名 LIKE N'%" & SqlText(物料入庫系統.選擇供應商1_cb.Text) & "%'"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_物料入庫系統_刪除明細表()
        Call ConnOpen()
        SQL1 = "DELETE FROM 倉儲明細表 WHERE ( 流水號 LIKE N'" & SqlText(物料入庫系統.流水號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料入庫系統_刪除明細表1()
        Call ConnOpen()
        ' Rows are matched on several column values rather than the serial. 入庫數量 '0' fits the rows
        ' written by 新增明細表1, and every identical row is deleted.
        SQL1 = "DELETE FROM 倉儲明細表 WHERE 申請人 LIKE N'" & SqlText(PA8) & "' AND 申請日期 LIKE N'" & SqlText(PA9) & "' AND
                料號 LIKE N'" & SqlText(PA5) & "' AND 入庫數量 LIKE N'0' AND 單價 LIKE N'" & SqlText(PA11) & "' AND 出庫數量 LIKE N'" & SqlText(PA10) & "'"
        Call CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料入庫系統_修改明細表()
        Call ConnOpen()
        SQL1 = "UPDATE 倉儲明細表 SET 入庫數量 = N'" & SqlText(PA2) & "', 單價 = N'" & SqlText(PA3) & "', 
                       備註 = N'" & SqlText(PA4) & "' WHERE  (流水號 LIKE N'" & SqlText(PA1) & "')"
        Call CmdSet_For_dr()

    End Sub
    Friend Sub SQL_倉儲對帳表_明細表清單()
        Call ConnOpen()
        ' Both ends of BETWEEN are inclusive and are formatted as yyyy/MM/dd text.
        SQL1 = "SELECT 倉儲明細表.流水號  , 倉儲明細表.料號 ,物料資料庫.成本 ,物料資料庫.車種年份 ,物料資料庫.品名 ,物料資料庫.廠牌 ,
	            倉儲明細表.入庫數量 AS 數量,倉儲明細表.單價,倉儲明細表.單價 AS 總額,倉儲明細表.備註 ,倉儲明細表.申請人,倉儲明細表.申請日期  FROM 倉儲明細表
                INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 
                INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼 
	            WHERE 倉儲明細表.狀態 = N'銷貨入庫' AND (倉儲明細表.申請日期 BETWEEN '" & Format(倉儲對帳表.開始日期_dtp.Value, "yyyy/MM/dd") & "' 
                AND '" & Format(倉儲對帳表.結束日期_dtp.Value, "yyyy/MM/dd") & "') 
                AND  供應商資料表.公司名 LIKE N'%" & SqlText(倉儲對帳表.選擇供應商_cb.Text) & "%'
				ORDER BY 流水號"
        Call CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_倉儲對帳表_供應商資料()
        Call ConnOpen()
        SQL1 = "SELECT 供應商編碼 AS 編號,公司名 AS 名稱,公司地址 AS 地址,公司電話1 AS 電話,公司傳真1 AS 傳真 
                FROM 供應商資料表 WHERE 公司名=N'" & SqlText(倉儲對帳表.選擇供應商_cb.Text) & "'"
        Call CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' 符號 is written in raw before 0, so "&gt;" keeps parts with positive stock and "&lt;=" keeps
    ''' the rest. Quantities are cast to float before summing: in 10, out 3, then in 5 gives 12. The
    ''' LEFT JOIN gives parts with no detail rows a NULL sum, which IS NOT NULL removes.
    ''' </summary>
    Friend Sub SQL_倉儲管理系統_倉儲明細表(符號 As String)
        Call ConnOpen()
        SQL1 = "SELECT
    		物料資料庫.料號,
    		物料資料庫.品名,
    		物料資料庫.廠牌,
    		物料資料庫.車種年份,
    		SUM(CAST(倉儲明細表.入庫數量 AS float) - CAST(倉儲明細表.出庫數量 AS float)) AS 庫存量
		FROM
    		物料資料庫
		INNER JOIN 供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.供應商編碼
		LEFT JOIN 倉儲明細表 ON 物料資料庫.料號 = 倉儲明細表.料號
		WHERE
    		物料資料庫.狀態 LIKE N'物料'
    		AND 物料資料庫.品名 NOT LIKE N'稅金'
    		
		GROUP BY
    		物料資料庫.料號,
    		物料資料庫.品名,
    		物料資料庫.廠牌,
    		物料資料庫.車種年份
		HAVING
    		SUM(CAST(倉儲明細表.入庫數量 AS float) - CAST(倉儲明細表.出庫數量 AS float)) " & 符號 & "0 AND SUM(CAST(倉儲明細表.入庫數量 AS float) - CAST(倉儲明細表.出庫數量 AS float)) IS NOT NULL
		ORDER BY
    		庫存量 DESC"
        Call CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲管理系統_倉儲明細表明細(料號 As String)
        Call ConnOpen()
        ' Lists one part's movements, newest serial first.
        SQL1 = "SELECT 申請日期 ,入庫數量,出庫數量 ,狀態 FROM 倉儲明細表 WHERE 料號 LIKE N'" & SqlText(料號) & "'  ORDER BY 流水號 DESC"
        Call CmdSet_For_DGV()
    End Sub
End Module
End Namespace
