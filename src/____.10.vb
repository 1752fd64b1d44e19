Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Text

Namespace RALSATEC
''' <summary>
''' Login form. It checks the activation file, reads the machine's adapter and disk identity, and
''' loads local defaults and the database version. The OK button then runs optional machine binding,
''' a version gate, an account lookup with a password-age check, and finally the password comparison
''' before the main form is shown.
''' </summary>
Public Class 登入畫面
    ''' <summary>
    ''' These are filled from WMI in the Load handler and again in 登入. diskId holds the drive size.
    ''' The three disk values joined by "_" form 電腦識別碼, and all four are passed as PA1–PA4 when
    ''' machine binding is checked.
    ''' </summary>
    Dim MACKK, diskId, diskSerialNumber As String '電腦資料
    Dim diskModel As String '電腦資料
    ''' <summary>
    ''' This is the startup folder, joined with "\" to reach TEST.txt, NOPWEB.txt and the downloaded
    ''' updater executable.
    ''' </summary>
    Dim Str As String = Application.StartupPath '當下路徑
    ''' <summary>
    ''' Load sets all three to True once the server is fixed. When IP公 is False, choosing either
    ''' server area shows 對話框(11) and closes the form.
    ''' </summary>
    Dim IP公, IP測1, IP測2 As Boolean
    Dim 印尼測試內網網段 As Boolean
    ''' <summary>
    ''' FFGG is the number of days since the password date, and GGHH is the number of days left
    ''' before 密碼時限 is reached.
    ''' </summary>
    Dim FFGG, GGHH As Integer
    ''' <summary>
    ''' Sixteen message texts (indices 0–15), filled by 語言轉換讀取. 登入 calls it only when 多國語言啟用 is
    ''' False.
    ''' </summary>
    Private ReadOnly 對話框(15) As String
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    ''' <summary>
    ''' Order matters here. The activation file is handled first, which may restart or close the
    ''' form. Then the form is sized, the hardware identity is read, the local connection and
    ''' defaults are loaded, the web switch is applied, the formal server is chosen, and the version
    ''' check may hand over to the updater.
    ''' </summary>
    Private Sub 登入畫面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        執行檔版本號_lb.Text = "執行檔版本號 : " & 版本
        ' The flags are reset here and set to True further down, after the configured server is
        ' chosen.
        IP公 = False : IP測1 = False : IP測2 = False
        系統登入_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 7.6)
        深色風格_ch.Visible = 風格啟用
        系統語言_cb.Visible = 多國語言啟用 : 系統語言_lb.Visible = 多國語言啟用
        ' Without multilingual support, the language is fixed to Traditional Chinese.
        If 多國語言啟用 = False Then
            系統語言 = "繁體中文"
        End If
        廟 = False
        公司線路_rb.Visible = 測試線路啟用
        測試線路_rb.Visible = 測試線路啟用
        刷卡登入_ch.Checked = True : 登入綁定_ch.Checked = False
        公司線路_rb.Checked = True : 刷卡登入_ch.Visible = False : 登入綁定_ch.Visible = False
        Panel1.SendToBack()

        ' 定義 TXT 檔案的完整路徑
        Dim filePath As String = System.IO.Path.Combine(Application.StartupPath, "TEST.txt")

        ' 使用 File.Exists 檢查檔案是否存在
        If System.IO.File.Exists(filePath) Then
            ' The same TEST.txt is read through Str. Its text is kept in txt so the hidden switch
            ' can offer it as the default in its input box.
            Dim 檔案內容 As String = System.IO.File.ReadAllText(Str & "\TEST.txt")
            txt = 檔案內容
            ' A valid activation text needs at least 10 characters, with 'G' at index 2 and 'F' at
            ' index 9. The database number is the characters at indices 4 and 7. For example,
            ' "ABGC1DE2HF" gives 資料庫編號 = "12".
            If 檔案內容.Length >= 10 AndAlso 檔案內容(2) = "G" AndAlso 檔案內容(9) = "F" Then
                ' 檢查字符
                Dim txtSQL As String = 檔案內容(4) & 檔案內容(7)
                資料庫編號 = txtSQL
            Else
                ' Close does not end this handler, so the steps below still run after the message.
                TorridorProc.MGB("錯誤，請通知系管理員", 1)
                Me.Close()
            End If
        Else
            輸入密碼.ShowDialog()
            If PA = "ACTIVATION_CODE" Then
                PA = InputBox("請輸入啟動碼!!", "啟用系統")
                Dim filename As String = System.IO.Path.Combine(Str & "", "TEST.txt")
                If System.IO.File.Exists(filename) = True Then
                    ' The old file is deleted first, so the Append mode below starts from an empty
                    ' file and ends up holding only the new code plus a line break.
                    System.IO.File.Delete(filename)
                End If
                Dim path As String = filename
                ' Write errors are swallowed, and the application restarts either way. The next
                ' Load then validates whatever TEST.txt contains.
                Try
                    Using fstream As FileStream = New FileStream(path, FileMode.Append)
                        'Using用法是釋放資源，跟new一起搭配使用
                        Using sWriter As StreamWriter = New StreamWriter(fstream, System.Text.Encoding.Default)
                            'StreamWriter是將字串寫入檔案的一項功能
                            Dim sLine As String = PA
                            sWriter.WriteLine(sLine)
                            sWriter.Flush()
                        End Using
                    End Using
                Catch ex As Exception
                End Try
                Application.Restart()
            Else
                TorridorProc.MGB("驗證碼錯誤", 1)
                Me.Close()
            End If
        End If

        ' The form gets a fixed size and is centred on the primary screen. For example, on a
        ' 1920-wide screen the left edge is (1920 − 460) / 2 = 730.
        Me.Size = New Size(460, 280)
        Dim rct As Rectangle = Screen.PrimaryScreen.Bounds
        Me.Left = (rct.Width - Me.Width) / 2
        Me.Top = (rct.Height - Me.Height) / 2

        ' Each IP-enabled adapter overwrites MACKK, so the last one enumerated wins. If there is
        ' none, MACKK keeps its previous value.
        Dim mos As New Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        For Each mo As Management.ManagementObject In mos.Get()
            If CBool(mo("IPEnabled")) Then
                MACKK = CStr(mo("MACAddress"))
            End If
        Next
        Dim mos2 As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

        ' Only the first drive returned by the query is read, because Exit For stops after one
        ' pass.
        For Each moReturn As Management.ManagementObject In mos2.Get()

            '標准方式
            '硬碟標識
            diskId = CStr(moReturn("size"))

            '硬碟序列號
            diskSerialNumber = CStr(moReturn("serialnumber"))

            '硬碟型號
            diskModel = CStr(moReturn("Model"))

            Exit For

        Next

        ' The local connection string is set before the computer-defaults query that uses 電腦識別碼.
        SQL_連線字串_本機()
        電腦識別碼 = diskId & "_" & diskSerialNumber & "_" & diskModel '讀到電腦後的電腦識別碼
        電腦識別碼 = Replace(電腦識別碼, "'", "_")
        SQL_電腦預設值查詢()
        帳號_rtb.ImeMode = ImeMode.Off

        ' 定義 TXT 檔案的完整路徑
        Dim filePath1 As String = System.IO.Path.Combine(Application.StartupPath, "NOPWEB.txt")
        ' 使用 File.Exists 檢查檔案是否存在
        If System.IO.File.Exists(filePath1) Then
            ' The whole file is read line by line, each line followed by CRLF. Only its start
            ' matters: "NO" unchecks the box, "YES" checks it, and anything else leaves the box as
            ' it was.
            Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(Str & "\NOPWEB.txt", System.Text.Encoding.Default)
            Dim stringReader As String = ""
            Dim line As String = reader.ReadLine()
            While line IsNot Nothing
                stringReader += (line + ControlChars.CrLf)
                line = reader.ReadLine()
            End While
            reader.Close()
            If Microsoft.VisualBasic.Left(stringReader, 2) = "NO" Then
                不啟用WEB_cb.Checked = False
            ElseIf Microsoft.VisualBasic.Left(stringReader, 3) = "YES" Then
                不啟用WEB_cb.Checked = True
            End If
        Else
            不啟用WEB_cb.Checked = False
        End If

        ' The global 不用WEB simply mirrors the checkbox state.
        If 不啟用WEB_cb.Checked = False Then
            不用WEB = False
        ElseIf 不啟用WEB_cb.Checked = True Then
            不用WEB = True
        End If
        ' Load selects the configured SQL server directly, without the reachability probe that
        ' IP比對 performs.
        PA49 = My.Settings.SQL伺服器
        IP公 = True : IP測1 = True : IP測2 = True : 伺服器區域_cb.Text = "正式" : 公司線路_rb.Checked = True : 測試線路_rb.Checked = False
        內網線路 = True : 確定_rbt.Enabled = True : 取消_rbt.Enabled = True : 刷卡登入_ch.Checked = True
        ' The query helpers share dr and conn. Each call is followed by reading dr and then
        ' closing conn, before the next helper runs.
        SQL_系統版本號驗證()
        If dr.Read = True Then
            資料庫版本 = dr("系統認證版本號")
            版本號 = dr("系統認證版本號")
        End If
        conn.Close()
        ' Only the trailing ten characters of the two version labels are compared. A mismatch
        ' starts 自動更新2, which may close the form.
        If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
            自動更新2()
        Else
        End If
    End Sub
    ''' <summary>
    ''' The whole source image is stretched onto a new bitmap of exactly the requested size, so the
    ''' aspect ratio is not kept. The caller receives the new bitmap.
    ''' </summary>
    Private Function ScaleImage(ByVal img As Image, ByVal size As Size) As Image
        Dim bmp As New Bitmap(size.Width, size.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.DrawImage(img, New Rectangle(0, 0, size.Width, size.Height))
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The configured server is tried first. If it is unreachable, the fixed test address is tried,
    ''' and on success the area is marked 測試 after a warning. If both fail, the form closes.
    ''' </summary>
    Private Sub IP比對()
        'IP比對-Start
        If ConnectTest1(My.Settings.SQL伺服器, 1.5D) = True Then
            PA49 = My.Settings.SQL伺服器
            IP公 = True : IP測1 = True : IP測2 = True : 伺服器區域_cb.Text = "正式" : 公司線路_rb.Checked = True : 測試線路_rb.Checked = False
            內網線路 = True : 確定_rbt.Enabled = True : 取消_rbt.Enabled = True : 刷卡登入_ch.Checked = True
        Else
            If ConnectTest2("203.0.113.10,4567", 1D) = True Then
                對話框(1) = "正式資料庫無法連線，請通知系統管理員!!"
                TorridorProc.MGB(對話框(1), 1)
                PA49 = "203.0.113.10,4567"
                IP公 = True : IP測1 = True : IP測2 = True : 伺服器區域_cb.Text = "測試" : 公司線路_rb.Checked = True : 測試線路_rb.Checked = False
                內網線路 = True : 確定_rbt.Enabled = True : 取消_rbt.Enabled = True : 刷卡登入_ch.Checked = True
            Else
                對話框(1) = "正式及測試資料庫皆無法連線，請通知系統管理員!!"
                TorridorProc.MGB(對話框(1), 1)
                Me.Close()
            End If
        End If
        'IP比對-End
    End Sub
    ''' <summary>
    ''' Both areas log in through the configured server, but 測試 forces 資料庫編號 to "99" first. The
    ''' title shows the database number and the line letter M or T, with a trailing space added when
    ''' NOTAUTO.txt exists.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 伺服器區域_cb.SelectedIndexChanged
        '正式
        If 伺服器區域_cb.Text = "正式" Then
            If IP公 Then
                登入人IP = My.Settings.SQL伺服器
                登入()
                確定_rbt.Enabled = True : 取消_rbt.Enabled = True : 刷卡登入_ch.Checked = True
                Dim filename As String = System.IO.Path.Combine(Application.StartupPath, "NOTAUTO.txt")
                If System.IO.File.Exists(filename) = True Then
                    Me.Text = "BRIRETO" & 資料庫編號 & "-ERP-SYS  Line : M "
                Else
                    Me.Text = "BRIRETO" & 資料庫編號 & "-ERP-SYS  Line : M"
                End If

            Else
                TorridorProc.MGB(對話框(11), 1)
                Me.Close()
            End If
            '測試
        ElseIf 伺服器區域_cb.Text = "測試" Then
            If IP公 Then
                登入人IP = My.Settings.SQL伺服器
                資料庫編號 = "99"
                登入()
                確定_rbt.Enabled = True : 取消_rbt.Enabled = True : 刷卡登入_ch.Checked = True
                Dim filename As String = System.IO.Path.Combine(Application.StartupPath, "NOTAUTO.txt")
                If System.IO.File.Exists(filename) = True Then
                    Me.Text = "BRIRETO" & 資料庫編號 & "-ERP-SYS  Line : T "
                Else
                    Me.Text = "BRIRETO" & 資料庫編號 & "-ERP-SYS  Line : T"
                End If
            Else
                TorridorProc.MGB(對話框(11), 1)
                Me.Close()
            End If
        End If
        帳號_rtb.Focus()
    End Sub

    ''' <summary>
    ''' This prepares the session: it sets the connection, checks the lock flag, loads the picture,
    ''' the version and the password-reset days, fills the messages, and re-reads the hardware
    ''' identity.
    ''' </summary>
    Private Sub 登入()
        If Microsoft.VisualBasic.Left(伺服器區域_cb.Text, 2) = "正式" Or Microsoft.VisualBasic.Left(伺服器區域_cb.Text, 2) = "正式" Then
            SQL_連線字串_正式()
        Else
            SQL_連線字串_正式()
        End If

        驗證_tb.Text = "1" : g_conn_type = 伺服器區域_cb.Text & "伺服器"

        ' A locked system shows the exit dialog and returns before the picture, version and
        ' defaults are loaded.
        SQL_讀取鎖定()
        If dr.Read = True Then
            Dim locked As Boolean = dr("系統鎖定")
            If locked Then
                退出.ShowDialog() : 退出.BringToFront() : Exit Sub
            End If
        End If
        conn.Close()

        SQL_取得登入圖檔()
        ' Each returned row replaces the picture, so the image from the last row is the one shown.
        Do While dr.Read = True
            Dim pic(-1) As Byte, imgStream As IO.MemoryStream
            pic = dr("簽名檔圖片") : imgStream = New IO.MemoryStream(pic) : PictureBox1.Image = Image.FromStream(imgStream)
        Loop

        SQL_系統版本號驗證()
        If dr.Read = True Then
            資料庫版本 = dr("系統認證版本號")
            版本號 = dr("系統認證版本號")
        End If
        conn.Close()

        SQL_系統預設值()
        ' 密碼時限 is the number of days a password stays valid; 登入程序 checks it against its age.
        If dr.Read = True Then 密碼時限 = dr("密碼重設天數")
        conn.Close()

        Target = My.Settings.更新位址
        Target1 = My.Settings.更新位址1
        ' Messages and the database version label are filled only when multilingual support is
        ' off.
        If 多國語言啟用 Then

        Else
            語言轉換讀取()
            資料庫版本號_lb.Text = "資料庫版本號 : " & 資料庫版本
        End If
        Dim mos As New Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        For Each mo As Management.ManagementObject In mos.Get()
            If CBool(mo("IPEnabled")) Then
                MACKK = CStr(mo("MACAddress"))
            End If
        Next
        Dim mos2 As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

        For Each moReturn As Management.ManagementObject In mos2.Get()

            '標准方式
            '硬碟標識
            diskId = CStr(moReturn("size"))

            '硬碟序列號
            diskSerialNumber = CStr(moReturn("serialnumber"))

            '硬碟型號
            diskModel = CStr(moReturn("Model"))
            Exit For

        Next
    End Sub
    Private Sub ConnectToDatabase()
        SQL_系統版本號驗證()
        If dr.Read = True Then
            資料庫版本 = dr("系統認證版本號")
            版本號 = dr("系統認證版本號")
        End If
        conn.Close()
    End Sub
    ''' <summary>
    ''' The grid's source and ds2 are cleared before the fill, so repeated calls don't accumulate
    ''' rows. The grid shows the first table filled.
    ''' </summary>
    Private Sub Set_清單1()
        ftp清單_dgv.DataSource = Nothing
        ds2.Clear()
        ftp清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        ftp清單_dgv.ColumnHeadersHeight = 25
        ftp清單_dgv.AllowUserToAddRows = False

        SQL_FTP資料夾路徑分配()
        da.Fill(ds2)
        ftp清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub
    ''' <summary>
    ''' When NOTAUTO.txt exists, nothing happens. Otherwise the running version is graded, the grade
    ''' is written for the updater, the updater is downloaded and launched, and the form closes.
    ''' </summary>
    Private Sub 自動更新2()
        Dim filename As String = System.IO.Path.Combine(Application.StartupPath, "NOTAUTO.txt")
        If System.IO.File.Exists(filename) = True Then
            If 帳號_rtb.Text = "u00001" Or 帳號_rtb.Text = "U00001" Then
            Else
            End If
        Else
            SQL_系統認證版本號查詢()
            If dr.Read = True Then
                ' A match with any of 小更新1–5 gives "1", a match with 中更新1–5 gives "2", and any
                ' other value gives "3". For example, a running version equal only to 中更新3 writes
                ' "2". If no row is read, PA keeps its previous value.
                If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("小更新1").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("小更新2").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("小更新3").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("小更新4").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("小更新5").ToString Then
                    PA = "1"
                ElseIf Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("中更新1").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("中更新2").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("中更新3").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("中更新4").ToString Or Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) = dr("中更新5").ToString Then
                    PA = "2"
                Else
                    PA = "3"
                End If
            End If
            conn.Close()

            ' GF00UPDATE.txt is recreated to hold just the grade line, presumably for the launched
            ' updater to read.
            filename = System.IO.Path.Combine(Application.StartupPath, "GF00UPDATE.txt")
            If System.IO.File.Exists(filename) = True Then
                System.IO.File.Delete(filename)
            End If
            Dim path As String = filename
            Try
                Using fstream As FileStream = New FileStream(path, FileMode.Append)
                    'Using用法是釋放資源，跟new一起搭配使用
                    Using sWriter As StreamWriter = New StreamWriter(fstream, Encoding.Default)
                        'StreamWriter是將字串寫入檔案的一項功能
                        Dim sLine As String = PA
                        sWriter.WriteLine(sLine)
                        sWriter.Flush()
                    End Using
                End Using
            Catch ex As Exception
                MessageBox.Show("寫入文件錯誤: " & ex.Message)
            End Try
            Try
                ' The second address is used only when the first download throws. A failure there
                ' is not caught here.
                My.Computer.Network.DownloadFile(Target & "GF00-ERP-UPDATE.exe", Str & "\GF00-ERP-UPDATE.exe")
            Catch ex As Exception
                My.Computer.Network.DownloadFile(Target1 & "GF00-ERP-UPDATE.exe", Str & "\GF00-ERP-UPDATE.exe")
            End Try

            ' Shell starts the updater without waiting for it, and this form then closes.
            Shell(Str & "\GF00-ERP-UPDATE.exe", AppWinStyle.NormalFocus)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The binding check looks up the machine by PA1–PA4. A returned row means the computer is
    ''' registered, and u00001 in either case skips the check. Anyone else on an unregistered
    ''' machine gets 對話框(6) and the form closes.
    ''' </summary>
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles 確定_rbt.Click
        系統語言_cb.Text = "繁體中文"
        If 系統語言_cb.Text = " " Or 系統語言_cb.Text = "" Then
            TorridorProc.MGB(對話框(9), 1)
            Exit Sub
        End If
        If 登入綁定_ch.Checked = True Then
            PA1 = MACKK
            PA2 = diskId
            PA3 = diskSerialNumber
            PA4 = diskModel
            SQL_電腦綁定()
            If dr.Read = True Then
                conn.Close()
                登入第一層()
            Else
                If 帳號_rtb.Text = "u00001" Or 帳號_rtb.Text = "U00001" Then
                    conn.Close() : 登入第一層()
                Else
                    conn.Close() : TorridorProc.MGB(對話框(6), 1) : Me.Close()
                End If
            End If
        Else
            conn.Close()
            登入第一層()
        End If
    End Sub

    ''' <summary>
    ''' This is the version gate. When versions differ, u00001 still logs in, after an update
    ''' attempt on 測試雲端. Other accounts get the updater on 測試雲端, or 對話框(1) on any other area, and do
    ''' not log in.
    ''' </summary>
    Private Sub 登入第一層()
        If 帳號_rtb.Text = "u00001" Or 帳號_rtb.Text = "U00001" Then
            If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then '版本號比對
                If 伺服器區域_cb.Text = "測試雲端" Then
                    自動更新2()
                    登入程序()
                    判斷重登 = False
                Else
                    登入程序()
                    判斷重登 = False
                End If
            Else
                登入程序()
                判斷重登 = False
            End If
        Else
            If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then '版本號比對
                If 伺服器區域_cb.Text = "測試雲端" Then
                    自動更新2()
                Else
                    TorridorProc.MGB(對話框(1), 1)
                End If
            Else
                登入程序()
                判斷重登 = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The user's level is read first, then the rights row, which supplies the password, name,
    ''' unit, and permission flags CC(1..權限數量).
    ''' </summary>
    Private Sub 登入程序()
        If 帳號_rtb.Text = "" Then
            TorridorProc.MGB(對話框(2), 1)
        ElseIf 帳號_rtb.Text <> "" Then
            If 帳號_rtb.Text = "" Then
                TorridorProc.MGB(對話框(3), 1)
            ElseIf 帳號_rtb.Text <> "" Then
                If 驗證_tb.Text = "1" Then
                    SQL_使用者級別宣告()
                    If dr.Read = True Then
                        登入人級別 = dr("級別").ToString
                    End If
                    SQL_使用者權限宣告()
                    If dr.Read = True Then '帳號正確才進行動作
                        密碼驗證_tb.Text = dr("密碼").ToString
                        密碼日期_tb.Text = dr("密碼日期").ToString
                        gUserName = dr("姓名").ToString
                        登入人部門 = dr("部門").ToString
                        登入人課別 = dr("課別").ToString
                        登入人組別 = dr("組別").ToString
                        '計算密碼過期日期
                        'ex 7/12+7=7/19  7/19-7/12=7
                        Dim CCCC As Integer = 權限數量
                        For x As Integer = 1 To CCCC
                            ' Permission x comes from column x + 7. For example, x = 1 reads
                            ' column 8 and x = 45 reads column 52.
                            CC(x) = dr(x + 8 - 1)
                        Next
                        ' This gives the whole days from the password date to today. For example,
                        ' a password set 85 days ago with 密碼時限 = 90 leaves GGHH = 5 and the login
                        ' continues. At 90 days or more, GGHH ≤ 0 and the account screen opens
                        ' instead.
                        FFGG = DateDiff("d", 密碼日期_tb.Text, Format(Today(), "yyyy/MM/dd"))
                        ' The password expiry is enforced only for users whose permission 45 is
                        ' set.
                        If CC(45) = True Then
                            GGHH = 密碼時限 - FFGG
                            If GGHH <= 0 Then
                                TorridorProc.MGB(對話框(4), 1)
                                個人帳號管理.ShowDialog()
                            Else
                                登入第二層()
                            End If
                        Else
                            登入第二層()
                        End If
                    Else
                        ' No rights row for the account means it is unknown, so the login stops
                        ' with 對話框(15).
                        TorridorProc.MGB(對話框(15), 1)
                    End If
                    dr.Close()
                End If
            End If
        End If
        conn.Close()
    End Sub
    Private Sub 進行下載_lb_Click(sender As Object, e As EventArgs) Handles 進行下載_lb.Click
        自動更新2()
    End Sub

    ''' <summary>
    ''' This is a hidden re-activation entry. It uses the same password gate as Load, prefills the
    ''' current activation text, rewrites TEST.txt and restarts.
    ''' </summary>
    Private Sub 隱藏開關_lb_Click(sender As Object, e As EventArgs) Handles 隱藏開關_lb.Click
        輸入密碼.ShowDialog()
        If PA = "ACTIVATION_CODE" Then
            PA = InputBox("請輸入啟動碼!!", "啟用系統", txt)
            Dim filename As String = System.IO.Path.Combine(Application.StartupPath, "TEST.txt")
            If System.IO.File.Exists(filename) = True Then
                System.IO.File.Delete(filename)
            End If
            Dim path As String = filename
            Try
                Using fstream As FileStream = New FileStream(path, FileMode.Append)
                    'Using用法是釋放資源，跟new一起搭配使用
                    Using sWriter As StreamWriter = New StreamWriter(fstream, Encoding.Default)
                        'StreamWriter是將字串寫入檔案的一項功能
                        Dim sLine As String = PA
                        sWriter.WriteLine(sLine)
                        sWriter.Flush()
                    End Using
                End Using
            Catch ex As Exception
            End Try
            Application.Restart()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The typed password is compared as plain text with the stored one. A stored empty password is
    ''' rejected even when the typed one matches. On success, this form hides, Timer1 stops, the
    ''' main form shows, and both boxes are cleared.
    ''' </summary>
    Private Sub 登入第二層()
        If 密碼_rtb.Text = 密碼驗證_tb.Text Then
            If 密碼驗證_tb.Text = "" Then
                TorridorProc.MGB(對話框(5), 1)
            Else
                Me.Hide() : Timer1.Enabled = False
                RALSATEC.Show() : 密碼_rtb.Text = "" : 帳號_rtb.Text = ""
            End If
        ElseIf 密碼_rtb.Text <> 密碼驗證_tb.Text Then
            TorridorProc.MGB(對話框(5), 1)
        End If
    End Sub
    '-----ENTER選項-----
    Private Sub UsernameTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 帳號_rtb.KeyPress
        ' Enter in either box clicks the OK button, so the keyboard follows the same path as a
        ' mouse click.
        If e.KeyChar = ChrW(Keys.Enter) Then
            確定_rbt.PerformClick()
        End If
    End Sub
    Private Sub PasswordTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 密碼_rtb.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            確定_rbt.PerformClick()
        End If
    End Sub
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles 取消_rbt.Click
        Me.Close()
    End Sub

    Private Sub 風格()
    End Sub
    ''' <summary>
    ''' A numeric 10-character entry is treated as a card swipe. It fills the account and password,
    ''' or clears both when no card matches, and clicks OK either way. Clearing sets the text to "",
    ''' which is not numeric, so this handler does not repeat.
    ''' </summary>
    Private Sub UsernameTextBox_TextChanged(sender As Object, e As EventArgs) Handles 帳號_rtb.TextChanged
        If IsNumeric(帳號_rtb.Text) Then
            If 帳號_rtb.Text.Length = 10 Then
                SQL_刷卡登入()
                If dr.Read Then
                    帳號_rtb.Text = dr("帳號").ToString
                    密碼_rtb.Text = dr("密碼").ToString : conn.Close()
                Else
                    帳號_rtb.Text = "" : 密碼_rtb.Text = "" : conn.Close()
                End If
                確定_rbt.PerformClick()
            Else

            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Only indices 1–6, 9, 11 and 15 are read by the code here. Index 1 is also overwritten by
    ''' IP比對 when it runs.
    ''' </summary>
    Private Sub 語言轉換讀取()
        對話框(0) = "所選擇服務器不是台灣服務器，請連線該服務器所在網域的VPN，確保連線正常後重新選擇伺服器!"
        對話框(1) = "系統版本號 與 資料庫版本號 對應不上，請下載最新的執行檔。"
        對話框(2) = "請輸入帳號! 如使用刷登入，請確定該卡片有合法註冊!"
        對話框(3) = "請輸入帳號!"
        對話框(4) = "密碼過期!"
        對話框(5) = "帳號或密碼錯誤，請重新輸入!"
        對話框(6) = "該電腦沒有註冊，無法使用系統。"
        對話框(7) = "下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。"
        對話框(8) = "操作不正確，請用手動方式下載更新。"
        對話框(9) = "未選擇語言"
        對話框(10) = "請輸入 小更新 [1]、中更新 [2]、大更新 [3] !!"
        對話框(11) = "網路錯誤，無法連線!!"
        對話框(12) = "正式資料庫無法連線，請通知系統管理員!!"
        對話框(13) = "線路轉換完成!!"
        對話框(14) = "正式,測試資料庫無法使用!!"
        對話框(15) = "帳號錯誤，請重新輸入!!"
    End Sub

End Class
End Namespace
