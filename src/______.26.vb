' A maintenance form for numbering rules: it lists years and company numbers in two grids, loads
' two rows of seven numbering labels, and edits the company name. Each add, edit or delete handler
' opens the shared connection, runs an SQL step, then executes SQL1 through a shared helper. Every
' path then reaches 式共用1, which rebinds both grids and clears PA. Messages come from 對話框, so
' 載入系統語言 must run before any handler shows one.
Option Explicit On
Namespace RALSATEC
Public Class 系統編碼規則


    ''' <summary>
    ''' Holds 13 message slots; 載入系統語言 fills indices 0 to 3 and 5 to 8, and index 4 stays Nothing.
    ''' </summary>
    Dim 對話框(12) As String

    Private Sub Set_年度清單()

        Dim ds As New DataSet
        年份_dgv.DataSource = Nothing
        ds.Clear()

        年份_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        年份_dgv.ColumnHeadersHeight = 25
        年份_dgv.AllowUserToAddRows = False
        SQL_年份()
        da.Fill(ds)
        年份_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '設定大小比
        年份_dgv.Columns(0).FillWeight = 100
    End Sub


    Private Sub Set_公司清單()

        Dim ds As New DataSet
        公司編號_dgv.DataSource = Nothing
        ds.Clear()

        公司編號_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        公司編號_dgv.ColumnHeadersHeight = 25
        公司編號_dgv.AllowUserToAddRows = False
        SQL_公司編號()
        da.Fill(ds)
        公司編號_dgv.DataSource = ds.Tables(0)
        conn.Close()
        '設定大小比
        公司編號_dgv.Columns(0).FillWeight = 100
    End Sub
    ''' <summary>
    ''' If no row is returned, the seven boxes keep their previous text; a DBNull field becomes an
    ''' empty string.
    ''' </summary>
    Private Sub Set_稱謂()
        SQL_公司稱謂()
        If dr.Read Then
            編號1_tb.Text = If(IsDBNull(dr("編號一")), "", dr("編號一").ToString)
            編號2_tb.Text = If(IsDBNull(dr("編號二")), "", dr("編號二").ToString)
            編號3_tb.Text = If(IsDBNull(dr("編號三")), "", dr("編號三").ToString)
            編號4_tb.Text = If(IsDBNull(dr("編號四")), "", dr("編號四").ToString)
            編號5_tb.Text = If(IsDBNull(dr("編號五")), "", dr("編號五").ToString)
            編號6_tb.Text = If(IsDBNull(dr("編號六")), "", dr("編號六").ToString)
            編號7_tb.Text = If(IsDBNull(dr("編號七")), "", dr("編號七").ToString)
        End If
        ' The second query fills the second row of boxes, 編號11 to 編號17, from the same seven
        ' columns.
        SQL_公司稱謂1()
        If dr.Read Then
            編號11_tb.Text = If(IsDBNull(dr("編號一")), "", dr("編號一").ToString)
            編號12_tb.Text = If(IsDBNull(dr("編號二")), "", dr("編號二").ToString)
            編號13_tb.Text = If(IsDBNull(dr("編號三")), "", dr("編號三").ToString)
            編號14_tb.Text = If(IsDBNull(dr("編號四")), "", dr("編號四").ToString)
            編號15_tb.Text = If(IsDBNull(dr("編號五")), "", dr("編號五").ToString)
            編號16_tb.Text = If(IsDBNull(dr("編號六")), "", dr("編號六").ToString)
            編號17_tb.Text = If(IsDBNull(dr("編號七")), "", dr("編號七").ToString)
        End If
    End Sub
    Private Sub 系統編碼規則_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        全域變數.介面 = "H706"
        ' Runs before the grids are filled so that every message and header text exists before any
        ' handler can use it.
        Call 載入系統語言()
        Set_年度清單()
        Set_公司清單()
        Set_稱謂()

        SQL_讀取公司名稱()
        If dr.Read Then
            公司名稱_tb.Text = CStr(dr("公司名稱"))
        End If
        ' When 全域變數.公司 is False, GroupBox1 is hidden; when it is True, the form is left as is.
        If 全域變數.公司 = True Then
        Else
            GroupBox1.Visible = False
        End If

        conn.Close()

    End Sub

    Private Sub 載入系統語言()

        表頭(163) = "年份"                          '163

        對話框(0) = "新增完成!!"
        對話框(1) = "刪除完成!!"
        對話框(2) = "存檔完成!!"
        對話框(3) = "輸入資料有誤!!"
        對話框(5) = "沒有輸入修改內容!!"
        對話框(6) = "確定要刪除該筆資料?"
        對話框(7) = "請輸入要修改的內容!!"
        對話框(8) = "資料重複，請重新輸入或檢查!!"

    End Sub

    Private Sub 公司新增_bt_Click(sender As Object, e As EventArgs) Handles 公司新增_bt.Click

        ' Empty input shows 對話框(3) and jumps to the label, so the grids are still refreshed.
        If 公司編號_tb.Text = "" Then

            MGB(對話框(3), 1)
            GoTo 程式結尾

        End If

        式共用3()

        SQL_公司新增查詢()

        CmdSet_For_dr()

        ' A row returned by the lookup means the value already exists, so 對話框(8) is shown and
        ' nothing is inserted.
        If dr.Read Then

            MGB(對話框(8), 1)
            conn.Close()
            dr.Close()

        Else

            式共用2()

            SQL_公司新增()

            SET_新增按鈕程式共用2()

        End If

程式結尾:

        式共用1()

    End Sub

    Private Sub 公司修改_bt_Click(sender As Object, e As EventArgs) Handles 公司修改_bt.Click

        If 公司編號_tb.Text = "" Then

            MGB(對話框(3), 1)
            GoTo 程式結尾
        End If

        ' The reply typed into the prompt comes back in 訊息回應; an empty reply cancels with 對話框(5).
        INB(對話框(7), "")

        PA = 訊息回應


        If PA = "" Then

            MGB(對話框(5), 1)
            GoTo 程式結尾

        End If

        式共用3()

        SQL_公司修改()

        SET_修改按鈕程式共用1()

程式結尾:

        式共用1()

    End Sub

    Private Sub 公司刪除_bt_Click(sender As Object, e As EventArgs) Handles 公司刪除_bt.Click

        ' No empty check here; the delete only runs after the confirmation in SET_刪除按鈕程式共用1.
        SQL_公司刪除()

        SET_刪除按鈕程式共用1()

    End Sub

    Private Sub 公司編號_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 公司編號_dgv.CellClick
        ' RowIndex -1 is the header row, so header clicks are ignored.
        If e.RowIndex = -1 Then Exit Sub
        公司編號_tb.Text = 公司編號_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub

    Private Sub 年份新增_bt_Click(sender As Object, e As EventArgs) Handles 年份新增_bt.Click
        If 年份_tb.Text = "" Then

            MGB(對話框(3), 1)
            GoTo 程式結尾

        End If

        式共用3()

        SQL_年份新增查詢()

        CmdSet_For_dr()

        If dr.Read Then

            MGB(對話框(8), 1)
            conn.Close()
            dr.Close()

        Else

            式共用2()

            SQL_年份新增()

            SET_新增按鈕程式共用2()

        End If

程式結尾:

        式共用1()
    End Sub

    Private Sub 年份修改_bt_Click(sender As Object, e As EventArgs) Handles 年份修改_bt.Click
        If 年份_tb.Text = "" Then

            MGB(對話框(3), 1)
            GoTo 程式結尾
        End If

        INB(對話框(7), "")

        PA = 訊息回應


        If PA = "" Then

            MGB(對話框(5), 1)
            GoTo 程式結尾

        End If

        式共用3()

        SQL_年份修改()

        SET_修改按鈕程式共用1()

程式結尾:

        式共用1()
    End Sub

    Private Sub 年份刪除_bt_Click(sender As Object, e As EventArgs) Handles 年份刪除_bt.Click
        SQL_年份刪除()

        SET_刪除按鈕程式共用1()
    End Sub

    Private Sub 年份_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 年份_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        年份_tb.Text = 年份_dgv.Item(0, e.RowIndex).Value.ToString
    End Sub

    ''' <summary>
    ''' Binds cmd to conn before running SQL1, then closes both the connection and the reader left
    ''' from the duplicate check.
    ''' </summary>
    Private Sub SET_新增按鈕程式共用2()

        cmd.Connection = conn
        cmd.CommandText = SQL1
        cmd.ExecuteNonQuery()

        MGB(對話框(0), 1)
        conn.Close()
        dr.Close()

    End Sub

    ''' <summary>
    ''' Runs SQL1 on whatever connection cmd already has, so the caller must have opened conn first
    ''' through 式共用3.
    ''' </summary>
    Private Sub SET_修改按鈕程式共用1()

        cmd.CommandText = SQL1
        cmd.ExecuteNonQuery()

        MGB(對話框(2), 1)
        conn.Close()

    End Sub

    Private Sub SET_刪除按鈕程式共用1()
        cmd.CommandText = SQL1
        cmd.Connection = conn
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        ' Mode 2 asks for confirmation; the statement runs only when 訊息回應 is exactly "YES".
        MGB(對話框(6), 2)
        If 訊息回應 = "YES" Then
            cmd.ExecuteNonQuery()
            cmd.ExecuteNonQuery()
            MGB(對話框(1), 1)
        End If
        conn.Close()
        式共用1()
    End Sub

    ''' <summary>
    ''' Called at the end of every add, edit and delete path so both grids reflect the database, and
    ''' PA is reset for the next edit.
    ''' </summary>
    Private Sub 式共用1()

        Set_年度清單()
        Set_公司清單()
        PA = ""

    End Sub

    Private Sub 式共用2()
        conn.Close()
        dr.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

    End Sub

    Private Sub 式共用3()
        ' Opening only when closed avoids an error from opening a connection that is already open.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

    End Sub

    Private Sub 公司名稱修改_tb_Click(sender As Object, e As EventArgs) Handles 公司名稱修改_tb.Click
        If 公司名稱_tb.Text = "" Then
            MsgBox("未輸入公司名稱")
        Else
            SQL_修改公司名稱()
            MsgBox("修改完成")
        End If

    End Sub

    ''' <summary>
    ''' Updates the first label row when the lookup returns a row, otherwise inserts it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SQL_公司稱謂()
        If dr.Read Then
            SQL_修改公司稱謂()
            MsgBox("儲存成功!!")
        Else
            SQL_新增公司稱謂()
            MsgBox("新增成功!!")
        End If

    End Sub

    ''' <summary>
    ''' Same update-or-insert choice for the second label row.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SQL_公司稱謂1()
        If dr.Read Then
            SQL_修改公司稱謂1()
            MsgBox("儲存成功!!")
        Else
            SQL_新增公司稱謂1()
            MsgBox("新增成功!!")
        End If

    End Sub
End Class
End Namespace
