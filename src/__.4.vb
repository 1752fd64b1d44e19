' Designer half of a Windows Forms form holding Excel interop references and two datasets; the
' constructor builds controls and disposal frees the component container.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DataVisualization.Charting


Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 簽呈
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Excel application, workbook and sheet references shared across the form's members.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet
    Private 位置1 As String
    Private N2 As Integer
    Private N3 As Integer
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if releasing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

End Class
End Namespace
