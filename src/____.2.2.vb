' Loads personal lamp-position records into a grid when the form opens. Double-clicking a data row
' sends that row's position and gender to 燈位基本資料 and closes the form. Loading depends on
' SQL_業務管理系統.SQL_個人燈位查詢 preparing the shared adapter da before da.Fill runs.
Namespace RALSATEC
Public Class 查看燈位
    ''' <summary>
    ''' The DataSet is kept for the form's lifetime and is cleared before each refill, so repeated
    ''' loads do not pile up rows.
    ''' </summary>
    Private ReadOnly ds As New DataSet()
    Private Sub 查看燈位_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_清單()
    End Sub
    Private Sub Set_清單()
        人員表_dgv.DataSource = Nothing        '清空表單
        ds.Clear()
        人員表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人員表_dgv.ColumnHeadersHeight = 25    'ColumnHeadersHeight設定直行標題文字高度
        人員表_dgv.AllowUserToAddRows = False  '使用者悔否增加欄位
        人員表_dgv.RowTemplate.Height = 30     '欄高
        Call SQL_業務管理系統.SQL_個人燈位查詢()
        '-----
        da.Fill(ds)  '這時資料表才會有資料
        '-----
        人員表_dgv.DataSource = ds.Tables(0)

        人員表_dgv.Columns(1).ReadOnly = True
        人員表_dgv.Columns(2).ReadOnly = True
        人員表_dgv.Columns(3).Visible = False
        人員表_dgv.Columns(4).ReadOnly = True
        人員表_dgv.Columns(0).Visible = False
        人員表_dgv.Columns(5).ReadOnly = True
        人員表_dgv.Columns(6).ReadOnly = True

        人員表_dgv.Columns(1).FillWeight = 80
        人員表_dgv.Columns(2).FillWeight = 80
        人員表_dgv.Columns(4).FillWeight = 80
        人員表_dgv.Columns(5).FillWeight = 80
        人員表_dgv.Columns(6).FillWeight = 120

        ' Each 位置 value must split on '-' into at least five parts, or indexing fails. The second
        ' part is dropped, so "A-B-C-D-E" becomes "A-C-D列-E層" in 座標.
        For i As Integer = 0 To 人員表_dgv.Rows.Count - 1
            Dim xx1 As String = CStr(人員表_dgv.Rows(i).Cells("位置").Value) '轉換資料庫的位址
            Dim xx2() As String = xx1.Split("-"c)
            人員表_dgv.Rows(i).Cells("座標").Value = xx2(0) & "-" & xx2(2) & "-" & xx2(3) & "列-" & xx2(4) & "層" '轉換資料庫的位址
        Next
    End Sub
    Private Sub 人員表_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員表_dgv.CellDoubleClick
        ' A header double-click gives row index -1 and is ignored.
        If e.RowIndex = -1 Then Exit Sub '如果標題命令列 離開 e.RowIndex >= 0
        ' Cells are read by position, so this depends on the query's column order. Columns 0 and 3
        ' are read here even though they are hidden in the grid.
        Dim 編號 As String = 人員表_dgv.Rows(e.RowIndex).Cells(0).Value.ToString
        Dim 銷售 As String = 人員表_dgv.Rows(e.RowIndex).Cells(1).Value.ToString
        Dim 客戶 As String = 人員表_dgv.Rows(e.RowIndex).Cells(2).Value.ToString
        Dim 性別 As String = 人員表_dgv.Rows(e.RowIndex).Cells(3).Value.ToString
        Dim 位置 As String = 人員表_dgv.Rows(e.RowIndex).Cells(4).Value.ToString
        Dim 出生 As String = 人員表_dgv.Rows(e.RowIndex).Cells(5).Value.ToString
        燈位基本資料.ReceiveDataFromPageC(位置, 性別)
        ' The form closes only after the selection has been handed to 燈位基本資料.
        Me.Close()  '關閉掉本視窗 ，回到原視窗
    End Sub
End Class
End Namespace
