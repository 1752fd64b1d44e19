' Wraps one shared SQL Server connection and one shared Access connection for the rest of the
' program. A caller puts its statement in SQL1, calls a ConnOpen variant to point conn at one of
' the ConString fields, then calls CmdSet_For_dr to leave the results in dr, or CmdSet_For_DGV to
' leave them for da. The Access side follows the same order with AccesConnOpen,
' AccesCmdSet_For_dr, Acdr and Access1. Because conn, cmd, dr and SQL1 are module-wide, each new
' query replaces the previous one, and reopening closes any reader still open. The nested
' MyModule1 holds the progress bar, list font size and list spacing routines.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Namespace RALSATEC
Module SQL_Module
    Public DTP4 As String ' DTP4.ToString("yyyy/MM/dd")

    ''' <summary>
    ''' Matches the 128 columns CC01 to CC128 listed in 系統權限.
    ''' </summary>
    Public 權限數量 As Integer = 128
    ''' <summary>
    ''' A comma-separated column list for splicing into a SELECT; the vbCrLf and padding are only
    ''' whitespace inside the SQL text, so the list stays valid.
    ''' </summary>
    Public 系統權限 As String =
        "CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, " & vbCrLf &
        "                                 CC18, CC19, CC20, CC21, CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, CC38, CC39, CC40, CC41, CC42, CC43, " & vbCrLf &
        "                                 CC44, CC45, CC46, CC47, CC48, CC49, CC50, CC51, CC52, CC53, CC54, CC55, CC56, CC57, CC58, CC59, CC60, CC61, CC62, CC63, CC64, CC65, CC66, CC67, CC68, CC69, " & vbCrLf &
        "                                 CC70, CC71, CC72, CC73, CC74, CC75, CC76, CC77, CC78, CC79, CC80, CC81, CC82, CC83, CC84, CC85, CC86, CC87, CC88, CC89, CC90, CC91, CC92, CC93, CC94, CC95, " & vbCrLf &
        "                                 CC96, CC97, CC98, CC99, CC100, CC101, CC102, CC103, CC104, CC105, CC106, CC107, CC108, CC109, CC110, CC111, CC112, CC113, CC114, CC115, CC116, CC117, CC118, " & vbCrLf &
        "                                 CC119, CC120, CC121, CC122, CC123, CC124, CC125, CC126, CC127, CC128"

    ''' <summary>
    ''' Matches the 61 columns CC200 to CC260 listed in LINE_系統權限.
    ''' </summary>
    Public LINE_權限數量 As Integer = 61
    Public LINE_系統權限 As String =
        "CC200,CC201,CC202,CC203,CC204,CC205,CC206,CC207,CC208,CC209,CC210,CC211,CC212,CC213,CC214,CC215,CC216,CC217," & vbCrLf &
        "                                            CC218,CC219,CC220,CC221,CC222,CC223,CC224,CC225,CC226,CC227,CC228,CC229,CC230,CC231,CC232,CC233,CC234,CC235,CC236,CC237," & vbCrLf &
        "                                            CC238,CC239,CC240,CC241,CC242,CC243,CC244,CC245,CC246,CC247,CC248,CC249,CC250,CC251,CC252,CC253,CC254,CC255,CC256,CC257," & vbCrLf &
        "                                            CC258,CC259,CC260"

    ''' <summary>
    ''' Select lists built once at startup from the permission strings; changing 系統權限 later does not
    ''' update them.
    ''' </summary>
    Public 登入權限 As String = "姓名, 帳號, 密碼, 部門, 課別, 組別, 職稱, 密碼日期, " & 系統權限
    Public 登入權限1 As String = "姓名, 帳號, 密碼, 部門, 處別, 課別, 組別, 職稱, 密碼日期, 級別, NAS帳號, NAS密碼, ID卡號," & 系統權限
    Public LINE_登入權限 As String = "姓名, 帳號,token,通知語言,電話號碼1,電話號碼2,電話號碼3,Line,WhatsApp,Message," & LINE_系統權限

    Public Access1 As New OleDb.OleDbConnection
    Public AccesCmd As OleDb.OleDbCommand ' (sql, con)
    Public Acdr As OleDbDataReader 'dr.Close()
    ''' <summary>
    ''' Left open on conn by CmdSet_For_dr; the next ConnOpen call closes conn, which also ends this
    ''' reader, so it must be read before another query opens.
    ''' </summary>
    Public dr As SqlClient.SqlDataReader 'dr.Close()

    Public conn As New SqlClient.SqlConnection
    Public cmd As New SqlClient.SqlCommand
    Public da As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Progress state used by 進度條: 資料數 is the item count, 平均數 the step, 最終數 the running bar value;
    ''' nothing here resets 最終數.
    ''' </summary>
    Public 平均數 As Integer
    Public 最終數 As Integer = 0
    Public 資料數 As Integer = 0

    Public ConString As String
    Public ConString1 As String
    Public ConString2 As String
    Public ConString3 As String
    Public ConString4 As String
    Public AccessConString As String
    ''' <summary>
    ''' Only SQL1 is read by the helpers below; each caller overwrites it before running.
    ''' </summary>
    Public SQL1, SQL2, SQL3, SQL4, SQL5, SQL6, SQL7, SQL8, SQL9, SQL10 As String

    ''' <summary>
    ''' Close runs first and does nothing on a closed connection, so the check always passes; the
    ''' string can only be changed while closed, and any dr still open is ended.
    ''' </summary>
    Friend Sub ConnOpen()

        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

    End Sub
    ''' <summary>
    ''' Same steps as ConnOpen, pointed at ConString3.
    ''' </summary>
    Friend Sub ConnOpen_管理SQL()

        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString3
            conn.Open()
        End If

    End Sub
    ''' <summary>
    ''' Same steps, pointed at ConString1, which SQL_連線字串_管理SQL fills.
    ''' </summary>
    Friend Sub ConnOpen_資料庫SQL()

        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString1
            conn.Open()
        End If

    End Sub
    ''' <summary>
    ''' Same steps, pointed at ConString4, which SQL_連線字串_版本SQL fills.
    ''' </summary>
    Friend Sub ConnOpen_更新SQL()

        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString4
            conn.Open()
        End If

    End Sub
    ''' <summary>
    ''' Same steps with ConString3, the string ConnOpen_管理SQL also uses.
    ''' </summary>
    Friend Sub ConnOpen_倉儲資料庫SQL()

        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString3
            conn.Open()
        End If

    End Sub

    ''' <summary>
    ''' Only wires SQL1 into the adapter; nothing runs until the caller fills from da.
    ''' </summary>
    Friend Sub CmdSet_For_DGV()

        cmd.Connection = conn
        cmd.CommandText = SQL1
        da.SelectCommand = cmd

    End Sub

    ''' <summary>
    ''' Parameters are not cleared here, so those a caller adds just before stay bound, and so do
    ''' any left from an earlier call. ExecuteReader also runs UPDATE statements; their reader just
    ''' returns no rows.
    ''' </summary>
    Friend Sub CmdSet_For_dr()

        cmd.CommandText = SQL1
        cmd.Connection = conn
        dr = cmd.ExecuteReader()

    End Sub

    Friend Sub CmdSet_For_dr_pic()

        ' Loads the whole file named by PA49 and binds it as @binary_file; an empty file gives a
        ' zero-length array, since the upper bound is -1.
        Dim fs As System.IO.FileStream = System.IO.File.OpenRead(PA49)
        Dim binaryData(fs.Length - 1) As Byte
        fs.Read(binaryData, 0, fs.Length)
        fs.Close()

        cmd.Parameters.Clear()
        cmd.CommandText = SQL1
        cmd.Parameters.Add("@binary_file", SqlDbType.VarBinary).Value = binaryData
        cmd.Connection = conn
        dr = cmd.ExecuteReader()

    End Sub

    ''' <summary>
    ''' Same close-then-open pattern as ConnOpen, for the Access file named in AccessConString.
    ''' </summary>
    Friend Sub AccesConnOpen()

        Access1.Close()
        If Access1.State = ConnectionState.Closed Then
            Access1.ConnectionString = AccessConString
            Access1.Open()
        End If

    End Sub

    Friend Sub AccesCmdSet_For_dr(ParamArray 參數() As Object)

        ' A new command is created on each call, with 參數 bound in order to the ? markers of SQL1.
        ' Acdr must be read before Access1 is closed.
        AccesCmd = New OleDb.OleDbCommand(SQL1, Access1)
        For Each 值 In 參數
            AccesCmd.Parameters.AddWithValue("?", 值)
        Next
        Acdr = AccesCmd.ExecuteReader()

    End Sub

    Public Class MyModule1

        ''' <summary>
        ''' Step per call is CInt(10000 / 資料數), so 資料數 must be positive. Example: 資料數 = 6 gives
        ''' 1667, and six calls reach 10002, which the cap holds at 10000.
        ''' </summary>
        Friend Shared Sub 進度條()
            平均數 = CInt(10000 / 資料數)
            最終數 = 最終數 + 平均數
            If 最終數 > 10000 Then 最終數 = 10000
            RALSATEC.ToolStripProgressBar1.Value = 最終數
        End Sub

        Friend Shared Sub 清單字體大小調整()
            ' A size of exactly 1440 by 900 takes the first branch. A mixed size such as 1600 by
            ' 800 matches neither branch and leaves the value unchanged.
            If RALSATEC.Size.Width >= 1440 And RALSATEC.Size.Height >= 900 Then
                RALSATEC.字體_NUD.Value = 9
            ElseIf RALSATEC.Size.Width <= 1440 And RALSATEC.Size.Height <= 900 Then
                RALSATEC.字體_NUD.Value = 7.6
            End If
        End Sub

        ''' <summary>
        ''' Saves spacing choice 1 of the first list group as one-hot flags. An existing row gets
        ''' only L_1_1 to L_3_1 updated. A missing row is inserted with the second group zeroed, for
        ''' example (id, 1, 0, 0, 0, 0, 0).
        ''' </summary>
        Friend Shared Sub 間距設定存檔_1()

            BBL1 = 1
            BBL2 = 0
            BBL3 = 0
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                ' Closing Access1 ends Acdr before the write command reopens the connection.
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改1_2_3()
            Else
                BBL4 = 0
                BBL5 = 0
                BBL6 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            ' Closes the connection left open by the update or insert.
            Access1.Close()

        End Sub

        ''' <summary>
        ''' Same as 間距設定存檔_1 with the second flag set.
        ''' </summary>
        Friend Shared Sub 間距設定存檔_2()

            BBL1 = 0
            BBL2 = 1
            BBL3 = 0
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改1_2_3()
            Else
                BBL4 = 0
                BBL5 = 0
                BBL6 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            Access1.Close()

        End Sub

        ''' <summary>
        ''' Same as 間距設定存檔_1 with the third flag set.
        ''' </summary>
        Friend Shared Sub 間距設定存檔_3()

            BBL1 = 0
            BBL2 = 0
            BBL3 = 1
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改1_2_3()
            Else
                BBL4 = 0
                BBL5 = 0
                BBL6 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            Access1.Close()

        End Sub

        ''' <summary>
        ''' Mirror of 間距設定存檔_1 for the second group: an existing row gets only L_1_2 to L_3_2, and a
        ''' new row has the first group zeroed.
        ''' </summary>
        Friend Shared Sub 間距設定存檔_4()

            BBL4 = 1
            BBL5 = 0
            BBL6 = 0
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改4_5_6()
            Else
                BBL1 = 0
                BBL2 = 0
                BBL3 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            Access1.Close()

        End Sub

        ''' <summary>
        ''' Same as 間距設定存檔_4 with the fifth flag set.
        ''' </summary>
        Friend Shared Sub 間距設定存檔_5()

            BBL4 = 0
            BBL5 = 1
            BBL6 = 0
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改4_5_6()
            Else
                BBL1 = 0
                BBL2 = 0
                BBL3 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            Access1.Close()

        End Sub

        ''' <summary>
        ''' Same as 間距設定存檔_4 with the sixth flag set.
        ''' </summary>
        Friend Shared Sub 間距設定存檔_6()

            BBL4 = 0
            BBL5 = 0
            BBL6 = 1
            SQL_電腦預設值.SQL_清單欄位查詢()
            If Acdr.Read Then
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位修改4_5_6()
            Else
                BBL1 = 0
                BBL2 = 0
                BBL3 = 0
                Access1.Close()
                SQL_電腦預設值.SQL_清單欄位建檔()
            End If
            Access1.Close()

        End Sub

    End Class

End Module
End Namespace
