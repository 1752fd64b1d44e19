' Declares the state behind a Windows Forms form: text boxes, a combo box, action buttons, a
' DataGridView, many check boxes and labels, plus DataSets, sizing integers, strings and Excel
' automation objects held at form level. It has only declarations. The designer attribute and the
' Partial keyword let other declarations of the same class add layout and behaviour that use these
' fields.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 系統使用者管理
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that designer-generated code normally hands to components such as ToolTip1, so
    ''' they are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a matching Handles clause receive this control's events.
    ''' Reassigning the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents 部門_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 新增_bt As System.Windows.Forms.Button
    Friend WithEvents 修改_bt As System.Windows.Forms.Button
    Friend WithEvents 密碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 確認新增_bt As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 帳號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 姓名_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 清單_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox66 As CheckBox
    Friend WithEvents CheckBox63 As CheckBox
    Friend WithEvents CheckBox64 As CheckBox
    Friend WithEvents CheckBox65 As CheckBox
    Friend WithEvents CheckBox68 As CheckBox
    Friend WithEvents CheckBox67 As CheckBox
    Friend WithEvents CheckBox106 As CheckBox
    Friend WithEvents CheckBox105 As CheckBox
    Friend WithEvents CheckBox104 As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ID_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents CheckBox128 As CheckBox
    Friend WithEvents CheckBox127 As CheckBox
    Friend WithEvents CheckBox126 As CheckBox
    Friend WithEvents CheckBox125 As CheckBox
    Friend WithEvents CheckBox124 As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label

    ''' <summary>
    ''' ReadOnly allows assignment only in the declaration or in a constructor of this class. The
    ''' reference stays fixed, but the DataSet's tables and rows can still change.
    ''' </summary>
    ReadOnly ds As DataSet
    ReadOnly ds1 As DataSet
    Private 資料長度 As Integer
    Private 資料寬度 As Integer
    Private 權限代號 As String
    Private 權限名稱 As String
    Private BBNN1 As Integer
    Private 權限選取 As Boolean
    ''' <summary>
    ''' Class-level Dim is Private. Holding the Excel application, workbook and sheet as fields lets
    ''' several methods of the form share the same COM objects.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim file_name As String
    Dim HH As String
End Class
End Namespace
