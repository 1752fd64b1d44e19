' Builds the SQL text behind an organisation chart: the logged-in user's level and eligible
' superiors, the lists of departments, 處, 課 and 組, and the people who sit at each level. Each
' routine calls ConnOpen, stores one query in the shared SQL1, then calls CmdSet_For_dr or
' CmdSet_For_DGV. Filter values come in through module-level variables (PA, PA1, PA2, PA3, PA46,
' PA47), so a caller must set them before the call. Every string filter passes through SqlText
' before it is joined into the query.
Namespace RALSATEC
Module SQL_人事系統管理
#Region ">>>>>>>>> 組織結構圖 <<<<<<<<<"
    ''' <summary>
    ''' Doubles each single quote so the value stays inside its N'...' literal, e.g. a'b becomes
    ''' a''b; % and _ are left alone, so they still act as LIKE wildcards in the filters below.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function
    '==========================================================Sub_SQL_系統組織結構圖_單位主管1==========================================================
    Friend Sub SQL_系統組織結_級別讀取()  '根據登入者的姓名取得登入者的級別
        ConnOpen()
        ' Matches 姓名 against PA47 with LIKE and no wildcards, so only an exact name (bar % or _ in
        ' PA47) returns its 級別.
        SQL1 = "SELECT 級別 FROM 使用者權限管理表 WHERE (姓名 LIKE N'" & SqlText(PA47) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_單位主管1() '包含登入者自己的上級主管 & 跨部門接受管理(權限的上級主管)
        ' The level query must run first because its result, PA46, is joined into the superior
        ' query below; if dr yields no row, PA46 keeps whatever value it held before.
        SQL_系統組織結_級別讀取()
        If dr.Read Then
            PA46 = dr("級別")
        End If

        ConnOpen()
        ' Takes the user's 職稱, finds other people authorised (授權 = 1) for that same title in
        ' 系統跨部門權限表, and keeps those whose numeric level is below PA46. PA46 is joined in without
        ' quoting, so it must be numeric text: with PA46 = "05", levels 01 to 04 qualify, and 00
        ' is dropped explicitly since 0 < 5 would otherwise pass. Ordering by QQ.級別 lists the
        ' lowest level number first.
        SQL1 = "SELECT  QQ.姓名 AS Lead, QQ.級別 as Level, QQ.職稱 AS Jobtitle
                FROM    使用者權限管理表 INNER JOIN  系統跨部門權限表 ON 使用者權限管理表.職稱 = 系統跨部門權限表.職稱 INNER JOIN
                       (SELECT  姓名, 級別, 職稱  FROM  使用者權限管理表 AS 使用者權限管理表_1  WHERE  (CAST(級別 AS int) < " & PA46 & ") AND (級別 NOT LIKE N'00')) AS QQ ON 
                        系統跨部門權限表.姓名 = QQ.姓名
                WHERE  (使用者權限管理表.姓名 LIKE N'" & SqlText(PA47) & "') AND (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'" & SqlText(PA47) & "')
                ORDER BY QQ.級別"
        CmdSet_For_DGV()
    End Sub
    '==========================================================Sub_SQL_系統組織結構圖_部門==========================================================
    Friend Sub SQL_系統組織結構圖_部門()
        ConnOpen()
        ' Leaves out departments ending in NA or starting with 9.
        SQL1 = "SELECT 部門 FROM ICS部門清單 WHERE (部門 NOT LIKE N'%NA') AND (部門 NOT LIKE N'9%') ORDER BY 部門"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_部門_人員()
        ConnOpen()
        ' People whose 處別, 課別 and 組別 are all the NA placeholders, i.e. those placed directly under
        ' department PA.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (部門 LIKE N'" & SqlText(PA) & "') AND (處別 LIKE N'00.NA') AND (課別 LIKE N'000.NA') AND (組別 LIKE N'0000.NA')"
        CmdSet_For_dr()
    End Sub
    '==========================================================Sub_SQL_系統組織結構圖_處別==========================================================
    Friend Sub SQL_系統組織結構圖_處別()  '在相同部門底下的處別名稱排列
        ConnOpen()
        ' GROUP BY on the single column yields each 處 once even when many titles share it.
        SQL1 = "SELECT 處 FROM ICS職稱清單 WHERE (部 LIKE N'" & SqlText(PA) & "') AND (處 NOT LIKE N'%NA') GROUP BY   處 ORDER BY   處"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_處別1()
        ConnOpen()
        ' Same list as above but across every department.
        SQL1 = "SELECT 處 FROM ICS職稱清單 WHERE (處 NOT LIKE N'%NA') GROUP BY 處 ORDER BY   處"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_處別_人員()
        ConnOpen()
        ' People in 處 PA who have no 課 or 組 assigned.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (處別 LIKE N'" & SqlText(PA) & "') AND (課別 LIKE N'000.NA') AND (組別 LIKE N'0000.NA')"
        CmdSet_For_dr()
    End Sub
    '==========================================================Sub_SQL_系統組織結構圖_課別==========================================================
    Friend Sub SQL_系統組織結構圖_課別()  '在相同部門 & 處別底下的課別排列
        ConnOpen()
        ' Needs both PA (部) and PA1 (處), so the same 課 name under another 處 is not listed.
        SQL1 = "SELECT 課 FROM ICS職稱清單 WHERE (部 LIKE N'" & SqlText(PA) & "') AND (處 LIKE N'" & SqlText(PA1) & "') AND (課 NOT LIKE N'%NA') GROUP BY   課 ORDER BY   課"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_課別1()
        ConnOpen()
        ' Every 課 regardless of 部 or 處.
        SQL1 = "SELECT 課 FROM ICS職稱清單 WHERE (課 NOT LIKE N'%NA') GROUP BY   課 ORDER BY   課"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_課別_人員()
        ConnOpen()
        ' People in 課 PA who have no 組 assigned.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (課別 LIKE N'" & SqlText(PA) & "') AND (組別 LIKE N'0000.NA')"
        CmdSet_For_dr()
    End Sub
    '==========================================================Sub_SQL_系統組織結構圖_組別==========================================================
    Friend Sub SQL_系統組織結構圖_組別()  '在相同部門、處別、課別底下的組別排列
        ConnOpen()
        ' Narrows by 部, 處 and 課 together (PA, PA1, PA2).
        SQL1 = "SELECT 組 FROM ICS職稱清單 WHERE (部 LIKE N'" & SqlText(PA) & "') AND (處 LIKE N'" & SqlText(PA1) & "') AND (課 LIKE N'" & SqlText(PA2) & "')  AND (組 NOT LIKE N'%NA') GROUP BY   組 ORDER BY   組"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_組別1()  '無依據地，找出所有的組別
        ConnOpen()
        ' Every 組 with no parent filter.
        SQL1 = "SELECT 組 FROM ICS職稱清單 WHERE (組 NOT LIKE N'%NA') GROUP BY 組 ORDER BY 組"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_組別_人員()
        ConnOpen()
        ' No placeholder checks here, since 組 is the lowest level.
        SQL1 = "SELECT  姓名 FROM  使用者權限管理表 WHERE (組別 LIKE N'" & SqlText(PA) & "')"
        CmdSet_For_dr()
    End Sub
    '==========================================================Sub_SQL_系統組織結構圖_人員==========================================================
    Friend Sub SQL_系統組織結構圖_人員()
        ConnOpen()
        ' Column aliases come from 表頭 entries 4, 9 and 138, bracketed so they may hold spaces.
        ' Because AND binds tighter than OR, the WHERE is four complete blocks, each repeating the
        ' name exclusions and testing PA against one of 部, 處, 課 or 組; one PA value therefore
        ' matches a unit at any level. GROUP BY in the subquery returns a person once even when
        ' several of their titles match.
        SQL1 = "SELECT      使用者權限管理表.姓名 AS [" & 表頭(4) & "], 使用者權限管理表.職稱 AS [" & 表頭(9) & "], 使用者權限管理表.級別 AS [" & 表頭(138) & "], 使用者權限管理表.部門, 
                            使用者權限管理表.處別, 使用者權限管理表.課別, 使用者權限管理表.組別, 
                            使用者權限管理表.帳號
                FROM              使用者權限管理表 INNER JOIN
                                (SELECT            系統跨部門權限表.姓名
                                  FROM             系統跨部門權限表 INNER JOIN
                                                   ICS職稱清單 ON 系統跨部門權限表.職稱 = ICS職稱清單.職稱
                                  WHERE           (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'陳大文') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'JOHN DOE') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (ICS職稱清單.部 LIKE N'" & SqlText(PA) & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'陳大文') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'JOHN DOE') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (ICS職稱清單.處 LIKE N'" & SqlText(PA) & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'陳大文') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'JOHN DOE') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (ICS職稱清單.課 LIKE N'" & SqlText(PA) & "') OR
                                                  (系統跨部門權限表.授權 = 1) AND (系統跨部門權限表.姓名 NOT LIKE N'NA') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'陳大文') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'JOHN DOE') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%test%') AND 
                                                  (系統跨部門權限表.姓名 NOT LIKE N'%測試%') AND 
                                                  (ICS職稱清單.組 LIKE N'" & SqlText(PA) & "')
                GROUP BY   系統跨部門權限表.姓名) AS QQQ ON 使用者權限管理表.姓名 = QQQ.姓名
                ORDER BY   使用者權限管理表.級別"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_系統組織結構圖_人員1()  '級別 只有 02
        ConnOpen()
        ' Returns every level-02 user with no unit filter.
        SQL1 = "SELECT 姓名, 職稱, 級別 FROM 使用者權限管理表 WHERE (級別 LIKE N'02')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統組織結構圖_人員2()  '級別 只有 03
        ConnOpen()
        ' The RIGHT OUTER JOIN keeps titles with no holder, but those rows have NULL 授權 and 級別 and
        ' fail the WHERE, so only authorised holders of department-level titles (處, 課, 組 all NA)
        ' at level 03 remain. The join needs both 姓名 and 帳號 to match.
        SQL1 = "SELECT     系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                FROM       系統跨部門權限表 INNER JOIN
                           使用者權限管理表 ON 系統跨部門權限表.姓名 = 使用者權限管理表.姓名 AND 
                           系統跨部門權限表.帳號 = 使用者權限管理表.帳號 RIGHT OUTER JOIN
                           ICS職稱清單 ON 系統跨部門權限表.職稱 = ICS職稱清單.職稱
                WHERE     (ICS職稱清單.部 LIKE N'" & SqlText(PA) & "') AND (ICS職稱清單.處 LIKE N'NA') AND (ICS職稱清單.課 LIKE N'NA') AND 
                          (ICS職稱清單.組 LIKE N'NA') AND (系統跨部門權限表.授權 = 1) AND (使用者權限管理表.級別 LIKE N'03')
                GROUP BY   系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                ORDER BY   系統跨部門權限表.姓名"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統組織結構圖_人員3()  '級別 只有 04
        ConnOpen()
        ' Same shape as the level-03 query, one step down: 部 and 處 fixed by PA and PA1, 課 and 組
        ' NA, level 04 only.
        SQL1 = "SELECT     系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                FROM       系統跨部門權限表 INNER JOIN
                           使用者權限管理表 ON 系統跨部門權限表.姓名 = 使用者權限管理表.姓名 AND 
                           系統跨部門權限表.帳號 = 使用者權限管理表.帳號 RIGHT OUTER JOIN
                           ICS職稱清單 ON 系統跨部門權限表.職稱 = ICS職稱清單.職稱
                WHERE     (ICS職稱清單.部 LIKE N'" & SqlText(PA) & "') AND (ICS職稱清單.處 LIKE N'" & SqlText(PA1) & "') AND (ICS職稱清單.課 LIKE N'NA') AND 
                          (ICS職稱清單.組 LIKE N'NA') AND (系統跨部門權限表.授權 = 1) AND (使用者權限管理表.級別 LIKE N'04')
                GROUP BY   系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                ORDER BY   系統跨部門權限表.姓名"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統組織結構圖_人員4()  '級別 只有 05
        ConnOpen()
        ' Section-level holders: 部, 處 and 課 from PA, PA1 and PA2, 組 NA, level 05 only.
        SQL1 = "SELECT     系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                FROM       系統跨部門權限表 INNER JOIN
                           使用者權限管理表 ON 系統跨部門權限表.姓名 = 使用者權限管理表.姓名 AND 
                           系統跨部門權限表.帳號 = 使用者權限管理表.帳號 RIGHT OUTER JOIN
                           ICS職稱清單 ON 系統跨部門權限表.職稱 = ICS職稱清單.職稱
                WHERE     (ICS職稱清單.部 LIKE N'" & SqlText(PA) & "') AND (ICS職稱清單.處 LIKE N'" & SqlText(PA1) & "') AND (ICS職稱清單.課 LIKE N'" & SqlText(PA2) & "') AND 
                          (ICS職稱清單.組 LIKE N'NA') AND (系統跨部門權限表.授權 = 1) AND (使用者權限管理表.級別 LIKE N'05')
                GROUP BY   系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                ORDER BY   系統跨部門權限表.姓名"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統組織結構圖_人員5()  '級別 只有 06、07、08、09
        ConnOpen()
        ' The four 級別 tests are grouped in parentheses so the OR applies only among levels 06 to
        ' 09 and the unit and 授權 filters still hold for each.
        SQL1 = "SELECT     系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                FROM       系統跨部門權限表 INNER JOIN
                           使用者權限管理表 ON 系統跨部門權限表.姓名 = 使用者權限管理表.姓名 AND 
                           系統跨部門權限表.帳號 = 使用者權限管理表.帳號 RIGHT OUTER JOIN
                           ICS職稱清單 ON 系統跨部門權限表.職稱 = ICS職稱清單.職稱
                WHERE     (ICS職稱清單.部 LIKE N'" & SqlText(PA) & "') AND (ICS職稱清單.處 LIKE N'" & SqlText(PA1) & "') AND (ICS職稱清單.課 LIKE N'" & SqlText(PA2) & "') AND 
                          (ICS職稱清單.組 LIKE N'" & SqlText(PA3) & "') AND (系統跨部門權限表.授權 = 1) AND ((使用者權限管理表.級別 LIKE N'06') OR 
                          (使用者權限管理表.級別 LIKE N'07') OR (使用者權限管理表.級別 LIKE N'08') OR (使用者權限管理表.級別 LIKE N'09'))
                GROUP BY   系統跨部門權限表.姓名, 使用者權限管理表.職稱, 使用者權限管理表.級別
                ORDER BY   系統跨部門權限表.姓名"
        CmdSet_For_DGV()
    End Sub
#End Region

End Module
End Namespace
