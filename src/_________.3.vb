' Event handlers for part of this form: picking a company or choosing the reload menu item reruns
' the list loaders and then 彙總計算, a numeric control sets the row font size of three grids, and a
' button shows a tooltip on hover.
Namespace RALSATEC
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    Private Sub 公司編號_cb_Click(sender As Object, e As EventArgs) Handles 公司編號_cb.Click
        CB選擇清單(公司編號_cb, 公司編號_cb.Text)
    End Sub


    Private Sub 公司編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 公司編號_cb.SelectedIndexChanged
        ' The three list loaders run before 彙總計算 in both handlers; only this one also calls
        ' Set_費用清單 at the end.
        Call Set_清單1()
        Call Set_清單()
        Call Set_清單2()
        Call 彙總計算()
        Call Set_費用清單()
    End Sub

    Private Sub 重新讀取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新讀取ToolStripMenuItem.Click
        ' Same sequence as the company change handler, minus Set_費用清單.
        Call Set_清單1()
        Call Set_清單()
        Call Set_清單2()
        Call 彙總計算()
    End Sub

    ''' <summary>
    ''' Each change builds a new Font in the same family, sized by the control's current value.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        單據彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 字體_NUD.Value)
        財務彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 字體_NUD.Value)
        明細_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", 字體_NUD.Value)
    End Sub

    Private Sub 支付單列印成EXCEL_MouseEnter(sender As Object, e As EventArgs) Handles 支付單列印成EXCEL.MouseEnter
        ToolTip1.SetToolTip(支付單列印成EXCEL, "支付單列印成EXCEL")
    End Sub

End Class
End Namespace
