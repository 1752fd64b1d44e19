Imports System.Data.SqlClient
Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On load, the form picks a mode from CC(104), attaches itself to RALSATEC, fills the supplier
    ''' list and company name, applies the mode to the panels, loads the print notes, and then
    ''' builds both grids. Each query step reads the shared reader dr after the SQL_ call and closes
    ''' conn afterwards.
    ''' </summary>
    Private Sub 車輛銷售管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When CC(104) is False, 車廠型態 is forced to False. Otherwise it keeps whatever value it has
        ' after the modal 線路選擇 dialog closes. The panel switch below and column 24 in Set_清單1 both
        ' depend on it.
        If CC(104) = False Then
            車廠型態 = False
        Else
            線路選擇.ShowDialog()
            線路選擇.BringToFront()
        End If
        ' The MDI parent is maximized first, and then this form joins it as a maximized child.
        RALSATEC.WindowState = FormWindowState.Maximized
        Me.MdiParent = RALSATEC
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        選擇日期_dtp.CustomFormat = "yyyy/MM/dd"
        選擇日期_dtp.Format = DateTimePickerFormat.Custom

        ' A blank first entry lets the user leave the supplier unselected.
        Call 選擇供應商_cb.Items.Add("")
        ' The list filters on PA3 and PA4, which other jobs (saving lines) leave set: all suppliers here.
        PA3 = "" : PA4 = ""
        Call SQL_物料資料庫_供應商_下拉清單()
        ' dr is read to the end before conn is closed, because closing the connection ends the
        ' reader.
        Do While dr.Read
            Call 選擇供應商_cb.Items.Add(dr("公司名"))
        Loop
        conn.Close()

        利潤率.Value = 20

        ' Only the first row is used. If no row comes back, 公司名稱 keeps its designer text.
        Call SQL_讀取公司名稱()
        If dr.Read Then
            公司名稱.Text = dr("公司名稱")
        End If
        conn.Close()

        ' 車輛買賣 mode shows Panel4 and Panel2. 保養維修 mode shows Panel6 and Panel5 and offers the
        ' unpaid-only checkbox.
        If 車廠型態 = True Then
            狀態 = "車輛買賣"
            Panel4.Visible = True
            Panel6.Visible = False
            Panel2.Visible = True
            Panel5.Visible = False
            只顯示未付款_cb.Visible = False
        Else
            狀態 = "保養維修"
            Panel4.Visible = False
            Panel6.Visible = True
            Panel2.Visible = False
            Panel5.Visible = True
            只顯示未付款_cb.Visible = True
        End If

        ' A NULL print-note column becomes an empty string rather than the text of DBNull.
        Call SQL_車輛銷售管理_讀取列印資訊()
        If dr.Read Then
            註解1_tb.Text = If(IsDBNull(dr("列印1")) = False, dr("列印1").ToString, "")
            註解2_tb.Text = If(IsDBNull(dr("列印2")) = False, dr("列印2").ToString, "")
            註解3_tb.Text = If(IsDBNull(dr("列印3")) = False, dr("列印3").ToString, "")
            註解4_tb.Text = If(IsDBNull(dr("列印4")) = False, dr("列印4").ToString, "")
        End If

        確認新增_bt.Enabled = False
        ' Both grids are built last, because they depend on 車廠型態 and on the checkbox states set
        ' above.
        Call Set_清單1()
        Call Set_清單2()
    End Sub
    ''' <summary>
    ''' The grid is detached and ds1 is emptied before refilling, because DataAdapter.Fill appends
    ''' rows to an existing table. Without this, every refresh would duplicate the list.
    ''' </summary>
    Private Sub Set_清單1()
        控制表_dgv.DataSource = Nothing
        ds1.Clear()
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '可更改欄位高度
        控制表_dgv.ColumnHeadersHeight = 25  '欄頭高度
        控制表_dgv.AllowUserToAddRows = False  '不顯示最後新增列
        控制表_dgv.RowTemplate.Height = 30  '資料行高度
        ' The connection is opened here only if it is closed, and it is closed again once the fill
        ' is done.
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

        ' PA55 must be assigned before the query call. When the box is checked, it holds the
        ' condition 買入進價 = 0. When unchecked, it is empty, so no extra condition is added.
        If 只顯示未付款_cb.Checked = True Then
            PA55 = " AND 買入進價 = 0"
        Else
            PA55 = ""
        End If

        Call SQL_車輛銷售管理_控制表清單()
        da.Fill(ds1)
        控制表_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        控制表_dgv.Columns(5).FillWeight = 60  '車型名儘量大
        控制表_dgv.Columns(7).FillWeight = 40  '顏色名儘量大
        ' Column 24 stays visible, and narrow, only in 車輛買賣 mode.
        If 車廠型態 = True Then
            控制表_dgv.Columns(24).FillWeight = 20
        Else
            控制表_dgv.Columns(24).Visible = False
        End If

        Dim font As New Font("微軟正黑體", 9)
        控制表_dgv.RowsDefaultCellStyle.Font = font
        控制表_dgv.Columns(1).Visible = False  '隱藏右方管庫存控制用欄位
        控制表_dgv.Columns(2).Visible = False  '隱藏右方管庫存控制用欄位
        控制表_dgv.Columns(3).Visible = False  '隱藏右方管庫存控制用欄位
        控制表_dgv.Columns(4).Visible = False   '隱藏右方管庫存控制用欄位
        控制表_dgv.Columns(6).Visible = False  '型號英數字部分'
        控制表_dgv.Columns(0).Visible = False  '隱藏流水號欄位
        控制表_dgv.Columns(8).Visible = False  '隱藏年(後)欄位
        控制表_dgv.Columns(9).Visible = False  '隱藏排氣量(後)欄位
        控制表_dgv.Columns(10).Visible = False  '隱藏備註(後)欄位
        控制表_dgv.Columns(11).Visible = False  '隱藏底盤號碼(後)欄位
        控制表_dgv.Columns(12).Visible = False  '隱藏引擎號碼(後)欄位
        控制表_dgv.Columns(13).Visible = False  '隱藏年(前)欄位
        控制表_dgv.Columns(14).Visible = False  '隱藏排氣量(前)欄位
        控制表_dgv.Columns(15).Visible = False  '隱藏備註(前)欄位
        控制表_dgv.Columns(16).Visible = False  '隱藏底盤號碼(前)欄位
        控制表_dgv.Columns(17).Visible = False  '隱藏引擎號碼(前)欄位
        控制表_dgv.Columns(18).Visible = False   '隱藏買入進價欄位
        控制表_dgv.Columns(19).Visible = False  '隱藏賣出售價欄位
        控制表_dgv.Columns(20).Visible = False  '隱藏買入總成本欄位
        控制表_dgv.Columns(21).Visible = False  '隱藏最後修改日期欄位
        控制表_dgv.Columns(22).Visible = False   '隱藏買入日欄位
        控制表_dgv.Columns(23).Visible = False  '隱藏賣出日欄位
        控制表_dgv.Columns(25).Visible = False  '隱藏現況購買客戶
        控制表_dgv.Columns(26).Visible = False  '隱藏最終訂單編號

        ' Because AllowUserToAddRows is False, Rows.Count has no placeholder row, so every row
        ' visited here is data. A NULL price or cost is shown as 0.
        Dim i As Integer = 0
        For i = 0 To 控制表_dgv.Rows.Count - 1  '修正買入進價、賣出售價、買入總成本若為NULL,轉為顯示0
            If DBNull.Value.Equals(控制表_dgv.Rows(i).Cells("買入進價").Value) = True Then
                控制表_dgv.Rows(i).Cells("買入進價").Value = 0
            End If
            If DBNull.Value.Equals(控制表_dgv.Rows(i).Cells("賣出售價").Value) = True Then
                控制表_dgv.Rows(i).Cells("賣出售價").Value = 0
            End If
            If DBNull.Value.Equals(控制表_dgv.Rows(i).Cells("買入總成本").Value) = True Then
                控制表_dgv.Rows(i).Cells("買入總成本").Value = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' This builds the material grid using the same clear, fill and bind sequence, on ds instead of
    ''' ds1.
    ''' </summary>
    Private Sub Set_清單2()
        物料_dgv.DataSource = Nothing
        ds.Clear()
        物料_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '可更改欄位高度
        物料_dgv.ColumnHeadersHeight = 25  '欄頭高度
        物料_dgv.AllowUserToAddRows = False  '不顯示最後新增列
        物料_dgv.RowTemplate.Height = 30  '資料行高度
        物料_dgv.DefaultCellStyle.Font = SystemFonts.DefaultFont
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If

        Call SQL_車輛銷售管理_物料清單()
        da.Fill(ds)
        物料_dgv.DataSource = ds.Tables(0)
        conn.Close()
        Dim font As New Font("微軟正黑體", 9)
        物料_dgv.RowsDefaultCellStyle.Font = font
        物料_dgv.Columns(1).FillWeight = 55
        物料_dgv.Columns(3).FillWeight = 30
        物料_dgv.Columns(0).Visible = False  '隱藏流水號欄位
        物料_dgv.Columns(2).FillWeight = 15
        物料_dgv.Columns(4).Visible = False
        ' Column 5 is shown only when 顯示成本_cb is checked. For example, 1234.5 displays as 1,234.5
        ' and 1234 as 1,234, with at most two decimals.
        If 顯示成本_cb.Checked = True Then
            物料_dgv.Columns(5).FillWeight = 30
            物料_dgv.Columns(5).DefaultCellStyle.Format = "#,##0.##"  '讓數字整理好看一點.
            物料_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            物料_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Else
            物料_dgv.Columns(5).Visible = False
        End If
    End Sub

End Class
End Namespace
