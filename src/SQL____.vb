' Builds the SQL text behind login checks, dashboard lists and the password change. Every Sub
' follows the same steps: open a connection, write the statement into the shared SQL1, then pass
' it on by calling CmdSet_For_dr or CmdSet_For_DGV. SQL1, SQL2, cmd and inputs such as gUserName,
' PA to PA4, 登入人級別 and 登入人部門 are shared variables, so SQL1 has to be assigned after the connection
' call and before the execute call. User text is inlined into N'...' literals after each single
' quote is doubled, and only the password change passes its values as cmd parameters. The four 聯絡函
' queries open through ConnOpen_管理SQL and all others through ConnOpen.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Namespace RALSATEC
Module SQL_登入與主程式
    '===================================================================================================================
    '======================================             SQL-系統認證     ================================================
    Friend Sub SQL_系統認證版本號查詢()
        ConnOpen()
        ' There is no WHERE clause, so every row of 版本號管理 comes back, with all version columns
        ' side by side.
        SQL1 = "SELECT 系統認證版本號, 小更新1, 小更新2, 小更新3, 小更新4, 小更新5, 中更新1, 中更新2, 中更新3, 中更新4, 中更新5, 手機認證版本號, IOS認證版本號, IOS送審版本號 " &
               "FROM 版本號管理 "
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_FTP伺服器登入位置()
        ConnOpen()
        ' The region is the current text of the login screen's 伺服器區域_cb. Doubling quotes keeps a
        ' value like O'Brien inside the literal as O''Brien.
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, FTP物理位置 FROM FTP資料庫管理 WHERE 地區 LIKE N'" & Replace(登入畫面.伺服器區域_cb.Text, "'", "''") & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_使用者權限宣告()
        ConnOpen()
        ' The selected column list is the raw value of 登入權限, so which permission column is read
        ' depends entirely on that variable at call time.
        SQL1 = "SELECT " & 登入權限 & " " &
               "FROM 使用者權限管理表 " &
               "WHERE (帳號 = N'" & Replace(登入畫面.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_使用者級別宣告()
        ConnOpen()
        SQL1 = "SELECT 級別 " &
               "FROM 使用者權限管理表 " &
               "WHERE (帳號 = N'" & Replace(登入畫面.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    '刷卡登入取得使用者號碼
    Friend Sub SQL_刷卡登入()
        ConnOpen()
        ' The swiped card number arrives in the same 帳號_rtb box used for typed accounts, and it is
        ' matched against ID卡號 to return that user's 帳號 and 密碼.
        SQL1 = "SELECT 帳號, 密碼 FROM 使用者權限管理表 WHERE (ID卡號 = N'" & Replace(登入畫面.帳號_rtb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    '電腦綁定與IP管控
    Friend Sub SQL_電腦綁定()
        ConnOpen()
        ' PA2, PA3 and PA4 must already hold the disk ID, disk serial and disk type values. All
        ' three must match for the row's MAC碼 to be returned.
        SQL1 = "SELECT MAC碼 FROM 系統綁定電腦資訊 WHERE 硬碟ID LIKE N'" & Replace(PA2, "'", "''") & "' AND 硬碟序列 LIKE N'" & Replace(PA3, "'", "''") & "' AND 磁盘型態 LIKE N'" & Replace(PA4, "'", "''") & "'"
        CmdSet_For_dr()
    End Sub
    '使用者帳號讀取
    Friend Sub SQL_帳號讀取()
        ConnOpen()
        SQL1 = "SELECT 帳號, 姓名 FROM 使用者權限管理表 ORDER BY 姓名"
        CmdSet_For_dr()
    End Sub
    'Dashboard-需求項目-未核准.取消.者
    Friend Sub SQL_請購單申請未核准單數()
        ConnOpen()
        ' The QQQ subquery keeps only 系統跨部門權限表 rows for gUserName with 授權 = 1. Joining on 職稱 lists
        ' only requisitions whose applicant holds one of those titles. 核准人 LIKE N'' matches only
        ' an empty string, so a NULL 核准人 is not listed.
        SQL1 = "SELECT      請購單控制表.請購單號 AS [NO.], 請購單控制表.需求日期 AS [需求 / Need], 請購單控制表.合約號, 
                            合約控制表.工程名稱_中, 合約控制表.工程名稱_英
                FROM        請購單控制表 INNER JOIN 使用者權限管理表 ON 請購單控制表.申請人 = 使用者權限管理表.姓名 INNER JOIN
                           (SELECT  姓名, 帳號, 職稱, 時效, 授權  FROM  系統跨部門權限表  WHERE  (姓名 LIKE N'" & Replace(gUserName, "'", "''") & "') AND (授權 = 1)) AS QQQ ON 
                            使用者權限管理表.職稱 = QQQ.職稱 INNER JOIN 合約控制表 ON 請購單控制表.合約號 = 合約控制表.合約編號
                WHERE      (請購單控制表.核准人 LIKE N'') AND 使用者權限管理表.CC63 = 0
                ORDER BY    [NO.] DESC"
        CmdSet_For_DGV()
    End Sub
    'Dashboard-需求項目-未核准.取消.者
    Friend Sub SQL_採購單單數()
        ConnOpen()
        ' This lists approved requisitions that still have unpurchased lines (已採購 NULL or 0),
        ' excluding approvers starting with 作廢. Only lines whose material has a 規格庫編號 count. GROUP
        ' BY folds the many detail lines into one row per 請購單號. Detail rows without a header drop
        ' out, because NOT LIKE on a NULL 核准人 is not true.
        SQL1 = "SELECT      請購單明細表.請購單號 AS [NO.], 請購單控制表.核准日期 AS [核准 / Approved], 請購單控制表.合約號, 
                            合約控制表.工程名稱_中, 合約控制表.工程名稱_英
                FROM        合約控制表 INNER JOIN 請購單控制表 ON 合約控制表.合約編號 = 請購單控制表.合約號 RIGHT OUTER JOIN
                            請購單明細表 LEFT OUTER JOIN 採購單明細表 ON 請購單明細表.項次 = 採購單明細表.項次 AND 
                            請購單明細表.請購單號 = 採購單明細表.請購單號 LEFT OUTER JOIN 物料圖庫 ON 請購單明細表.群組原則 = 物料圖庫.料號原則 ON 
                            請購單控制表.請購單號 = 請購單明細表.請購單號 LEFT OUTER JOIN
                            物料編碼庫 ON 請購單明細表.群組原則 = 物料編碼庫.料號原則 LEFT OUTER JOIN
                            倉儲分區控制表 ON 請購單明細表.用途 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            物料規格表 ON 請購單明細表.料號 = 物料規格表.料號 LEFT OUTER JOIN
                            物料資訊控制表 ON 請購單明細表.群組原則 = 物料資訊控制表.料號原則
                WHERE      (請購單控制表.核准人 NOT LIKE N'') AND (請購單控制表.核准人 NOT LIKE N'作廢%') AND (請購單明細表.已採購 IS NULL OR
                            請購單明細表.已採購 = 0) AND (物料資訊控制表.規格庫編號 IS NOT NULL)
                GROUP BY    請購單明細表.請購單號, 請購單控制表.核准日期, 請購單控制表.合約號, 合約控制表.工程名稱_中, 合約控制表.工程名稱_英
                ORDER BY    [NO.]"
        CmdSet_For_DGV()
    End Sub

    'Dashboard-採購需求項目-待核准/主管
    Friend Sub SQL_採購核准11()
        ConnOpen()
        ' This is the first approval stage: final 核准 empty, a supplier set, and 一級核准 still empty
        ' or NULL.
        SQL1 = "SELECT      採購單控制表.採購單號 AS [NO.], 採購單控制表.需求日期 AS [需求 / Need], 供應商資料表.公司名
                FROM        採購單控制表 INNER JOIN
                            供應商資料表 ON 採購單控制表.供應商編號 = 供應商資料表.供應商編碼
                WHERE      (採購單控制表.核准 LIKE N'') AND (採購單控制表.供應商編號 NOT LIKE N'') AND (採購單控制表.一級核准 LIKE N'' OR
                            採購單控制表.一級核准 IS NULL)
                ORDER BY    [NO.] DESC"
        CmdSet_For_DGV()
    End Sub
    'Dashboard-採購需求項目-待核准/總經理
    Friend Sub SQL_採購核准12()
        ConnOpen()
        ' This is the second stage: 一級核准 is filled but 核准 is still empty. A NULL 一級核准 fails NOT
        ' LIKE, so such orders appear only in the first-stage list.
        SQL1 = "SELECT      採購單控制表.採購單號 AS [NO.], 採購單控制表.需求日期 AS [需求 / Need], 供應商資料表.公司名
                FROM        採購單控制表 INNER JOIN
                            供應商資料表 ON 採購單控制表.供應商編號 = 供應商資料表.供應商編碼
                WHERE      (採購單控制表.核准 LIKE N'') AND (採購單控制表.一級核准 NOT LIKE N'')
                ORDER BY    [NO.] DESC"
        CmdSet_For_DGV()
    End Sub

    '聯絡函雲端單數
    Friend Sub SQL_未審_聯絡函()
        ' Users at level 3 or below see every department, while higher levels get an extra
        ' department filter. For example "2" sees all and "5" sees only 登入人部門. CInt throws if
        ' 登入人級別 is not numeric.
        If CInt(登入人級別) <= 3 Then
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 LIKE N'') AND (審核人 NOT LIKE N'作廢%') "
        Else
            ' At this stage the department filter is on 申請部門. The three later 聯絡函 stages filter on
            ' 聯絡部門 instead.
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND (申請部門 LIKE N'" & Replace(登入人部門, "'", "''") & "') "
        End If
        ConnOpen_管理SQL()
        SQL1 = "SELECT 聯絡函單號 AS [NO.], 申請人 AS [申請/Application], 聯絡事項  FROM 部門聯絡函 " & SQL2 & " ORDER BY 聯絡函單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_未收_聯絡函()
        If CInt(登入人級別) <= 3 Then
            ' This is the receive stage: 審核人 is filled and not 作廢, but 接收核准 is still empty.
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (接收核准 LIKE N'') AND (接收核准 NOT LIKE N'作廢%') "
        Else
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (聯絡部門 LIKE N'" & Replace(登入人部門, "'", "''") & "') AND (接收核准 LIKE N'') AND (接收核准 NOT LIKE N'作廢%') "
        End If
        ConnOpen_管理SQL()
        SQL1 = "SELECT 聯絡函單號 AS [NO.], 聯絡人 AS [聯繫/Connection], 聯絡事項  FROM 部門聯絡函 " & SQL2 & " ORDER BY 聯絡函單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_未執行_聯絡函()
        If CInt(登入人級別) <= 3 Then
            ' This is the execute stage: 接收核准 is filled and 已作業 = 0.
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (接收核准 NOT LIKE N'') AND (接收核准 NOT LIKE N'作廢%') AND (已作業 = 0) "
        Else
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (聯絡部門 LIKE N'" & Replace(登入人部門, "'", "''") & "') AND (接收核准 NOT LIKE N'') AND (接收核准 NOT LIKE N'作廢%') AND (已作業 = 0) "
        End If
        ConnOpen_管理SQL()
        SQL1 = "SELECT 聯絡函單號 AS [NO.], 執行人 AS [執行/Implement], 聯絡事項 FROM 部門聯絡函 " & SQL2 & " ORDER BY 聯絡函單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_未驗收_聯絡函()
        If CInt(登入人級別) <= 3 Then
            ' This is the acceptance stage: 已作業 = 1 and 已驗收 = 0. Together the four Subs split the
            ' letters by how far they have progressed.
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (接收核准 NOT LIKE N'') AND (接收核准 NOT LIKE N'作廢%') AND (已作業 = 1) AND (已驗收 = 0) "
        Else
            SQL2 = " WHERE (主題 NOT LIKE N'') AND (聯絡事項 NOT LIKE N'') AND (審核人 NOT LIKE N'') AND (審核人 NOT LIKE N'作廢%') AND 
                           (聯絡部門 LIKE N'" & Replace(登入人部門, "'", "''") & "') AND (接收核准 NOT LIKE N'') AND (接收核准 NOT LIKE N'作廢%') AND 
                           (已作業 = 1) AND (已驗收 = 0) "
        End If
        ConnOpen_管理SQL()
        SQL1 = "SELECT 聯絡函單號 AS [NO.], 審核人 AS [驗收/Acceptance], 聯絡事項 FROM 部門聯絡函 " & SQL2 & " ORDER BY 聯絡函單號 DESC"
        CmdSet_For_DGV()
    End Sub

    '合約未請款
    Friend Sub SQL_合約未請款1()
        ConnOpen()
        ' The five 合約未請款 Subs differ only in the payment column tested. A live contract drops out
        ' of a list only when that column is exactly 0, and NULL counts as still outstanding.
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (預付款 <> 0 OR 預付款 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未請款
    Friend Sub SQL_合約未請款2()
        ConnOpen()
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (到貨款 <> 0 OR 到貨款 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未請款
    Friend Sub SQL_合約未請款3()
        ConnOpen()
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (施工款 <> 0 OR 施工款 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未請款
    Friend Sub SQL_合約未請款4()
        ConnOpen()
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (驗收款 <> 0 OR 驗收款 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未請款
    Friend Sub SQL_合約未請款5()
        ConnOpen()
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (保留款 <> 0 OR 保留款 IS NULL)"
        CmdSet_For_DGV()
    End Sub

    '合約未驗收
    Friend Sub SQL_合約未驗收()
        ConnOpen()
        ' A contract is listed while 驗收結果 is 0 or NULL.
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (合約停止 = 0) AND (驗收結果 = 0 OR 驗收結果 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未指定主管
    Friend Sub SQL_合約未指定主管()
        ConnOpen()
        ' Only NULL counts as unassigned here; an empty-string 工程主管 is not listed.
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 " &
               "FROM 合約控制表 " &
               "WHERE (作廢 = 0) AND (合約停止 = 0) AND (工程主管 IS NULL)"
        CmdSet_For_DGV()
    End Sub

    '合約未簽回
    Friend Sub SQL_合約保固未簽()
        ConnOpen()
        ' Unlike the payment queries, a NULL 合約停止 counts as not stopped here. A contract must also
        ' have 報價放行 = 1 before an unsigned 保固簽回 lists it.
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 FROM 合約控制表  
                WHERE (作廢 = 0) AND (合約停止 = 0 OR 合約停止 IS NULL) AND (報價放行 = 1) AND (保固簽回 = 0 OR 保固簽回 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未簽回
    Friend Sub SQL_合約驗收單未簽回()
        ConnOpen()
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 FROM 合約控制表  
                WHERE (作廢 = 0) AND (合約停止 = 0 OR 合約停止 IS NULL) AND (報價放行 = 1) AND (驗收簽回 = 0 OR 驗收簽回 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未簽回
    Friend Sub SQL_合約未簽回()
        ConnOpen()
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 FROM 合約控制表  
                WHERE (作廢 = 0) AND (合約停止 = 0 OR 合約停止 IS NULL) AND (報價放行 = 1) AND (合約簽回 = 0 OR 合約簽回 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '報價未簽回
    Friend Sub SQL_報價未簽回()
        ConnOpen()
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 FROM 合約控制表 
                WHERE (作廢 = 0) AND (合約停止 = 0 OR 合約停止 IS NULL) AND (報價放行 = 1) AND (報價簽回 = 0 OR 報價簽回 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '報價未完成
    Friend Sub SQL_報價未完成()
        ConnOpen()
        ' This is the only contract list that keeps stopped contracts, those with 合約停止 = 1.
        SQL1 = "SELECT 合約編號, 工程主管, 工程名稱_中, 工程名稱_英 FROM 合約控制表 WHERE (作廢 = 0) AND (合約停止 = 1)"
        CmdSet_For_DGV()
    End Sub
    '合約未設利潤
    Friend Sub SQL_合約未設利潤()
        ConnOpen()
        ' A contract is listed when its 利潤比1 is 0 or NULL.
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (利潤比1 = 0 OR 利潤比1 IS NULL) AND (合約停止 = 0 OR 合約停止 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '合約未放行
    Friend Sub SQL_合約未放行()
        ConnOpen()
        SQL1 = "SELECT  合約編號, 工程主管, 工程名稱_中, 工程名稱_英  " &
               "FROM  合約控制表  " &
               "WHERE  (作廢 = 0) AND (報價放行 = 0 OR 報價放行 IS NULL) AND (合約停止 = 0 OR 合約停止 IS NULL)"
        CmdSet_For_DGV()
    End Sub

    '工程進度表未開
    Friend Sub SQL_工程進度表未開()
        ConnOpen()
        ' The subquery reads the [PROJECT-SYS] database and gives one row per 合約編號 and 項目負責 pair.
        ' A live, unaccepted contract with no progress or responsibility rows gets a NULL QQ.項目負責
        ' and is listed, as is one whose row has 項目負責 NULL.
        SQL1 = "SELECT  合約控制表.合約編號, 合約控制表.工程主管, 合約控制表.工程名稱_中, 合約控制表.工程名稱_英
                FROM    合約控制表 FULL OUTER JOIN
                       (SELECT   [PROJECT-SYS].dbo.工程進度表.合約編號, [PROJECT-SYS].dbo.工程責任表.項目負責
                        FROM     [PROJECT-SYS].dbo.工程進度表 INNER JOIN [PROJECT-SYS].dbo.工程責任表 ON 
                                 [PROJECT-SYS].dbo.工程進度表.合約編號 = [PROJECT-SYS].dbo.工程責任表.合約編號
                        GROUP BY [PROJECT-SYS].dbo.工程進度表.合約編號, [PROJECT-SYS].dbo.工程責任表.項目負責) AS QQ ON 
                        合約控制表.合約編號 = QQ.合約編號
                WHERE  (合約控制表.作廢 = 0) AND (合約控制表.合約停止 = 0) AND (合約控制表.驗收結果 = 0 OR 合約控制表.驗收結果 IS NULL) AND (QQ.項目負責 IS NULL)"
        CmdSet_For_DGV()
    End Sub
    '===================================================================================================================
    '======================================       個人資訊-進入按鈕     ================================================
    Friend Sub SQL_使用者資料()
        ConnOpen()
        ' The lookup is by 姓名 = gUserName, not by account, and returns the stored 密碼 and 密碼日期.
        SQL1 = "SELECT 姓名, 帳號, 密碼, 密碼日期 FROM 使用者權限管理表 WHERE (姓名 = N'" & Replace(gUserName, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_密碼修改()
        ConnOpen()
        ' The account of the login box gets PA as its password and today as its 密碼日期.
        SQL1 = "UPDATE 使用者權限管理表 SET 密碼 = @PA, 密碼日期 = @密碼日期 WHERE (帳號 = @帳號)"
        ' cmd is shared, so clearing first removes parameters left by an earlier command before
        ' the three new ones are added.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@PA", PA)
        ' The date is stored as text in yyyy/MM/dd form.
        cmd.Parameters.AddWithValue("@密碼日期", Format(Today(), "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@帳號", 登入畫面.帳號_rtb.Text)
        ' The parameters must already be on cmd when CmdSet_For_dr runs, which is why they are
        ' added after SQL1 is set and before this call.
        CmdSet_For_dr()
    End Sub
End Module
End Namespace
