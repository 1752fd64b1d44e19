Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Namespace RALSATEC
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Although named CellContentClick, this handles CellClick, so any cell fills the edit controls
    ''' from its row. Header clicks (row -1) leave before any cell is read. The permission
    ''' checkboxes are then set from that row's CC columns.
    ''' </summary>
    Private Sub 清單_dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 清單_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        姓名_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString()
        帳號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("帳號").Value.ToString()
        密碼_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("密碼").Value.ToString()
        職稱_cb.Text = 清單_dgv.Rows(e.RowIndex).Cells("職稱").Value.ToString()
        NAS帳號_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("NAS帳號").Value.ToString()
        NAS密碼_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("NAS密碼").Value.ToString()
        ID_tb.Text = 清單_dgv.Rows(e.RowIndex).Cells("ID卡號").Value.ToString()

        ' 顯示密碼_bt is disabled only by 顯示密碼_bt_Click and re-enabled by 隱藏密碼_bt or 確認新增_bt. While it
        ' stays disabled, each selected row's password is fetched again and replaces the grid
        ' value. Only the first result is read before the connection is closed.
        If 顯示密碼_bt.Enabled = False Then
            SQL_系統使用者密碼顯示()
            If dr.Read Then 密碼_tb.Text = dr("密碼")
            conn.Close()
        End If


        ' Checkbox names are unpadded while grid columns get a leading zero below 10. For example,
        ' e1 = 7 pairs CheckBox7 with CC07, and e1 = 12 pairs CheckBox12 with CC12.
        ' Controls.Find(...)(0) throws if a numbered checkbox is absent, so 權限數量 must not exceed
        ' the checkboxes on the form.
        For e1 = 1 To 權限數量
            If e1 < 10 Then HH = "0" & e1
            If e1 >= 10 Then HH = e1
            Dim iCheckBox As CheckBox = Controls.Find("CheckBox" & e1.ToString, True)(0)
            iCheckBox.Checked = 清單_dgv.Rows(e.RowIndex).Cells("CC" & HH).Value
        Next e1
        Set_權限清單()
    End Sub
    ''' <summary>
    ''' Copies the permission set from the first row of 預設權限_dgv into the checkboxes, using the same
    ''' CC padding as the row click. The grid must hold at least one row.
    ''' </summary>
    Private Sub 指定預設權限_bt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 指定預設權限_bt.Click

        For e1 = 1 To 權限數量
            If e1 < 10 Then HH = "0" & e1
            If e1 >= 10 Then HH = e1
            Dim iCheckBox As CheckBox = Controls.Find("CheckBox" & e1.ToString, True)(0)
            iCheckBox.Checked = 預設權限_dgv.Rows(0).Cells("CC" & HH).Value
        Next e1
    End Sub


    ''' <summary>
    ''' Clears and unlocks the identity fields and sets department and title to NA. It then swaps
    ''' 新增_bt for 確認新增_bt, so an insert is confirmed once per preparation.
    ''' </summary>
    Private Sub 新增_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增_bt.Click
        姓名_tb.Enabled = True
        帳號_tb.Enabled = True
        密碼_tb.Enabled = True
        ID_tb.Enabled = True
        ID_tb.Text = ""
        姓名_tb.Text = ""
        帳號_tb.Text = ""
        密碼_tb.Text = ""
        職稱_cb.SelectedIndex = -1
        部門_cb.Text = "NA"
        職稱_cb.Text = "NA"
        新增_bt.Enabled = False
        確認新增_bt.Enabled = True
        Set_格式設定()
    End Sub

    ''' <summary>
    ''' DTP becomes the date two months ahead in yyyy/MM/dd form. AddMonths clamps a day past the
    ''' end of the target month to that month's last day.
    ''' </summary>
    Private Sub 確認新增_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 確認新增_bt.Click

        DTP = Format(Today.AddMonths(2), "yyyy/MM/dd")
        ' PA9 is emptied here. Only 修改_bt sets it to a password assignment, and only when the box
        ' holds something other than the mask.
        PA9 = ""
        ' Both SQL calls run before the single conn.Close.
        SQL_系統使用者新增()
        SQL_系統使用者修改()
        conn.Close()
        If 系統語言 = "繁體中文" Then
            MsgBox("新增完成!!")
        Else
            MsgBox("Tambahkan selesai!!")
        End If
        ' The list and grid are reloaded before the buttons are reset, so the new entry appears at
        ' once.
        Set_使用者清單()
        Set_grid()

        確認新增_bt.Enabled = False
        新增_bt.Enabled = True
        顯示密碼_bt.Enabled = True
        隱藏密碼_bt.Enabled = False
        姓名_tb.Enabled = False
        帳號_tb.Enabled = False
        密碼_tb.Enabled = False
        ID_tb.Enabled = False
    End Sub

    ''' <summary>
    ''' Only unlocks the fields and enables 修改_bt; saving happens in 修改_bt_Click.
    ''' </summary>
    Private Sub 修改1_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改1_bt.Click
        姓名_tb.Enabled = True
        帳號_tb.Enabled = True
        密碼_tb.Enabled = True
        修改_bt.Enabled = True
        ID_tb.Enabled = True
    End Sub
    Private Sub 修改_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改_bt.Click
        ' If any of name, account or password is empty, nothing is saved and the fields stay
        ' editable.
        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Then
            If 系統語言 = "繁體中文" Then
                MsgBox("輸入資料有誤!!")
            Else
                MsgBox("Informasi yang dimasukkan salah!!")
            End If
        Else
            ' The ten-asterisk text is the mask written by 隱藏密碼_bt, so a masked box leaves PA9
            ' empty. Any other text becomes an assignment with single quotes doubled; for example,
            ' ab'c gives , 密碼 = N'ab''c'.
            If 密碼_tb.Text = "**********" Then PA9 = ""
            If 密碼_tb.Text <> "**********" Then PA9 = ", 密碼 = N'" & Replace(密碼_tb.Text, "'", "''") & "'"
            SQL_系統使用者修改()
            conn.Close()
            If 系統語言 = "繁體中文" Then
                MsgBox("修改完成!!")
            Else
                MsgBox("Modifikasi selesai!!")
            End If

            姓名_tb.Enabled = False
            帳號_tb.Enabled = False
            密碼_tb.Enabled = False
            修改_bt.Enabled = False
            ID_tb.Enabled = False

        End If
        ' PA is reset and the list reloaded on both the saved path and the rejected path.
        PA = ""
        Set_使用者清單()
        Set_grid()
    End Sub

    ''' <summary>
    ''' Only OK runs the delete. On Cancel too, the text fields are cleared, CheckBox1 is unchecked
    ''' and the list is reloaded.
    ''' </summary>
    Private Sub 刪除_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除_bt.Click
        Dim str As String
        If 系統語言 = "繁體中文" Then
            str = "確定要刪除該筆資料?"
        Else
            str = "Apakah Anda yakin ingin menghapus data ini?"
        End If

        Dim xres As MsgBoxResult = MsgBox(str, MsgBoxStyle.OkCancel)
        If xres = MsgBoxResult.Ok Then
            SQL_系統使用者刪除()
            conn.Close()

            If 系統語言 = "繁體中文" Then
                MsgBox("刪除完成!!")
            Else
                MsgBox("Hapus selesai!!")
            End If
        End If
        姓名_tb.Text = ""
        帳號_tb.Text = ""
        密碼_tb.Text = ""
        ' Only CheckBox1 is reset; the other permission checkboxes keep their states.
        CheckBox1.Checked = False
        Set_使用者清單()
        Set_grid()
    End Sub

    ''' <summary>
    ''' Writes the same ten-asterisk mask that 修改_bt treats as an unchanged password.
    ''' </summary>
    Private Sub 隱藏密碼_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 隱藏密碼_bt.Click
        顯示密碼_bt.Enabled = True
        隱藏密碼_bt.Enabled = False
        密碼_tb.Text = "**********"
    End Sub

    ''' <summary>
    ''' Disabling this button is the flag the row click checks, so stored passwords keep being
    ''' fetched per row until 隱藏密碼_bt is pressed.
    ''' </summary>
    Private Sub 顯示密碼_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 顯示密碼_bt.Click
        顯示密碼_bt.Enabled = False
        隱藏密碼_bt.Enabled = True
        SQL_系統使用者密碼顯示()
        If dr.Read Then 密碼_tb.Text = dr("密碼")
        conn.Close()
    End Sub


    ''' <summary>
    ''' The keyword sits in PA for one list load and is then cleared. InputBox returns an empty
    ''' string on Cancel.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查詢_bt.Click
        PA = InputBox("請輸入要查詢的關鍵字")
        Set_使用者清單()
        PA = ""
    End Sub

    ''' <summary>
    ''' Finds the checkbox numbered 權限代號 and hands its caption and checked state to the export loop
    ''' through 權限名稱 and 權限選取. It throws if no such checkbox exists.
    ''' </summary>
    Private Sub 權限名稱取得()
        Dim iCheckBox As CheckBox = Controls.Find("CheckBox" & 權限代號.ToString, True)(0)
        權限名稱 = iCheckBox.Text
        權限選取 = iCheckBox.Checked
    End Sub

    ''' <summary>
    ''' Fills an existing Excel workbook chosen by the user. The header cells get department,
    ''' section, group, name and title, then permission rows get names and V marks.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 導出_bt.Click
        資料長度 = 0
        資料寬度 = 0
        BBNN1 = 0
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            file_name = Me.OpenFileDialog1.FileName
        Else
            Exit Sub
        End If
        ' Excel stays visible with the workbook open; nothing here saves or closes it.
        xlApp = CType(CreateObject("Excel.Application", ""), Excel.Application)
        xlApp.DisplayAlerts = True
        xlApp.Visible = True
        xlApp.Workbooks.Open(file_name)
        xlSheet = CType(xlApp.Worksheets(1), Excel.Worksheet)

        xlSheet.Activate()
        xlSheet.Cells(2, 4) = 部門_cb.Text
        xlSheet.Cells(2, 11) = 課別_cb.Text
        xlSheet.Cells(2, 18) = 組別_cb.Text
        xlSheet.Cells(3, 4) = 姓名_tb.Text
        xlSheet.Cells(3, 11) = 職稱_cb.Text

        ' Scans column A from row 5 for the exact text 總經理簽核 : including its trailing space. 資料長度
        ' ends at the row just above it, so a marker on row 40 gives 39. A marker on row 5 leaves
        ' 0, so no rows are filled, and no marker leaves 99999.
        For e2 = 5 To 99999
            If xlSheet.Cells(e2, 1).value = "總經理簽核 : " Then
                Exit For
            End If
            資料長度 = e2
        Next e2

        ' There are three side-by-side blocks at column offsets 0, 7 and 14. In each row, the
        ' first of the block's three code columns that is not zero (or empty, which compares as 0)
        ' gives the permission number. For offset 0 the codes are B, C and D, the name goes to E
        ' and V to H. Rows whose three codes are all zero or empty are left alone.
        For e1 = 1 To 3
            For e2 = 5 To 資料長度 Step 1
                If xlSheet.Cells(e2, 2 + 資料寬度).value = 0 Then
                    If xlSheet.Cells(e2, 3 + 資料寬度).value = 0 Then
                        If xlSheet.Cells(e2, 4 + 資料寬度).value = 0 Then
                        Else
                            權限代號 = xlSheet.Cells(e2, 4 + 資料寬度).value
                            權限名稱取得()
                            ' Drops the caption's last five characters, so a 12-character caption
                            ' keeps 7. Captions need at least five characters or Left throws.
                            BBNN1 = 權限名稱.Length.ToString  '取得權限總長度
                            權限名稱 = Microsoft.VisualBasic.Strings.Left(權限名稱, BBNN1 - 5)
                            xlSheet.Cells(e2, 5 + 資料寬度) = 權限名稱
                            If 權限選取 Then xlSheet.Cells(e2, 8 + 資料寬度) = "V"
                        End If
                    Else
                        權限代號 = xlSheet.Cells(e2, 3 + 資料寬度).value
                        權限名稱取得()
                        BBNN1 = 權限名稱.Length.ToString  '取得權限總長度
                        權限名稱 = Microsoft.VisualBasic.Strings.Left(權限名稱, BBNN1 - 5)
                        xlSheet.Cells(e2, 5 + 資料寬度) = 權限名稱
                        If 權限選取 Then xlSheet.Cells(e2, 8 + 資料寬度) = "V"
                    End If
                Else
                    權限代號 = xlSheet.Cells(e2, 2 + 資料寬度).value
                    權限名稱取得()
                    BBNN1 = 權限名稱.Length.ToString  '取得權限總長度
                    權限名稱 = Microsoft.VisualBasic.Strings.Left(權限名稱, BBNN1 - 5)
                    xlSheet.Cells(e2, 5 + 資料寬度) = 權限名稱
                    If 權限選取 Then xlSheet.Cells(e2, 8 + 資料寬度) = "V"
                End If
            Next e2
            資料寬度 += 7
        Next e1
        xlApp.Visible = True

        If 系統語言 = "繁體中文" Then
            MsgBox("資料導出完成!!")
        Else
            MsgBox("Ekspor data selesai!!")
        End If

    End Sub
    ''' <summary>
    ''' Click handlers make the three spacing boxes act as one choice. Each saves through its
    ''' numbered MyModule1 routine, then reloads the list.
    ''' </summary>
    Private Sub 小間距1_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 小間距1_ch.Click
        小間距1_ch.Checked = True
        中間距1_ch.Checked = False
        大間距1_ch.Checked = False
        SQL_Module.MyModule1.間距設定存檔_1()
        Set_使用者清單()
    End Sub

    Private Sub 中間距1_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 中間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = True
        大間距1_ch.Checked = False
        SQL_Module.MyModule1.間距設定存檔_2()
        Set_使用者清單()
    End Sub

    Private Sub 大間距1_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 大間距1_ch.Click
        小間距1_ch.Checked = False
        中間距1_ch.Checked = False
        大間距1_ch.Checked = True
        SQL_Module.MyModule1.間距設定存檔_3()
        Set_使用者清單()
    End Sub

    ''' <summary>
    ''' Tooltips are set on every mouse enter, with fixed Chinese text whatever 系統語言 holds.
    ''' </summary>
    Private Sub 顯示密碼_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 顯示密碼_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.顯示密碼_bt, "顯示密碼")
    End Sub

    Private Sub 隱藏密碼_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 隱藏密碼_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.隱藏密碼_bt, "隱藏密碼")
    End Sub

    Private Sub 導出_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 導出_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.導出_bt, "列印成EXCEL")
    End Sub
    Private Sub 修改1_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修改1_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.修改1_bt, "修改")
    End Sub

    Private Sub 指定預設權限_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 指定預設權限_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.指定預設權限_bt, "指定預設權限")
    End Sub

    Private Sub 查詢_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 查詢_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.查詢_bt, "查詢")
    End Sub

    Private Sub 新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 新增_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.新增_bt, "新增準備")
    End Sub
    Private Sub 確認新增_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 確認新增_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.確認新增_bt, "確認新增")
    End Sub
    Private Sub 修改_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修改_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.修改_bt, "修改存檔")
    End Sub
    Private Sub 刪除_bt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 刪除_bt.MouseEnter
        Me.ToolTip1.SetToolTip(Me.刪除_bt, "刪除")
    End Sub
End Class
End Namespace
