' Adds a new worksheet to an Excel workbook through interop and returns it typed as a Worksheet.
Namespace RALSATEC
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        ' Passing Missing.Value for all four arguments leaves Excel's defaults for position, count
        ' and type.
        Return CType(xlBook.Worksheets.Add(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value), Microsoft.Office.Interop.Excel.Worksheet)
    End Function
End Class
End Namespace
