' Adds a worksheet to an Excel workbook through Office interop for this Windows form, and wires a
' click handler for a label.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports DotNetBarcode
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop


Namespace RALSATEC
Partial Public Class 簽呈
    Inherits System.Windows.Forms.Form


    '建立新工作表 
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        ' Excel inserts the new sheet before the active sheet, makes it active, and returns it.
        Return xlBook.Worksheets.Add()
    End Function

    Private Sub 字體大小調整_lb_Click(sender As Object, e As EventArgs) Handles 字體大小調整_lb.Click

    End Sub
End Class
End Namespace
