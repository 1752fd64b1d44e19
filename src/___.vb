' Declares the designer part of a Windows Forms form, which builds its controls through
' InitializeComponent in the constructor and holds a print document whose events can be handled.
Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 感謝狀
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its resources even if disposing
            ' the components container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
