' Prints an image of the form's panel. The button opens a print dialog bound to printDocument1,
' and confirming it calls Print, which raises PrintPage. In PrintPage, Panel1 and the child
' controls of Panel1 and Panel3 are rendered into one bitmap, which is drawn near the page's
' top-left corner.
Imports System.Drawing.Printing

Namespace RALSATEC
Partial Public Class 感謝狀
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        printDocument1.DefaultPageSettings.Landscape = False '直向列印 False

        Dim dg As New PrintDialog()
        dg.Document = printDocument1

        If dg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            printDocument1.Print()

        End If

    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        'print()事件將觸發此事件，並在此方法內繪製物件將會產生列印文件
        '將控制項化成圖片
        Dim c As New Bitmap(Panel1.Width, Panel1.Height)
        Panel1.DrawToBitmap(c, New Rectangle(0, 0, Panel1.Width, Panel1.Height))
        For Each x As Control In Panel1.Controls.Cast(Of Control)().Concat(Panel3.Controls.Cast(Of Control)())
            ' Each control's location is converted from its parent's coordinates to screen
            ' coordinates and then to Panel1 coordinates, so controls inside Panel3 land at their
            ' visible offset within the bitmap.
            x.DrawToBitmap(c, New Rectangle(Panel1.PointToClient(x.Parent.PointToScreen(x.Location)), x.Size))
        Next
        'System.Drawing.Image 參數，將圖片(c)繪圖在(5,10)位置上
        e.Graphics.DrawImage(c, New Point(5, 10))
        c.Dispose()
    End Sub

End Class
End Namespace
