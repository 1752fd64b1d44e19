' Shows company details and a list of operating-cost vouchers in a grid inside an MDI parent. On
' load it fills the company fields from a data reader, selects the approved-voucher radio button,
' then builds the list. Set_清單1 picks one of two queries from the radio states, fills the shared
' dataset and hides every column except 0 and 7. A button toggles the grid between narrow and
' wide.
Namespace RALSATEC
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    Private Sub 公函_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        SQL_讀取公司資料()
        ' Only the first row is read; with no row the text boxes keep their designer values.
        If dr.Read = True Then
            公司名稱.Text = dr("公司名稱")
            地址.Text = dr("地址")
            電話.Text = dr("電話")
            傳真.Text = dr("傳真")
            簡稱.Text = dr("簡稱")
        End If
        ' Closed whether or not a row was found.
        conn.close()

        已核准的營運成本收支單_rb.Checked = True
        作廢的營運成本收支單_rb.Checked = False
        ' Runs after the radio states are set, because Set_清單1 picks its query from them.
        Call Set_清單1()

        刪除_bt.Enabled = False
        儲存_bt.Enabled = False
        作廢_bt.Enabled = False
        列印_bt.Enabled = False
    End Sub

    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing
        ' Clearing stops Fill from appending to the previous results.
        ds1.Clear()
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False '開啟時不會出現preocess
        控制表_dgv.RowTemplate.Height = 30     '單格高度

        If (conn.State = ConnectionState.Closed) Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

        ' If neither or both radio buttons are checked, no query routine runs and Fill uses
        ' whatever command da already holds.
        If 作廢的營運成本收支單_rb.Checked And 已核准的營運成本收支單_rb.Checked = False Then
            Call SQL_公函_控制表清單1()
        ElseIf 作廢的營運成本收支單_rb.Checked = False And 已核准的營運成本收支單_rb.Checked Then
            Call SQL_公函_控制表清單()
        End If
        da.Fill(ds1)
        控制表_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        控制表_dgv.Columns(0).FillWeight = 20
        控制表_dgv.Columns(1).Visible = False
        控制表_dgv.Columns(2).Visible = False
        控制表_dgv.Columns(3).Visible = False
        控制表_dgv.Columns(4).Visible = False
        控制表_dgv.Columns(5).Visible = False
        控制表_dgv.Columns(6).Visible = False
        控制表_dgv.Columns(8).Visible = False
        控制表_dgv.Columns(7).FillWeight = 20

        控制表_dgv.Columns(9).Visible = False
        控制表_dgv.Columns(10).Visible = False
        控制表_dgv.Columns(11).Visible = False
        控制表_dgv.Columns(12).Visible = False
        控制表_dgv.Columns(13).Visible = False
        控制表_dgv.Columns(14).Visible = False
        控制表_dgv.PerformLayout()


    End Sub

    Private Sub 縮放_tb_Click(sender As Object, e As EventArgs) Handles 縮放_tb.Click

        ' Width 200 means narrow. Widening to 620 gives column 7 weight 120 against 20, about six
        ' times column 0's share. Any other width shrinks the grid back to 200.
        If 控制表_dgv.Size.Width = 200 Then
            控制表_dgv.Size = New Size(620, 控制表_dgv.Size.Height)
            控制表_dgv.Columns(7).FillWeight = 120
            控制表_dgv.Columns(0).FillWeight = 20
        Else
            控制表_dgv.Size = New Size(200, 控制表_dgv.Size.Height)
            控制表_dgv.Columns(7).FillWeight = 20
            控制表_dgv.Columns(0).FillWeight = 20
        End If
    End Sub
End Class
End Namespace
