' Lists the computers bound to the system in a grid, reads the local machine's MAC address and
' first disk's size, serial number and model through WMI, and adds or deletes bindings in the
' database. Database work goes through SQL_資料庫管理系統 calls that prepare the shared da, dr and conn
' objects, so each call must come before those objects are read, and conn is closed afterwards.
' Clicking a grid row copies that binding's values into the same text boxes the WMI button fills.
' Adding and deleting both end by reloading the grid.
Imports System.Management

Namespace RALSATEC
Public Class 系統對應電腦註冊
    Dim ds As New DataSet

    Private Sub Set_使用者清單()
        註冊表_dgv.DataSource = Nothing
        ' Clearing the DataSet first keeps Fill from appending the new rows to the previous load's
        ' rows.
        ds.Clear()

        註冊表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

        註冊表_dgv.ColumnHeadersHeight = 25   '調整標題高度

        註冊表_dgv.AllowUserToAddRows = False

        註冊表_dgv.RowTemplate.Height = 35  '調整資料列高度

        ' This call must run first, because it prepares the shared adapter that Fill reads.
        SQL_資料庫管理系統.SQL_系統綁定電腦資訊表()

        da.Fill(ds)
        註冊表_dgv.DataSource = ds.Tables(0)

        conn.Close()

        註冊表_dgv.Columns(0).FillWeight = 325
        註冊表_dgv.Columns(1).FillWeight = 325
        註冊表_dgv.Columns(2).FillWeight = 325
        註冊表_dgv.Columns(3).FillWeight = 325
    End Sub
    Private Sub 系統對應電腦註冊_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = RALSATEC

        WindowState = FormWindowState.Maximized
        AutoScroll = True

        Set_使用者清單()

    End Sub

    Private Sub 註冊表_dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 註冊表_dgv.CellClick
        ' Clicking the header row gives a RowIndex of -1, and the handler ignores it.
        If e.RowIndex = -1 Then Exit Sub

        MAC碼_tb.Text = 註冊表_dgv.Rows(e.RowIndex).Cells("MAC碼").Value.ToString
        硬碟ID_tb.Text = 註冊表_dgv.Rows(e.RowIndex).Cells("硬碟ID").Value
        硬碟序列_tb.Text = 註冊表_dgv.Rows(e.RowIndex).Cells("硬碟序列").Value
        磁盘型態_tb.Text = 註冊表_dgv.Rows(e.RowIndex).Cells("磁盘型態").Value


    End Sub

    Private Sub 取得本地電腦訊息_bt_Click(sender As Object, e As EventArgs) Handles 取得本地電腦訊息_bt.Click
        '取MAC碼

        Dim networkSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")

        ' Each IP-enabled adapter overwrites the box, so the last one WMI returns is the one that
        ' stays.
        For Each networkObject As ManagementObject In networkSearcher.Get()
            If networkObject("IPEnabled") Then
                MAC碼_tb.Text = networkObject("MACAddress")
            End If
        Next


        '取硬碟訊息
        Dim size As String
        Dim serialnumber As String
        Dim Model As String
        Dim diskSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

        ' The first drive's size, serial number and model, as the login's binding check reads them.
        For Each diskObject As ManagementObject In diskSearcher.Get()
            size = diskObject("size")
            serialnumber = diskObject("serialnumber")
            Model = diskObject("Model")
            硬碟ID_tb.Text = size
            硬碟序列_tb.Text = serialnumber
            磁盘型態_tb.Text = Model
            Exit For
        Next

    End Sub

    Private Sub 電腦註冊_tb_Click(sender As Object, e As EventArgs) Handles 電腦註冊_tb.Click
        SQL_資料庫管理系統.SQL_系統綁定電腦註冊()

        ' dr comes from the lookup above, and any row means this machine is already bound.
        If dr.Read() Then
            '該電腦以綁定過
            conn.Close()
            ' Only the exact value 繁體中文 shows Chinese text; any other language setting shows the
            ' Indonesian message.
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("該電腦以綁定過!!")
            Else
                MsgBox("Komputer terikat untuk!!")
            End If

        Else

            ' The insert runs only when the lookup found no row, and the grid then reloads to show
            ' the new binding.
            SQL_資料庫管理系統.SQL_系統綁定電腦註冊_新增()

            conn.Close()
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("新增完成")
            Else
                MsgBox("Tambahkan selesai")
            End If


            Set_使用者清單()

        End If


    End Sub

    Private Sub 註冊刪除_bt_Click(sender As Object, e As EventArgs) Handles 註冊刪除_bt.Click
        Dim result_1 As MsgBoxResult
        '執行動作
        Dim 確認刪除 As String

        If 全域變數.系統語言 = "繁體中文" Then
            確認刪除 = "確定要刪除該筆資料?"
        Else
            確認刪除 = "Apakah Anda yakin ingin menghapus data ini?"
        End If

        ' The delete runs only on OK; Cancel skips it.
        result_1 = MsgBox(確認刪除, MsgBoxStyle.OkCancel)
        If result_1 = vbOK Then
            '確認清除
            SQL_資料庫管理系統.SQL_系統綁定電腦註冊_刪除()

            conn.Close()
            If 全域變數.系統語言 = "繁體中文" Then
                MsgBox("刪除完成!!")
            Else
                MsgBox("Hapus selesai!!")
            End If

        End If

        ' This close also runs on the Cancel path, and the grid reloads either way.
        conn.Close()

        Set_使用者清單()
    End Sub
End Class
End Namespace
