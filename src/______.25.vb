' Adds a new worksheet to an Excel workbook through Office Interop and hands it back to callers of
' this form.
Imports System.IO.Ports
Imports System.Math
Imports System.Net.Sockets
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing

Namespace RALSATEC
Partial Public Class 車輛銷售管理
    Inherits Form

    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        ' With no arguments, Excel inserts the sheet before the active one, and the returned
        ' Object is implicitly converted to Worksheet.
        Return xlBook.Worksheets.Add
    End Function

End Class
End Namespace
