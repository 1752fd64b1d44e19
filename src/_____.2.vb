' Declares the class with no members or handlers of its own.
Namespace RALSATEC
Public Class 進度條視窗

End Class
End Namespace
