' Designer-side partial of a Windows Forms form: it declares the form's controls, six DataSets and
' a few state fields, and disposes the component container when the form is disposed.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection.Emit
Imports System.Windows.Forms.ListViewItem
Imports Newtonsoft.Json.Linq


Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 日期浮動_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 會計月_ch As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents 公司編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 公司編號_lb As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' ReadOnly keeps each DataSet reference fixed for the form's lifetime, while its tables and
    ''' rows can still be filled or cleared.
    ''' </summary>
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    ReadOnly ds3 As New DataSet
    ReadOnly ds4 As New DataSet
    ReadOnly ds5 As New DataSet
    Dim DTP As String
    Dim N1 As Integer

    Private boo As Boolean
    Private 已超出 As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base Form cleanup runs even if disposing the container throws.
        Try
            ' Only an explicit Dispose call (disposing True) with an existing container releases
            ' the components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
