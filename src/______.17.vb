' Declares the controls and the shared private state of a Windows Forms form: text boxes, check
' boxes, a date picker, buttons, panels, group boxes and a data grid, plus data sets, counters,
' flags, strings and Excel interop references. The controls are declared WithEvents, so methods of
' the class can handle their events through Handles clauses. No field here has an initializer, so
' each one starts at its type's default value.
Imports System.Data
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.Sql

Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 車輛銷售管理
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents control is Nothing until it is created and assigned; when that happens, its
    ''' Handles-bound handlers are attached to the new instance.
    ''' </summary>
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents 支票_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents 現金_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents 是否收稅_cb As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents 出險公司_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents 應驗車日_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 狀態_tb As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents 註解4_tb As TextBox
    Friend WithEvents 註解3_tb As TextBox
    Friend WithEvents 註解2_tb As TextBox
    Friend WithEvents 註解1_tb As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents 查詢物_bt As Button
    Friend WithEvents 地址_tb As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents 引擎號碼1_tb As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents 明細表1_dgv As DataGridView
    Friend WithEvents 年_tb As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents 輪胎尺寸_tb As TextBox
    Friend WithEvents 顯示成本_cb As CheckBox
    Friend WithEvents 隱藏成本_cb As CheckBox
    Friend WithEvents 只顯示未付款_cb As CheckBox
    Friend WithEvents 全部_tb As TextBox
    Friend WithEvents 備註1_tb As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Button4 As Button

    ''' <summary>
    ''' ReadOnly fields can be set only here or in a constructor. With no initializer, these data
    ''' sets stay Nothing unless a constructor assigns them.
    ''' </summary>
    Private ReadOnly ds As DataSet
    Private ReadOnly ds1 As DataSet
    ''' <summary>
    ''' These String fields start as Nothing until a value is assigned.
    ''' </summary>
    Private 新流水1 As String
    Private 新項次 As String
    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Private NUM1 As Integer
    Private NUM2 As Integer
    Private ReadOnly ds2 As DataSet
    Private 上次的流水號 As String
    Private index As Integer
    ''' <summary>
    ''' Boolean flags start as False.
    ''' </summary>
    Private boo As Boolean
    Private boo1 As Boolean
    Private boo2 As Boolean
    Private ReadOnly ds3 As DataSet


    ''' <summary>
    ''' The Excel alias comes from the Imports above. These three interop references are Nothing
    ''' until code assigns them.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet


    Private 位置1 As String
    Private N2 As Integer
    Private N3 As Integer

End Class
End Namespace
