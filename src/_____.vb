' Manages signature images. A grid lists stored signatures and a combo box lists holder names.
' Clicking a grid row shows that signature's picture. The add button generates the next PG number
' and stores the chosen file. The delete button removes the shown entry after confirmation. Each
' handler calls a SQL_資料庫管理系統 method first and only then reads its results and closes the
' connection. 全域變數 carries the language, the screen code and the file path between this form and
' those calls.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO

Namespace RALSATEC
Partial Public Class 簽名檔管理
    ''' <summary>
    ''' EDR holds the numeric part of the latest picture number and ESTR its formatted form. The add
    ''' handler rebuilds both on every click.
    ''' </summary>
    Dim EDR As Integer = 0  '資料庫編號
    Dim ESTR As String      '資料庫編號
    '清單載入
    Private Sub Set_清單()
        Dim ds As New DataSet

        DataGridView1.DataSource = Nothing
        ds.Clear()
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridView1.ColumnHeadersHeight = 25
        DataGridView1.AllowUserToAddRows = False
        '載入要顯示的資料庫
        SQL_資料庫管理系統.SQL_簽名檔管理_簽名檔清單()
        ' The grid is unbound before the fill, and the first table is bound afterwards, so a
        ' reload fully replaces the old rows.
        da.Fill(ds)
        DataGridView1.DataSource = ds.Tables(0)
        conn.Close()
        '設定欄寬
        DataGridView1.Columns(0).FillWeight = 221
        DataGridView1.Columns(1).FillWeight = 220
    End Sub
    ''' <summary>
    ''' The combo box is cleared before the rows are added, so reloading it never duplicates names.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        ' 處理指定的SQL查詢結果
        SQL_資料庫管理系統.SQL_簽名檔管理_取得職稱()

        簽名檔持有人_cb.Items.Clear()

        While dr.Read
            簽名檔持有人_cb.Items.Add(dr("姓名"))
        End While
    End Sub
    Private Sub 載入系統語言()
        ' Any language value other than 繁體中文 falls to the Indonesian texts. The global header
        ' texts at 87 and 162 switch together with the labels.
        If 全域變數.系統語言 = "繁體中文" Then
            全域變數.表頭(87) = "圖檔編碼"
            全域變數.表頭(162) = "簽名檔人名"
            檔案名稱_lb.Text = "檔案名稱"
            簽名檔持有人_lb.Text = "簽名檔持有人"
            圖檔編號_lb.Text = "圖檔編號"
            Me.Text = "簽名檔管理"
        Else
            全域變數.表頭(87) = "Pengkodean gambar"
            全域變數.表頭(162) = "Nama file tanda tangan"
            檔案名稱_lb.Text = "Nama file"
            簽名檔持有人_lb.Text = "Pemegang file tanda tangan"
            圖檔編號_lb.Text = "Pengkodean gambar"
            Me.Text = "Manajemen file tanda tangan"
        End If
    End Sub
    ''' <summary>
    ''' 介面 is set before the language, list and combo loads run.
    ''' </summary>
    Private Sub 簽名檔管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        全域變數.介面 = "H711"
        載入系統語言()
        Set_清單()
        ComboBox1下拉表單資料載入()
        conn.Close()
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click reports RowIndex -1.
        If e.RowIndex = -1 Then Exit Sub    '跳過標頭
        Me.圖檔編號_tb.Text = DataGridView1.Item(0, e.RowIndex).Value.ToString
        簽名檔持有人_cb.Text = DataGridView1.Item(1, e.RowIndex).Value.ToString
        '載入圖片
        SQL_資料庫管理系統.SQL_簽名檔管理_取得簽名檔圖檔()
        ' If several rows come back, the last image read stays shown. The previous image is
        ' disposed only after it has been replaced. The stream is left open because
        ' Image.FromStream needs it for the image's lifetime.
        While (dr.Read())
            Dim img As Byte() = New Byte(-1) {}
            Dim mstream As System.IO.MemoryStream
            img = CType(dr.Item("簽名檔圖片"), Byte())
            mstream = New System.IO.MemoryStream(img)
            Dim oldImage As Image = Me.PictureBox1.Image
            Me.PictureBox1.Image = Image.FromStream(mstream)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End While
        ' Zoom scales the picture to fit while keeping its aspect ratio.
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 簽名檔入系統_bt.Click
        '編號定義
        SQL_資料庫管理系統.SQL_簽名檔管理_取得圖表編號()
        If dr.Read Then
            ' The last 8 characters of the latest serial are parsed. For example, "PG00000041"
            ' gives 41, and after the increment ESTR becomes "PG00000042".
            EDR = CInt(Double.Parse(Strings.Right(dr.Item("圖片流水號").ToString, 8)))  '取得編號
        Else
            EDR = 0                                      '沒有資料從零開始編號
        End If
        conn.Close()
        EDR += 1  '編號累加
        ' PadLeft keeps the numeric part at 8 digits, so 7 becomes "00000007".
        ESTR = "PG" + EDR.ToString.PadLeft(8, "0"c) '最新編號
        圖檔編號_tb.Text = ESTR

        ' The check runs after the new number is already shown in the text box.
        If Me.TextBox4.Text = "" Or 簽名檔持有人_cb.Text = "" Then
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("請先確定圖片資料已準備完畢!!")
            Else
                MsgBox("Pastikan data gambar sudah siap!!")
            End If

            Exit Sub
        End If
        'SQL資料處理
        '==============================================================================
        '圖檔轉換
        '==============================================================================
        全域變數.PA49 = Me.TextBox4.Text
        'SQL寫入
        SQL_資料庫管理系統.SQL_簽名檔管理_簽名檔入系統()
        '------------------------------------------------------------------------
        '載入圖片
        SQL_資料庫管理系統.SQL_簽名檔管理_取得簽名檔圖檔()
        ' After the insert, the image query runs again and the grid is reloaded so the new entry
        ' appears.
        While (dr.Read())
            Dim img As Byte() = New Byte(-1) {}
            Dim mstream As System.IO.MemoryStream
            img = CType(dr.Item("簽名檔圖片"), Byte())
            mstream = New System.IO.MemoryStream(img)
            Dim oldImage As Image = Me.PictureBox1.Image
            Me.PictureBox1.Image = Image.FromStream(mstream)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End While
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        '------------------------------------------------------------------------
        Set_清單()

        ' The entry fields are cleared after the list refresh, ready for the next file.
        Me.圖檔編號_tb.Text = "" '圖檔編碼
        Me.TextBox4.Text = "" '檔案名稱
    End Sub
    '刪除簽名檔
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 刪除簽名檔_bt.Click
        ' With no number shown there is nothing to delete.
        If 圖檔編號_tb.Text = "" Then
            Exit Sub
        End If
        Dim MS1 As MsgBoxResult
        If 全域變數.系統語言 = "繁體中文" Then
            MS1 = MsgBox("確定要刪除該筆資料?", vbOKCancel)
        Else
            MS1 = MsgBox("Anda yakin ingin menghapus data ini?", vbOKCancel)
        End If
        ' Only OK deletes and refreshes the grid. Cancel leaves everything unchanged.
        If MS1 = MsgBoxResult.Ok Then
            SQL_資料庫管理系統.SQL_簽名檔管理_刪除簽名檔()
            Set_清單()
            Me.圖檔編號_tb.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Switches between the two languages and reloads the labels and grid. The holder combo is not
    ''' reloaded.
    ''' </summary>
    Private Sub 語轉扭_bt_Click(sender As Object, e As EventArgs) Handles 語轉扭_bt.Click
        If 全域變數.系統語言 = "繁體中文" Then
            全域變數.系統語言 = "Ind"
        Else
            全域變數.系統語言 = "繁體中文"
        End If
        全域變數.介面 = "H711"
        載入系統語言()
        Set_清單()
    End Sub

    Private Sub 選擇檔案_bt_Click(sender As Object, e As EventArgs) Handles 選擇檔案_bt.Click
        Dim selectFile As New OpenFileDialog()
        selectFile.Filter = "Image Files|*.jpg;*.png|All Files|*.*"

        selectFile.FilterIndex = 0

        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        selectFile.RestoreDirectory = True
        If 全域變數.系統語言 = "繁體中文" Then
            selectFile.Title = "選擇檔案"
        Else
            selectFile.Title = "Pilih file"
        End If

        If (selectFile.ShowDialog() = DialogResult.OK) Then
            ' Only the chosen path is kept. The add handler passes it on through 全域變數.PA49.
            TextBox4.Text = selectFile.FileName
        End If
    End Sub
    Private Sub 選擇檔案_bt_MouseEnter(sender As Object, e As EventArgs) Handles 選擇檔案_bt.MouseEnter
        ' The tooltip texts stay in Chinese whatever language is selected.
        ToolTip1.SetToolTip(選擇檔案_bt, "選擇檔案")
    End Sub
    Private Sub 簽名檔入系統_bt_MouseEnter(sender As Object, e As EventArgs) Handles 簽名檔入系統_bt.MouseEnter
        ToolTip1.SetToolTip(簽名檔入系統_bt, "簽名檔入系統")
    End Sub
    Private Sub 刪除簽名檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除簽名檔_bt.MouseEnter
        ToolTip1.SetToolTip(刪除簽名檔_bt, "刪除簽名檔")
    End Sub
End Class
End Namespace
