Namespace RALSATEC
    ' The controls that SQL_財務管理系統 reads of this form; nothing opens it.
    Public Class 會計科目管理
        Inherits Form
        ''' <summary>
        ''' None of these controls is added to Controls, and the combo boxes start with no items and
        ''' an empty Text.
        ''' </summary>
        Friend WithEvents ComboBox2 As New ComboBox
        Friend WithEvents ComboBox5 As New ComboBox
        Friend WithEvents ComboBox4 As New ComboBox
        Friend WithEvents TextBox8 As New TextBox
        Friend WithEvents ComboBox6 As New ComboBox
        Friend WithEvents 英文名稱_tb As New TextBox
        ''' <summary>
        ''' These three are CheckBox controls despite the _cb ending, so their state is read through
        ''' Checked, not Text, and they start unchecked.
        ''' </summary>
        Friend WithEvents 統制科目_cb As New CheckBox
        Friend WithEvents 抵銷科目_cb As New CheckBox
        Friend WithEvents 停用_cb As New CheckBox
        Friend WithEvents TextBox18 As New TextBox
        Friend WithEvents ComboBox1 As New ComboBox
        Friend WithEvents ComboBox3 As New ComboBox
        Friend WithEvents TextBox16 As New TextBox
    End Class
End Namespace
