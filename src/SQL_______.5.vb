' Builds SQL text for an authorization-code check and for listing, creating, editing, voiding,
' locking and deleting rows of 公函控制表 and 簽呈控制表. 簽呈控制表 holds 簽呈 rows and other document types told
' apart by 文件類型. Each routine calls ConnOpen, writes its statement into the shared SQL1, then
' hands it to CmdSet_For_dr, or to CmdSet_For_DGV for list queries; search filters are built first
' in the shared SQL2. Inputs come from the shared PA, PA1, PA20, PA56 and gUserName values, from
' arguments, or straight from the 公函 and 簽呈 form controls, so callers must set these before
' calling. Text placed inside quoted literals first goes through SQL_文字 or SQL_樣式文字.
Namespace RALSATEC
Module SQL_章程管理系統
#Region "款式"
    ''' <summary>
    ''' Looks for a code in 授權碼資料表 that equals PA20 and still has 已使用 = 0. PA20 goes through
    ''' SQL_樣式文字, so a % or _ in it is matched literally rather than as a wildcard.
    ''' </summary>
    Friend Sub SQL_請購功能單次授權碼使用驗證()
        ConnOpen()
        SQL1 = "SELECT 授權碼 FROM 授權碼資料表 WHERE 授權碼 LIKE N'" & SQL_樣式文字(PA20) & "' AND 已使用 = 0"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Sets 已使用 on the row matching PA20, so SQL_請購功能單次授權碼使用驗證 no longer finds that code.
    ''' </summary>
    Friend Sub SQL_授權使用()
        ConnOpen()
        SQL1 = "UPDATE 授權碼資料表 SET 已使用 = N'1' WHERE 授權碼 LIKE N'" & SQL_樣式文字(PA20) & "'"
        CmdSet_For_dr()
    End Sub

#End Region

#Region "公函"

    ''' <summary>
    ''' PA is used as a LIKE pattern with only its quotes doubled, so a wildcard in it stays active.
    ''' For example, "A01%" finds a serial that starts with A01.
    ''' </summary>
    Friend Sub SQL_公函_查詢第一筆單號()
        ConnOpen()
        SQL1 = "SELECT TOP (1)  流水號 FROM 公函控制表 WHERE ( 流水號 LIKE N'" & SQL_文字(PA) & "')"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Creates the row with serial PA and issue date PA1. All other text columns are empty and both
    ''' flags are 0, so the row shows up in SQL_公函_控制表清單.
    ''' </summary>
    Friend Sub SQL_公函_新增一筆公函控制表()
        ConnOpen()
        SQL1 = "INSERT INTO 公函控制表 (流水號, 發文日期, 承辦人, 受文者, 速別, 密等及解密條件, 附件, 主旨, 說明, 正本, 副本,已儲存,已作廢,手機,標題) VALUES (N'" & SQL_文字(PA) & "', N'" & SQL_文字(PA1) & "', N'', N'', N'', N'', N'', N'', N'', N'', N'', 0, 0,N'',N'')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' The row is chosen by the serial currently in 公函.單號_tb, not by an argument.
    ''' </summary>
    Friend Sub SQL_公函_控制表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 公函控制表 WHERE (流水號 = N'" & SQL_文字(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists rows that have not been voided, newest serial first. An empty PA56 leaves SQL2 empty
    ''' and lists every such row. Otherwise PA56 is matched as %PA56% against 受文者, 主旨, 說明, 正本 and
    ''' 副本. Its own % or _ characters still act as wildcards, because only quotes are doubled.
    ''' </summary>
    Friend Sub SQL_公函_控制表清單()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (公函控制表.受文者 LIKE N'%" & SQL_文字(PA56) & "%' OR 公函控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 公函控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    Or 公函控制表.正本 Like N'%" & SQL_文字(PA56) & "%'OR 公函控制表.副本 LIKE N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 流水號 AS 發文字號,發文日期,承辦人,受文者,速別,密等及解密條件,附件,主旨,說明,正本,副本,已儲存,已作廢,手機,標題 FROM 公函控制表
                WHERE 已作廢 = 0 " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Same query and keyword filter as SQL_公函_控制表清單, but it returns only voided rows (已作廢 = 1).
    ''' </summary>
    Friend Sub SQL_公函_控制表清單1()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (公函控制表.受文者 LIKE N'%" & SQL_文字(PA56) & "%' OR 公函控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 公函控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    Or 公函控制表.正本 Like N'%" & SQL_文字(PA56) & "%'OR 公函控制表.副本 LIKE N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 流水號 AS 發文字號,發文日期,承辦人,受文者,速別,密等及解密條件,附件,主旨,說明,正本,副本,已儲存,已作廢,手機,標題 FROM 公函控制表
                WHERE  已作廢 = 1 " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Overwrites every editable column from the 公函 form controls and takes the issue date from
    ''' PA1. It also resets 已儲存 and 已作廢 to 0, which undoes an earlier lock or void on that serial.
    ''' </summary>
    Friend Sub SQL_公函_控制表修改()
        ConnOpen()
        SQL1 = "UPDATE 公函控制表 SET 承辦人 = N'" & SQL_文字(公函.承辦人_tb.Text) & "', 受文者 = N'" & SQL_文字(公函.受文者_tb.Text) & "', 
                                        速別= N'" & SQL_文字(公函.速別_tb.Text) & "', 密等及解密條件 = N'" & SQL_文字(公函.密等_tb.Text) & "', 
                                        附件 = N'" & SQL_文字(公函.附件_tb.Text) & "', 主旨 = N'" & SQL_文字(公函.主旨_tb.Text) & "', 
                                        說明 = N'" & SQL_文字(公函.說明_rtb.Text) & "', 正本 = N'" & SQL_文字(公函.正本_tb.Text) & "', 
                                        副本 = N'" & SQL_文字(公函.副本_tb.Text) & "', 已儲存 = 0, 
                                        已作廢 = 0, 手機 = N'" & SQL_文字(公函.手機_tb.Text) & "',發文日期=N'" & SQL_文字(PA1) & "',
                                        標題 = N'" & SQL_文字(公函.標題_tb.Text) & "'
                 WHERE (流水號 ='" & SQL_文字(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Setting 已作廢 moves the row out of SQL_公函_控制表清單 and into SQL_公函_控制表清單1.
    ''' </summary>
    Friend Sub SQL_公函_控制表作廢()
        ConnOpen()
        SQL1 = "UPDATE 公函控制表 SET 已作廢 = 1 WHERE (流水號 ='" & SQL_文字(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Sets 已儲存 to 1. A later SQL_公函_控制表修改 on the same serial sets it back to 0.
    ''' </summary>
    Friend Sub SQL_公函_控制表鎖定()
        ConnOpen()
        SQL1 = "UPDATE 公函控制表 SET 已儲存 = 1 WHERE (流水號 ='" & SQL_文字(公函.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

#End Region

#Region "簽呈"

    ''' <summary>
    ''' Reads every title row whose 使用位置 is 簽呈.
    ''' </summary>
    Friend Sub SQL_簽呈_公司稱謂()
        ConnOpen()
        SQL1 = "SELECT * FROM 公司稱謂清單 WHERE(使用位置 = N'簽呈')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists non-voided rows with 文件類型 簽呈, sorted by 檔案名稱 descending rather than by serial. A
    ''' non-empty PA56 is searched in 檔案名稱, 主旨, 說明 and 擬辦.
    ''' </summary>
    Friend Sub SQL_簽呈_控制表清單()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    Or 簽呈控制表.擬辦 Like N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 選擇日期 AS 簽呈日期,檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人,標題 FROM 簽呈控制表
                WHERE 已作廢 = 0 " & SQL2 & " AND 文件類型 =N'簽呈'
                ORDER BY 檔案名稱 DESC"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Same as SQL_簽呈_控制表清單 but for voided rows only.
    ''' </summary>
    Friend Sub SQL_簽呈_控制表清單1()
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    Or 簽呈控制表.擬辦 Like N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 選擇日期 AS 簽呈日期,檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人,標題  FROM 簽呈控制表
                WHERE 已作廢 = 1 " & SQL2 & "  AND 文件類型 =N'簽呈'
                ORDER BY 檔案名稱 DESC"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' PA works as a LIKE pattern here, exactly as in SQL_公函_查詢第一筆單號.
    ''' </summary>
    Friend Sub SQL_簽呈_查詢第一筆單號()
        ConnOpen()
        SQL1 = "SELECT TOP (1)  流水號 FROM 簽呈控制表 WHERE ( 流水號 LIKE N'" & SQL_文字(PA) & "')"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Inserts into 簽呈控制表 with 文件類型 fixed to 簽呈, 開單人 taken from gUserName, and the date from PA1.
    ''' Both flags start at 0.
    ''' </summary>
    Friend Sub SQL_簽呈_新增一筆公函控制表()
        ConnOpen()
        SQL1 = "INSERT INTO 簽呈控制表 (流水號 ,檔案名稱,選擇日期,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,文件類型,開單人,標題) VALUES (N'" & SQL_文字(PA) & "', N'', N'" & SQL_文字(PA1) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'',N'', 0, 0,N'簽呈',N'" & SQL_文字(gUserName) & "',N'')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_簽呈_控制表刪除()
        ConnOpen()
        SQL1 = "DELETE FROM 簽呈控制表 WHERE (流水號 = N'" & SQL_文字(簽呈.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Takes the approver fields from ComboBox1 through ComboBox7 in order: two 敬陳 fields, then
    ''' five 敬會 fields. It clears 已儲存 and 已作廢 and matches on serial only, not on 文件類型.
    ''' </summary>
    Friend Sub SQL_簽呈_控制表修改()
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 檔案名稱 = N'" & SQL_文字(簽呈.檔案名稱_tb.Text) & "', 主旨 = N'" & SQL_文字(簽呈.主旨_tb.Text) & "', 
                                        說明= N'" & SQL_文字(簽呈.說明_rtb.Text) & "', 擬辦 = N'" & SQL_文字(簽呈.擬辦_tb.Text) & "', 
                                        敬陳一 = N'" & SQL_文字(簽呈.ComboBox1.Text) & "', 敬陳二 = N'" & SQL_文字(簽呈.ComboBox2.Text) & "', 
                                        敬會一 = N'" & SQL_文字(簽呈.ComboBox3.Text) & "', 敬會二 = N'" & SQL_文字(簽呈.ComboBox4.Text) & "', 
                                        敬會三 = N'" & SQL_文字(簽呈.ComboBox5.Text) & "', 敬會四 = N'" & SQL_文字(簽呈.ComboBox6.Text) & "',
                                        敬會五 = N'" & SQL_文字(簽呈.ComboBox7.Text) & "', 已儲存 = 0, 已作廢 = 0, 標題 = N'" & SQL_文字(簽呈.標題_tb.Text) & "'
                 WHERE (流水號 ='" & SQL_文字(簽呈.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_簽呈_控制表作廢()
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 已作廢 = 1 WHERE (流水號 ='" & SQL_文字(簽呈.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_簽呈_控制表鎖定()
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 已儲存 = 1 WHERE (流水號 ='" & SQL_文字(簽呈.單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

#End Region
#Region "通用"
    ''' <summary>
    ''' The column alias is 文件類型 joined with 日期. For example, 公告 gives 公告日期. 文件類型 is also matched
    ''' with LIKE, so a wildcard in it would take in several types. Rows come back newest serial
    ''' first.
    ''' </summary>
    Friend Sub SQL_通用_控制表清單(ByVal 文件類型 As String)
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    Or 簽呈控制表.擬辦 Like N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 選擇日期 AS " & 文件類型 & "日期,檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人 FROM 簽呈控制表
                WHERE (已作廢 = 0) AND (文件類型 LIKE N'" & SQL_文字(文件類型) & "') " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Voided-row counterpart of SQL_通用_控制表清單. Its keyword filter also searches 開單人.
    ''' </summary>
    Friend Sub SQL_通用_控制表清單1(ByVal 文件類型 As String)
        ConnOpen()
        If PA56 = "" Then
            SQL2 = ""
        Else
            SQL2 = " AND (簽呈控制表.檔案名稱 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.主旨 LIKE N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.說明 LIKE N'%" & SQL_文字(PA56) & "%'
                    OR 簽呈控制表.擬辦 Like N'%" & SQL_文字(PA56) & "%' OR 簽呈控制表.開單人 Like N'%" & SQL_文字(PA56) & "%')"
        End If
        SQL1 = "SELECT 選擇日期 AS " & 文件類型 & "日期,檔案名稱,流水號,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,開單人 FROM 簽呈控制表
                WHERE 已作廢 = 1  AND (文件類型 LIKE N'" & SQL_文字(文件類型) & "') " & SQL2 & " 
                ORDER BY 流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Returns the highest 流水號 in the whole table, across all document types. PA is not used.
    ''' </summary>
    Friend Sub SQL_通用_查詢第一筆單號()
        ConnOpen()
        SQL1 = "SELECT TOP (1)  流水號 FROM 簽呈控制表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Like SQL_簽呈_新增一筆公函控制表, but the type comes from the argument and 標題 is left out of the
    ''' insert.
    ''' </summary>
    Friend Sub SQL_通用_新增一筆公函控制表(文件類型 As String)
        ConnOpen()
        SQL1 = "INSERT INTO 簽呈控制表 (流水號 ,檔案名稱,選擇日期,主旨,說明,擬辦,敬陳一,敬陳二,敬會一,敬會二,敬會三,敬會四,敬會五,已儲存,已作廢,文件類型,開單人) VALUES (N'" & SQL_文字(PA) & "', N'', N'" & SQL_文字(PA1) & "', N'', N'', N'', N'', N'', N'', N'', N'',N'',N'', 0, 0,N'" & SQL_文字(文件類型) & "',N'" & SQL_文字(gUserName) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Deletes by serial only, and uses LIKE, so a wildcard in 流水號 removes every matching row of
    ''' any type.
    ''' </summary>
    Friend Sub SQL_通用_控制表刪除(流水號 As String)
        ConnOpen()
        SQL1 = "DELETE FROM 簽呈控制表 WHERE (流水號 LIKE N'" & SQL_文字(流水號) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' The row must match both 流水號 and 文件類型. 標題 is not written, and both flags are reset to 0.
    ''' </summary>
    Friend Sub SQL_通用_控制表修改(檔案名稱 As String, 主旨 As String, 說明 As String, 擬辦 As String, 敬陳一 As String, 敬陳二 As String, 敬會一 As String, 敬會二 As String, 敬會三 As String, 敬會四 As String, 敬會五 As String, 流水號 As String, 文件類型 As String)
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 檔案名稱 = N'" & SQL_文字(檔案名稱) & "', 主旨 = N'" & SQL_文字(主旨) & "',  說明= N'" & SQL_文字(說明) & "', 擬辦 = N'" & SQL_文字(擬辦) & "', 敬陳一 = N'" & SQL_文字(敬陳一) & "',
                                        敬陳二 = N'" & SQL_文字(敬陳二) & "',  敬會一 = N'" & SQL_文字(敬會一) & "', 敬會二 = N'" & SQL_文字(敬會二) & "',  敬會三 = N'" & SQL_文字(敬會三) & "', 敬會四 = N'" & SQL_文字(敬會四) & "',
                                        敬會五 = N'" & SQL_文字(敬會五) & "', 已儲存 = 0, 已作廢 = 0
                 WHERE (流水號 LIKE N'" & SQL_文字(流水號) & "') AND (文件類型 LIKE N'" & SQL_文字(文件類型) & "')"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Voids only the row whose serial and type both match.
    ''' </summary>
    Friend Sub SQL_通用_控制表作廢(流水號 As String, 文件類型 As String)
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 已作廢 = 1 WHERE (流水號 LIKE N'" & SQL_文字(流水號) & "') AND  (文件類型 LIKE N'" & SQL_文字(文件類型) & "')"
        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Locks only the row whose serial and type both match. A later SQL_通用_控制表修改 clears the lock
    ''' again.
    ''' </summary>
    Friend Sub SQL_通用_控制表鎖定(流水號 As String, 文件類型 As String)
        ConnOpen()
        SQL1 = "UPDATE 簽呈控制表 SET 已儲存 = 1 WHERE (流水號 LIKE N'" & SQL_文字(流水號) & "') AND (文件類型 LIKE N'" & SQL_文字(文件類型) & "')"
        CmdSet_For_dr()
    End Sub

#End Region

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside an N'...' literal. For example, O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SQL_文字(ByVal 值 As String) As String
        Return Replace(值, "'", "''")
    End Function

    ''' <summary>
    ''' Escapes LIKE metacharacters by bracketing them, after doubling quotes. "[" is handled first
    ''' because the later steps add their own brackets, which must not be escaped again. For
    ''' example, "5%_x" becomes "5[%][_]x".
    ''' </summary>
    Private Function SQL_樣式文字(ByVal 值 As String) As String
        Return Replace(Replace(Replace(Replace(SQL_文字(值), "[", "[[]"), "%", "[%]"), "_", "[_]"), "^", "[^]")
    End Function
End Module
End Namespace
