' Stand-in for COM's Marshal.ReleaseComObject, compiled into the program with the Excel stand-in:
' Mono has no COM, and its Marshal.ReleaseComObject throws for any object that is not a COM object,
' such as the Excel stand-in's. Releasing one of them leaves nothing to do.
Namespace System.Runtime.InteropServices
    Public NotInheritable Class Marshal
        Public Shared Function ReleaseComObject(o As Object) As Integer
            Return 0
        End Function
    End Class
End Namespace
