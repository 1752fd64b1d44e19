Imports System.Data.OleDb

Namespace RALSATEC
''' <summary>
''' This computer's row of 電腦預設值 in HabitData.mdb (shipped beside the exe), keyed by 電腦識別碼:
''' 電腦預設值(電腦識別碼 TEXT(255) PRIMARY KEY, L_1_1, L_2_1, L_3_1, L_1_2, L_2_2, L_3_2 YESNO),
''' the row spacing 小/中/大 of the first and the second group of lists.
''' </summary>
Module SQL_電腦預設值
    Friend Sub SQL_電腦預設值查詢()

        AccesConnOpen()
        SQL1 = "SELECT * FROM 電腦預設值 WHERE 電腦識別碼 = ?"
        AccesCmdSet_For_dr(電腦識別碼)
        If Acdr.Read = False Then SQL_電腦預設值建檔()
        Access1.Close()

    End Sub

    Friend Sub SQL_電腦預設值建檔()

        AccesConnOpen()
        SQL1 = "INSERT INTO 電腦預設值 (電腦識別碼, L_1_1, L_2_1, L_3_1, L_1_2, L_2_2, L_3_2) VALUES (?, 0, 0, 0, 0, 0, 0)"
        AccesCmdSet_For_dr(電腦識別碼)

    End Sub

    ''' <summary>
    ''' Called by the 間距設定存檔 routines before they read Acdr.
    ''' </summary>
    Friend Sub SQL_清單欄位查詢()

        AccesConnOpen()
        SQL1 = "SELECT L_1_1, L_2_1, L_3_1, L_1_2, L_2_2, L_3_2 FROM 電腦預設值 WHERE 電腦識別碼 = ?"
        AccesCmdSet_For_dr(電腦識別碼)

    End Sub

    Friend Sub SQL_清單欄位建檔()

        AccesConnOpen()
        SQL1 = "INSERT INTO 電腦預設值 (電腦識別碼, L_1_1, L_2_1, L_3_1, L_1_2, L_2_2, L_3_2) VALUES (?, ?, ?, ?, ?, ?, ?)"
        AccesCmdSet_For_dr(電腦識別碼, BBL1, BBL2, BBL3, BBL4, BBL5, BBL6)

    End Sub

    Friend Sub SQL_清單欄位修改1_2_3()

        AccesConnOpen()
        SQL1 = "UPDATE 電腦預設值 SET L_1_1 = ?, L_2_1 = ?, L_3_1 = ? WHERE 電腦識別碼 = ?"
        AccesCmdSet_For_dr(BBL1, BBL2, BBL3, 電腦識別碼)

    End Sub

    Friend Sub SQL_清單欄位修改4_5_6()

        AccesConnOpen()
        SQL1 = "UPDATE 電腦預設值 SET L_1_2 = ?, L_2_2 = ?, L_3_2 = ? WHERE 電腦識別碼 = ?"
        AccesCmdSet_For_dr(BBL4, BBL5, BBL6, 電腦識別碼)

    End Sub
End Module
End Namespace
