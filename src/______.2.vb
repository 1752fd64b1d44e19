' Declares the designer-generated fields of a Windows Forms form class: three check boxes, a combo
' box, a numeric up-down, many text boxes and labels, and a picture box. It also declares private
' fields for working with Excel through Office interop. The Imports line lets the short name Excel
' resolve to Microsoft.Office.Interop.Excel. Each control field is Friend WithEvents, so any
' handler written with a Handles clause on it is attached whenever the field is assigned.
Imports Microsoft.Office.Interop

Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 財務_決算表
    Inherits System.Windows.Forms.Form

    'Windows Form 設計工具需要此項目。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches Handles-based
    ''' handlers from the old instance and attaches them to the new one. Being Friend, they can also
    ''' be read or replaced by any code in the same assembly.
    ''' </summary>
    Friend WithEvents 非稅_ch As CheckBox
    Friend WithEvents 含稅_ch As CheckBox
    Friend WithEvents 全部_ch As CheckBox
    Friend WithEvents 計算基礎_ch As ComboBox
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    ''' <summary>
    ''' The text box numbers do not follow declaration order, so a control's number tells nothing
    ''' about its place in this list.
    ''' </summary>
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents TextBox82 As TextBox
    Friend WithEvents TextBox83 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents TextBox85 As TextBox
    Friend WithEvents TextBox86 As TextBox
    Friend WithEvents TextBox87 As TextBox
    Friend WithEvents TextBox88 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents TextBox66 As TextBox
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents TextBox70 As TextBox
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents TextBox74 As TextBox
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents TextBox93 As TextBox
    Friend WithEvents TextBox94 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox95 As TextBox
    Friend WithEvents TextBox96 As TextBox
    Friend WithEvents TextBox97 As TextBox
    Friend WithEvents TextBox98 As TextBox
    Friend WithEvents TextBox99 As TextBox
    Friend WithEvents TextBox100 As TextBox
    Friend WithEvents PictureBox1 As PictureBox

    ''' <summary>
    ''' At class level, Dim makes these three fields Private, and every method of this form instance
    ''' sees the same Excel application, workbook and worksheet. They are Nothing until assigned, so
    ''' any member call on them before that throws a NullReferenceException. They are not
    ''' WithEvents, so Excel events cannot be handled here through Handles clauses.
    ''' </summary>
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    ''' <summary>
    ''' N2 is a private Integer that starts at 0 for each new form instance.
    ''' </summary>
    Dim N2 As Integer
End Class
End Namespace
