' Partial Windows Forms form class that creates fourteen empty DataSet fields with each instance
' and builds its controls through InitializeComponent in the constructor. Its Dispose override
' frees the designer component container before the base form cleanup.
Namespace RALSATEC
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

    Private ReadOnly ds As New DataSet
    ''' <summary>
    ''' ReadOnly fixes only the reference, so each DataSet's contents can still be filled and
    ''' cleared.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet
    Private ReadOnly ds7 As New DataSet
    Private ReadOnly ds8 As New DataSet
    Private ReadOnly ds9 As New DataSet
    Private ReadOnly ds10 As New DataSet
    Private ReadOnly ds11 As New DataSet
    Private ReadOnly ds12 As New DataSet
    Private ReadOnly ds13 As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' components is Nothing when no designer components exist, and disposing is False on
            ' the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
