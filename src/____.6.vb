Namespace RALSATEC
Public Class 連動模組
    ''' <summary>
    ''' Reused on every reload; its rows are cleared before each fill, so the grid's data source is
    ''' always Tables(0) of this one DataSet.
    ''' </summary>
    Dim ds As New DataSet
    Private Sub 連動模組_Load(sender As Object, e As EventArgs) Handles Me.Load

        Set_清單() '查詢管理清單
        買入車主名稱_tb.Text = ""
        流水號_tb.Text = ""
        買入車主電話_tb.Text = ""
        買入車主地址_tb.Text = ""
        車號_tb.Text = ""
        群組編號_tb.Text = ""
        ' 廟 switches the form between two layouts: when True it shows the group number and the add
        ' button and hides the car number and the modify button, otherwise the reverse.
        If 廟 = True Then
            Label7.Text = "信徒名稱"
            車號_tb.Visible = False
            label.Visible = False
            群組編號_tb.Visible = True
            Label1.Visible = True
            修改_bt.Visible = False
            加入_bt.Visible = True
        Else
            Label7.Text = "客戶名稱"
            車號_tb.Visible = True
            label.Visible = True
            群組編號_tb.Visible = False
            Label1.Visible = False
            修改_bt.Visible = True
            加入_bt.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Stays empty unless SetCallingPage is called before the user double-clicks; the double-click
    ''' handler uses it to choose where to send the selected row.
    ''' </summary>
    Private CallingPage As String ' 用于存储发送请求的页面名称

    ' 设置 CallingPage 的方法
    Public Sub SetCallingPage(pageName As String)
        CallingPage = pageName
    End Sub

    Private Sub Set_清單()
        人員表_dgv.DataSource = Nothing ' 先重置绑定数据
        ds.Clear()
        '--------------------------------
        人員表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '調整表頭
        人員表_dgv.ColumnHeadersHeight = 25
        人員表_dgv.AllowUserToAddRows = False '最後不留白
        人員表_dgv.RowTemplate.Height = 30  '行距寬
        Call SQL_業務管理系統.SQL_連動模組_人員清單()
        da.Fill(ds)
        人員表_dgv.DataSource = ds.Tables(0)
        人員表_dgv.Columns(2).FillWeight = 150 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
        人員表_dgv.Columns(3).FillWeight = 150 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
        人員表_dgv.Columns(4).FillWeight = 350 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
        人員表_dgv.Columns(5).FillWeight = 150 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
        人員表_dgv.Columns(0).Visible = False
        人員表_dgv.Columns(8).Visible = False

        ' The column layout follows the same 廟 switch as Load: car number column 5 is hidden in
        ' one mode, and columns 1, 6 and 7 are hidden in the other.
        If 廟 Then
            人員表_dgv.Columns(5).Visible = False '停車車号
            人員表_dgv.Columns(1).FillWeight = 150 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
            人員表_dgv.Columns(6).FillWeight = 50 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
            人員表_dgv.Columns(7).FillWeight = 50 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
        Else
            人員表_dgv.Columns(5).FillWeight = 150 'margin(如果是0 以欄位最大字元數為化 如果 寫數字ˊ以寫的數字為主 )
            人員表_dgv.Columns(1).Visible = False
            人員表_dgv.Columns(6).Visible = False
            人員表_dgv.Columns(7).Visible = False

        End If

    End Sub

    Private Sub 人員表_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員表_dgv.CellDoubleClick
        ' A RowIndex of -1 means the header row was clicked, so nothing is read.
        If e.RowIndex = -1 Then
            Exit Sub ' 使用者點到的列是標題，不是內容
        Else
            ' The row needs at least nine columns, indexes 0 to 8. Database nulls arrive as
            ' DBNull, whose ToString gives an empty string.
            Dim Customer As String = 人員表_dgv.Rows(e.RowIndex).Cells(2).Value.ToString
            Dim CustomerPhone As String = 人員表_dgv.Rows(e.RowIndex).Cells(3).Value.ToString
            Dim CustomerAddress As String = 人員表_dgv.Rows(e.RowIndex).Cells(4).Value.ToString
            Dim CustomerCar As String = 人員表_dgv.Rows(e.RowIndex).Cells(5).Value.ToString
            Dim 客戶編號 As String = 人員表_dgv.Rows(e.RowIndex).Cells(1).Value.ToString
            Dim 車主名稱 As String = 人員表_dgv.Rows(e.RowIndex).Cells(6).Value.ToString
            Dim 身分證 As String = 人員表_dgv.Rows(e.RowIndex).Cells(7).Value.ToString
            Dim 車主資料編號 As String = 人員表_dgv.Rows(e.RowIndex).Cells(8).Value.ToString
            ' 获取调用页面的名称
            Dim callingPageName = Me.CallingPage
            ' Each caller receives a different subset of the row. If CallingPage matches no case,
            ' nothing is passed on, but the form still closes.
            Select Case callingPageName
                Case "車輛銷售管理"
                    車輛銷售管理.ReceiveDataFromPageB(Customer, CustomerPhone, CustomerAddress, CustomerCar, 車主資料編號) ' 将数据传回
                Case "點燈系統"
                    點燈系統.ReceiveDataFromPageB(Customer, CustomerPhone, CustomerAddress, 客戶編號)
                Case "信眾燈位編輯"
                    信眾燈位編輯.ReceiveDataFromPageB(Customer, 車主名稱, 身分證, 客戶編號)
                Case "燈位基本資料"
                    ' This caller gets the values through the shared PA10 and PA11 instead of a
                    ' ReceiveDataFromPageB call.
                    PA10 = 客戶編號
                    PA11 = Customer
            End Select
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the text boxes, including hidden column 0 into 流水號_tb, so the
    ''' selection can be viewed or edited there.
    ''' </summary>
    Private Sub 人員表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人員表_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub ' 使用者點到的列是標題，不是內容
        Else
            買入車主名稱_tb.Text = 人員表_dgv.Item(2, e.RowIndex).Value.ToString
            流水號_tb.Text = 人員表_dgv.Item(0, e.RowIndex).Value.ToString
            買入車主電話_tb.Text = 人員表_dgv.Item(3, e.RowIndex).Value.ToString
            買入車主地址_tb.Text = 人員表_dgv.Item(4, e.RowIndex).Value.ToString
            車號_tb.Text = 人員表_dgv.Item(5, e.RowIndex).Value.ToString
            群組編號_tb.Text = 人員表_dgv.Item(1, e.RowIndex).Value.ToString
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click

        Call CHB("請輸入要查詢的客戶資料。", "")
        ' PA57 holds the prompt's reply only while Set_清單 runs and is emptied right after, so
        ' later reloads run with it empty.
        PA57 = 訊息回應
        Set_清單() '查詢管理清單
        PA57 = ""

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        Call SQL_連動模組_修改客戶資料()
        ' The list is reloaded after the update so the grid shows the changed record.
        Call Set_清單() '查詢管理清單
    End Sub


    Private Sub 查詢_bt_MouseEnter(sender As Object, e As EventArgs) Handles 查詢_bt.MouseEnter
        ToolTip1.SetToolTip(Me.查詢_bt, "查詢")
    End Sub

    Private Sub 確認新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改_bt.MouseEnter
        ToolTip1.SetToolTip(Me.修改_bt, "修改")

    End Sub

    Private Sub 加入_bt_Click(sender As Object, e As EventArgs) Handles 加入_bt.Click
        快速加入.ShowDialog()
        快速加入.BringToFront()
    End Sub


    ''' <summary>
    ''' Lets another form start a search the same way the query button does, using the passed value
    ''' in place of the prompt's reply.
    ''' </summary>
    Public Sub ReceiveDataFromPageB(ByVal data As String)
        ' 回到A頁的搜尋功能(傳入資料來執行該頁面的功能)
        PA57 = data      ' 例如，這裡將接收到的數據設置到A頁面中
        Call Set_清單() '查詢管理清單
        PA57 = ""
    End Sub

End Class
End Namespace
