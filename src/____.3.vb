' A form that adds up to five customers under one group code in a single step. On load it fills
' the group combo from the shared reader `dr` and gathers the five rows of input controls into
' parallel arrays. On click it settles the group code, either generating the next GR code or
' checking a typed one. It then inserts each row that has a name through the shared `PA30`–`PA36`
' fields, passes the code to `連動模組` and closes. Every query is followed by reading `dr` and
' closing `conn` before the next query runs.
Namespace RALSATEC
Public Class 快速加入
    ''' <summary>
    ''' Index i of `con`, `phones`, `addresses`, `genders` and `zodiacs` holds the controls of the
    ''' same form row, so all five arrays must stay the same length and order.
    ''' </summary>
    Dim con(), phones(), addresses() As TextBox
    Dim genders(), zodiacs() As ComboBox
    Private Sub 快速加入_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        類別管理_cb_下拉表單資料載入()
        con = {客戶名稱1_tb, 客戶名稱2_tb, 客戶名稱3_tb, 客戶名稱4_tb, 客戶名稱5_tb}
        phones = {電話1_tb, 電話2_tb, 電話3_tb, 電話4_tb, 電話5_tb}
        addresses = {地址1_tb, 地址2_tb, 地址3_tb, 地址4_tb, 地址5_tb}
        genders = {性別1_cb, 性別2_cb, 性別3_cb, 性別4_cb, 性別5_cb}
        zodiacs = {生肖1_cb, 生肖2_cb, 生肖3_cb, 生肖4_cb, 生肖5_cb}
        For i = 0 To con.Length - 1
            con(i).Text = ""
            phones(i).Text = ""
            addresses(i).Text = ""
            ' Index 0 needs each combo box to hold at least one item already.
            genders(i).SelectedIndex = 0
            zodiacs(i).SelectedIndex = 0
        Next
    End Sub

    Private Sub 類別管理_cb_下拉表單資料載入()
        SQL_業務管理系統.SQL_客戶資料表簡稱_下拉清單()
        客戶簡稱_cb.Items.Clear()
        客戶簡稱_cb.Items.Add("")
        Do While dr.Read
            客戶簡稱_cb.Items.Add(dr("簡稱"))
        Loop
        conn.Close()
        客戶簡稱_cb.SelectedIndex = 0
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        Dim n As Integer
        ' At least one of the five name boxes must be filled, or nothing is saved.
        If 客戶名稱1_tb.Text = "" And 客戶名稱2_tb.Text = "" And
        客戶名稱3_tb.Text = "" And 客戶名稱4_tb.Text = "" And
        客戶名稱5_tb.Text = "" Then
            MsgBox("未填入人員!!")
            Exit Sub
        End If
        If 客戶簡稱_cb.Text = "" Then
            Call SQL_業務管理系統.SQL_客戶資料表_最後一筆資料1()
            If dr.Read Then
                客戶簡稱_cb.Text = dr("簡稱").ToString
            Else
                客戶簡稱_cb.Text = "GR000000"
            End If
            conn.Close()
            ' The last six characters of the latest code are parsed and incremented, e.g.
            ' "GR000041" gives 42, which the branches below pad to "GR000042".
            n = Double.Parse(Strings.Right(客戶簡稱_cb.Text, 6)) + 1

            If n < 10 Then
                客戶簡稱_cb.Text = "GR00000" & n
            ElseIf n > 9 And n < 100 Then
                客戶簡稱_cb.Text = "GR0000" & n
            ElseIf n > 99 And n < 1000 Then
                客戶簡稱_cb.Text = "GR000" & n
            ElseIf n > 999 And n < 10000 Then
                客戶簡稱_cb.Text = "GR00" & n
            ElseIf n > 9999 And n < 100000 Then
                客戶簡稱_cb.Text = "GR0" & n
            ElseIf n > 99999 And n < 1000000 Then
                客戶簡稱_cb.Text = "GR" & n
            End If
        Else
            ' A typed code starting with "GR" is accepted only when the search finds it, and the
            ' user is told such codes cannot be made up by hand.
            If Strings.Left(客戶簡稱_cb.Text, 2) = "GR" Then
                Call SQL_業務管理系統.SQL_群組編號_搜尋1()
                If dr.Read Then
                Else
                    MsgBox("自定義群組編號不能以GR開頭")
                    conn.Close()
                    Exit Sub
                End If
                conn.Close()
            Else
                Call SQL_業務管理系統.SQL_群組編號_搜尋1()
                ' A typed non-GR code that already exists needs the user's Yes to join that group,
                ' and No saves nothing.
                If dr.Read Then
                    Dim check As System.Windows.Forms.DialogResult
                    check = MessageBox.Show("群組編號重複，是否加入該群組?", "重複群組編號", MessageBoxButtons.YesNo)
                    conn.Close()
                    If check = Windows.Forms.DialogResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
                conn.Close()
            End If

        End If
        For x = 0 To con.Length - 1
            If con(x).Text <> "" Then
                ' The serial is worked out again for each row from the last stored record, so each
                ' insert must finish before the next call.
                Call Set_流水號()
                PA31 = 客戶簡稱_cb.Text
                PA32 = con(x).Text
                PA33 = phones(x).Text
                PA34 = addresses(x).Text
                PA35 = genders(x).Text
                PA36 = zodiacs(x).Text
                Call SQL_業務管理系統.SQL_快速加入_客戶資料表新增()
                conn.Close()
            End If
        Next
        連動模組.ReceiveDataFromPageB(客戶簡稱_cb.Text)
        MsgBox("加入成功!!")
        Me.Close()
    End Sub
    Private Sub Set_流水號()
        Call SQL_業務管理系統.SQL_客戶資料表_最後一筆資料()
        If dr.Read Then
            PA30 = dr("流水號").ToString
        Else
            PA30 = "P0000000"
        End If
        conn.Close()
        ' The last seven characters are parsed and incremented, e.g. "P0000123" gives 124, stored
        ' as "P0000124".
        Dim T As Integer = Double.Parse(Strings.Right(PA30, 7)) + 1
        If T < 10 Then
            PA30 = "P000000" & T
        ElseIf T > 9 And T < 100 Then
            PA30 = "P00000" & T
        ElseIf T > 99 And T < 1000 Then
            PA30 = "P0000" & T
        ElseIf T > 999 And T < 10000 Then
            PA30 = "P000" & T
        ElseIf T > 9999 And T < 100000 Then
            PA30 = "P00" & T
        ElseIf T > 99999 And T < 1000000 Then
            PA30 = "P0" & T
        ElseIf T > 999999 Then
            PA30 = "P" & T
        End If
    End Sub
End Class
End Namespace
