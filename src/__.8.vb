' Declares the designer half of the 公函 form. It holds the WithEvents control fields (grid,
' buttons, text and combo boxes, a rich text box, a picture box and a print document), so handlers
' elsewhere in the class can attach to them with Handles clauses. It also holds form-level Excel
' interop handles, two datasets and a DotNetBarcode instance that the class's other methods can
' share. The constructor calls InitializeComponent, and Dispose releases the components container
' before handing off to the base form.
Imports Excel = Microsoft.Office.Interop.Excel
Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 公函
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 列印_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 儲存_bt As Button
    Friend WithEvents 已核准的營運成本收支單_rb As RadioButton
    Friend WithEvents 作廢的營運成本收支單_rb As RadioButton
    Friend WithEvents 選擇日期_dtp As DateTimePicker
    Friend WithEvents Label29 As Label
    Friend WithEvents Label0 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 作廢_bt As Button
    Friend WithEvents 受文者_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents 附件_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents 主旨_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 說明_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 正本_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 副本_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents 公司名稱 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents 傳真 As TextBox
    Friend WithEvents 電話 As TextBox
    Friend WithEvents 地址 As TextBox
    Friend WithEvents 簡稱 As TextBox
    Friend WithEvents 承辦人_tb As TextBox
    Friend WithEvents 手機_tb As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 查詢_tb As Button
    Friend WithEvents 縮放_tb As Button
    Friend WithEvents 速別_tb As ComboBox
    Friend WithEvents 密等_tb As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 標題_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 複製_bt As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents QRCode2_pb As PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents 說明_rtb As RichTextBox

    ''' <summary>
    ''' The Excel application, workbook and sheet are form-level fields rather than locals, so
    ''' several methods can work on the same open workbook; they are Nothing until some code assigns
    ''' them.
    ''' </summary>
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    Dim 位置1 As String
    Dim N2 As Integer
    Dim N3 As Integer
    ''' <summary>
    ''' ReadOnly fixes only the reference: each DataSet is created once with the form and can still
    ''' be filled, cleared or changed afterwards.
    ''' </summary>
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly QRCODE As New DotNetBarcode

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and only if
            ' it was created; when disposing is False, managed components are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
