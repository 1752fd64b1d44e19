' Builds the connection strings that the ConnOpen variants and AccesConnOpen read, with the server
' taken from 登入人IP and each string stored in its own module field. Connection Timeout=0 makes
' SqlClient wait indefinitely when opening.
Namespace RALSATEC
Module SQL_連線字串
    Friend Sub SQL_連線字串_正式()

        ' The usual catalog name is built from 資料庫編號.
        Dim SQLDBB001 As String = "GF" + 資料庫編號 + "-ERP-SYS"

        ' A server address starting with "106" uses a fixed catalog instead of SQLDBB001.
        If Microsoft.VisualBasic.Left(登入人IP, 3) = "106" Then
            'SQL_正式
            ConString = "Data Source=" + 登入人IP + ";Initial Catalog=GARLATO-ERP-SYS;Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=0"

        Else

            'SQL_正式
            ConString = "Data Source=" + 登入人IP + ";Initial Catalog=" + SQLDBB001 + ";Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=0"

        End If


    End Sub

    Friend Sub SQL_連線字串_管理SQL()

        ConString1 = "Data Source=" + 登入人IP + ";Initial Catalog=TORRIDOR-IP-DATE02;Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200; Connection Timeout=0"

    End Sub

    Friend Sub SQL_連線字串_版本SQL()

        ' PA50 supplies the catalog for ConString4, which ConnOpen_更新SQL opens.
        Dim 資料庫名稱 As String = PA50

        ConString4 = "Data Source=" + 登入人IP + ";Initial Catalog=" + 資料庫名稱 + ";Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=0"

    End Sub

    Friend Sub SQL_連線字串_圖片資料庫()

        ConString2 = "Data Source=" + 登入人IP + ";Initial Catalog=" + 圖片庫 + ";Persist Security Info=True;User ID=erp_user;Password=<password>;Max pool size = 200;Connection Timeout=0"

    End Sub

    Friend Sub SQL_連線字串_本機()

        Dim PathName As String = Application.StartupPath
        ' The .mdb file is expected in the application's startup folder.
        AccessConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PathName + "/HabitData.mdb;Jet OLEDB:Database Password=<access-password>;Persist Security Info=False;User ID=Admin" '使用者設定對話方塊(Access)

    End Sub

End Module
End Namespace
