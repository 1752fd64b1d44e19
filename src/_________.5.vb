' Lists the databases returned by a server query in a grid and fills each row with four version
' numbers read from that database: system, mobile, iOS certified and iOS submitted. On load it
' also shows the current version and the update fields; Button1 writes the four text box versions
' into every listed database, then reloads the label and grid. Dragging a file onto TextBox4 keeps
' its full path in TextBox1 and cuts TextBox4 down to the bare name, which Button3 uploads by FTP
' with credentials read from the database. Every step uses the shared conn, cmd, dr and da objects
' and closes conn when done.
Imports System.IO
Imports System.Net
Imports System.Data.SqlClient
Imports System.Math
Imports System.Management
Namespace RALSATEC
Public Class 系統執行檔版本管理
    Dim 勤惠小組 As String ' the database whose version is being read
    ''' <summary>
    ''' Rebuilds the grid from scratch: the first column comes from the server list, and the next
    ''' four are filled one database at a time.
    ''' </summary>
    Private Sub Set_伺服器狀態()
        Dim ds As New DataSet()
        資料庫清單1_dgv.DataSource = Nothing
        ds.Clear()
        資料庫清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing  '解決列標題不能顯示完整問題
        資料庫清單1_dgv.ColumnHeadersHeight = 25  '調整列標題高度
        資料庫清單1_dgv.AllowUserToAddRows = False

        ' Must run before Fill, because Fill uses the shared adapter da, which this call is
        ' expected to prepare.
        SQL_資料庫管理系統.SQL_伺服器2清單()
        da.Fill(ds)
        資料庫清單1_dgv.DataSource = ds.Tables(0)
        conn.Close()

        Dim i As Integer
        ' PA50 and 勤惠小組 are set from each row before the connection-string routine and version
        ' query run for that row. Only the first record is read, so a database with no record
        ' keeps blank version cells.
        For i = 0 To 資料庫清單1_dgv.Rows.Count - 1
            PA50 = 資料庫清單1_dgv.Rows(i).Cells(0).Value.ToString
            勤惠小組 = 資料庫清單1_dgv.Rows(i).Cells(0).Value.ToString

            SQL_連線字串_版本SQL()
            SQL_資料庫管理系統.SQL_系統認證版本號查詢1()
            If dr.Read() Then
                資料庫清單1_dgv.Rows(i).Cells(1).Value = dr("系統認證版本號").ToString
                資料庫清單1_dgv.Rows(i).Cells(2).Value = dr("手機認證版本號").ToString
                資料庫清單1_dgv.Rows(i).Cells(3).Value = dr("IOS認證版本號").ToString
                資料庫清單1_dgv.Rows(i).Cells(4).Value = dr("IOS送審版本號").ToString


            End If
        Next
        ' The last database's connection and reader are closed, so 修改 opens each database anew.
        conn.Close()

    End Sub
    Private Sub 系統執行檔版本管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' TextBox3 and TextBox1 only hold working values for the drag handler and the upload, so
        ' they stay hidden.
        TextBox3.Visible = False
        TextBox1.Visible = False

        Panel1.SendToBack()


        Set_伺服器狀態()


        SQL_登入與主程式.SQL_系統認證版本號查詢()
        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")

            小更1.Text = dr("小更新1").ToString
            小更2.Text = dr("小更新2").ToString
            小更3.Text = dr("小更新3").ToString
            中更1.Text = dr("中更新1").ToString
            中更2.Text = dr("中更新2").ToString
            版本號_tb.Text = dr("系統認證版本號")
            小更4.Text = dr("小更新4").ToString
            小更5.Text = dr("小更新5").ToString
            中更3.Text = dr("中更新3").ToString
            中更4.Text = dr("中更新4").ToString
            中更5.Text = dr("中更新5").ToString
            版本號1_tb.Text = dr("手機認證版本號")
            版本號2_tb.Text = dr("IOS認證版本號")
            版本號3_tb.Text = dr("IOS送審版本號")


        End If

        conn.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Dim i As Integer
        For i = 0 To 資料庫清單1_dgv.Rows.Count - 1
            PA50 = 資料庫清單1_dgv.Rows(i).Cells(0).Value.ToString

            SQL_連線字串_版本SQL()
            ' If the connection is already open, its current connection string is reused;
            ' otherwise ConString4 is applied before opening.
            If conn.State = ConnectionState.Closed Then
                conn.ConnectionString = ConString4
                conn.Open()
            End If

            ' Only rows whose system version still equals the old one shown in the label are
            ' updated, so a database already carrying another version is left alone.
            SQL1 = "UPDATE 版本號管理 SET 系統認證版本號 = @系統認證版本號, 手機認證版本號 = @手機認證版本號, 
                IOS認證版本號 = @IOS認證版本號, IOS送審版本號 = @IOS送審版本號 
                WHERE (系統認證版本號 = @舊系統認證版本號)"

            cmd.Connection = conn
            cmd.CommandText = SQL1
            ' cmd is shared between calls, so stale parameters from an earlier command are cleared
            ' before these are added.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@系統認證版本號", 版本號_tb.Text)
            cmd.Parameters.AddWithValue("@手機認證版本號", 版本號1_tb.Text)
            cmd.Parameters.AddWithValue("@IOS認證版本號", 版本號2_tb.Text)
            cmd.Parameters.AddWithValue("@IOS送審版本號", 版本號3_tb.Text)
            ' Takes the last ten characters of the label. With "資料庫版本號 : 1.2.3.4567", the
            ' parameter is "1.2.3.4567". It equals the version only when the version is ten
            ' characters long.
            cmd.Parameters.AddWithValue("@舊系統認證版本號", Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            ' Closing here makes the state check on the next row reopen the connection for that
            ' row's database.
            conn.Close()
        Next

        ' Reopens with ConString so the label and 版本號_tb show the version just written.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "
        cmd.CommandText = SQL1
        cmd.Connection = conn

        dr = cmd.ExecuteReader()
        If dr.Read Then

            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號_tb.Text = dr("系統認證版本號")
        End If

        conn.Close()


        If 系統語言 = "繁體中文" Then
            通知訊息 = "修改完成!!"
        Else
            通知訊息 = "Modifikasi selesai!!"
        End If
        訊息類型 = "1"
        ' Refreshing the grid before the dialog lets it show each database's new values.
        Set_伺服器狀態()

        通知視窗.ShowDialog()
    End Sub

    Private Sub TextBox4_DragEnter(sender As Object, e As DragEventArgs) Handles TextBox4.DragEnter

        Dim it As Integer

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Try

                Dim fileNames() As String

                'get the file name as a string array.

                fileNames = CType(e.Data.GetData(DataFormats.FileDrop), String())

                '取資訊的最後一欄

                TextBox4.Text = fileNames(fileNames.Length - 1)
                TextBox1.Text = TextBox4.Text

            Catch ex As Exception

                MessageBox.Show(ex.Message)

                Exit Sub

            End Try

        End If


        '***取出檔案的名字***

        Dim ll As Integer

        it = 0

        TextBox3.Text = TextBox4.Text

        ' With no path there is nothing to trim, so the name extraction is skipped.
        If TextBox4.Text = "" Then
            GoTo 不取FILENAME
        End If


        ' Trims one character at a time until a "\" is left last, counting the removals in it. For
        ' "C:\a\b.exe", five removals leave "C:\a\", so Right(..., 5) gives "b.exe". A path with
        ' no "\" is trimmed to nothing and both boxes are cleared.
        For i As Integer = 0 To 9999

            ll = Len(TextBox3.Text)

            If Microsoft.VisualBasic.Right(TextBox3.Text, 1) <> "\" Then '如果不是 "\"

                ll = ll - 1 ' 總長度減一

                it = it + 1 ' 次數加一

                If ll = 0 Then

                    TextBox3.Text = ""
                    TextBox4.Text = ""
                    ' Setting i to 9999 makes Next step past the loop's upper bound, which ends
                    ' the loop.
                    i = 9999
                Else

                    TextBox3.Text = Microsoft.VisualBasic.Left(TextBox3.Text, ll)

                End If

            Else

                TextBox3.Text = Microsoft.VisualBasic.Right(TextBox4.Text, it)

                TextBox4.Text = TextBox3.Text

                i = 9999

            End If

        Next i


不取FILENAME:

    End Sub

    Private Sub TextBox4_DragDrop(sender As Object, e As DragEventArgs) Handles TextBox4.DragDrop

        Dim mArray As System.Array = DirectCast(e.Data.GetData(DataFormats.FileDrop), System.Array)


        ' Each dropped path is added after whatever TextBox4 already holds, followed by a newline.
        For Each path As String In mArray

            TextBox4.AppendText(path & System.Environment.NewLine)
        Next

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' An empty TextBox4 means no file is ready, so a notice is shown and nothing is uploaded.
        If TextBox4.Text = "" Then
            If 系統語言 = "繁體中文" Then
                通知訊息 = "請準備檔案!!"
            Else
                通知訊息 = "Mohon siapkan berkas!!"
            End If
            訊息類型 = "1"
            通知視窗.ShowDialog()
            Exit Sub
        End If

        '上傳FTP
        Dim request As FtpWebRequest = WebRequest.Create(Target & AA(0) & "/" & TextBox4.Text)

        ' The local path is the full path kept when the file was dragged in; only when none was
        ' kept does it join the dialog's SelectedPath with the bare file name.
        If TextBox1.Text = "" Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath & "\" & TextBox4.Text
        End If
        '指定登入遠端 FTP 伺服器的認證: the account of the login's server region (FTP資料庫管理)
        SQL_登入與主程式.SQL_FTP伺服器登入位置()
        ' Only the first credentials record is used; if none is returned, FTP帳號 and FTP密碼 keep
        ' their earlier values.
        If dr.Read Then
            FTP帳號 = dr("FTP帳號").ToString
            FTP密碼 = dr("FTP密碼").ToString
            FTP物理位置 = dr("FTP物理位置").ToString
        End If
        conn.Close()
        request.Credentials = New NetworkCredential(FTP帳號, FTP密碼)
        request.Method = WebRequestMethods.Ftp.UploadFile

        '將檔案的位元組傳入變數
        Dim buffer As Byte() = System.IO.File.ReadAllBytes(TextBox1.Text)
        Dim reqStream As IO.Stream = request.GetRequestStream()

        Try
            '送出要求資訊
            reqStream.Write(buffer, 0, buffer.Length)
        Finally
            '關閉資源
            reqStream.Close()
            reqStream.Dispose()
        End Try
        ' Clearing the name makes the next click ask for a file again.
        TextBox4.Text = ""

    End Sub
End Class
End Namespace
