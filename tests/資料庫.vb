Namespace Tests
    ' Points the program at the SQL Server stand-in that tests/run started, on the catalog GF{編號}-ERP-SYS.
    Module 資料庫
        Sub 連線(Optional 編號 As String = "05")
            Global.My.MySettings.Default("SQL伺服器") = "127.0.0.1," & Environment.GetEnvironmentVariable("RALSATEC_SQL_PORT")
            資料庫編號 = 編號
            登入人IP = Global.My.MySettings.Default.SQL伺服器
            SQL_連線字串_正式()
        End Sub

        ' Runs a statement through the program's own helpers and closes the reader.
        Sub 執行(sql As String)
            ConnOpen()
            SQL1 = sql
            CmdSet_For_dr()
            dr.Close()
        End Sub
    End Module
End Namespace
