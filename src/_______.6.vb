' Declares fields of a partial Windows Forms form: a component container, two read-only datasets
' and two strings.
Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 系統權限預設表
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Being ReadOnly, ds and ds1 can only be assigned in a constructor or their declaration.
    ''' </summary>
    Private ReadOnly ds As DataSet
    Private ReadOnly ds1 As DataSet
    Dim HH As String
    Dim 職稱 As String
End Class
End Namespace
