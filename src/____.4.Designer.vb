Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 燈種編輯
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具修改它。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.年度_cb = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.合計數_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.價格表_dgv = New System.Windows.Forms.DataGridView()
        Me.燈種_tb = New System.Windows.Forms.TextBox()
        Me.科目_cb = New System.Windows.Forms.ComboBox()
        Me.編號_cb = New System.Windows.Forms.ComboBox()
        Me.統一_ch = New System.Windows.Forms.CheckBox()
        Me.存檔1_bt = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.排序編輯_bt = New System.Windows.Forms.Button()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.價格表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(646, 3)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.存檔_bt.Size = New System.Drawing.Size(52, 23)
        Me.存檔_bt.TabIndex = 1779
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '年度_cb
        '
        Me.年度_cb.FormattingEnabled = True
        Me.年度_cb.Location = New System.Drawing.Point(356, 2)
        Me.年度_cb.Name = "年度_cb"
        Me.年度_cb.Size = New System.Drawing.Size(57, 24)
        Me.年度_cb.TabIndex = 1778
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(325, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 16)
        Me.Label2.TabIndex = 1777
        Me.Label2.Text = "年度"
        '
        '合計數_tb
        '
        Me.合計數_tb.Location = New System.Drawing.Point(134, 459)
        Me.合計數_tb.Name = "合計數_tb"
        Me.合計數_tb.Size = New System.Drawing.Size(80, 23)
        Me.合計數_tb.TabIndex = 1776
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 463)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 1775
        Me.Label1.Text = "共合計燈位"
        '
        '控制表_dgv
        '
        Me.控制表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.控制表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表_dgv.Location = New System.Drawing.Point(3, 4)
        Me.控制表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.Size = New System.Drawing.Size(315, 453)
        Me.控制表_dgv.TabIndex = 1774
        '
        '價格表_dgv
        '
        Me.價格表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.價格表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.價格表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.價格表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.價格表_dgv.Location = New System.Drawing.Point(328, 28)
        Me.價格表_dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.價格表_dgv.Name = "價格表_dgv"
        Me.價格表_dgv.RowHeadersWidth = 5
        Me.價格表_dgv.RowTemplate.Height = 24
        Me.價格表_dgv.Size = New System.Drawing.Size(372, 454)
        Me.價格表_dgv.TabIndex = 1780
        '
        '燈種_tb
        '
        Me.燈種_tb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.燈種_tb.Location = New System.Drawing.Point(415, 3)
        Me.燈種_tb.Name = "燈種_tb"
        Me.燈種_tb.Size = New System.Drawing.Size(69, 23)
        Me.燈種_tb.TabIndex = 1781
        '
        '科目_cb
        '
        Me.科目_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.科目_cb.FormattingEnabled = True
        Me.科目_cb.Location = New System.Drawing.Point(486, 2)
        Me.科目_cb.Name = "科目_cb"
        Me.科目_cb.Size = New System.Drawing.Size(106, 24)
        Me.科目_cb.TabIndex = 1782
        '
        '編號_cb
        '
        Me.編號_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.編號_cb.FormattingEnabled = True
        Me.編號_cb.Location = New System.Drawing.Point(358, 90)
        Me.編號_cb.Name = "編號_cb"
        Me.編號_cb.Size = New System.Drawing.Size(121, 24)
        Me.編號_cb.TabIndex = 1783
        '
        '統一_ch
        '
        Me.統一_ch.AutoSize = True
        Me.統一_ch.Location = New System.Drawing.Point(596, 5)
        Me.統一_ch.Name = "統一_ch"
        Me.統一_ch.Size = New System.Drawing.Size(50, 20)
        Me.統一_ch.TabIndex = 1784
        Me.統一_ch.Text = "統一"
        Me.統一_ch.UseVisualStyleBackColor = True
        '
        '存檔1_bt
        '
        Me.存檔1_bt.Location = New System.Drawing.Point(3, 459)
        Me.存檔1_bt.Name = "存檔1_bt"
        Me.存檔1_bt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.存檔1_bt.Size = New System.Drawing.Size(58, 23)
        Me.存檔1_bt.TabIndex = 1785
        Me.存檔1_bt.Text = "存檔"
        Me.存檔1_bt.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(7, 487)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(572, 16)
        Me.Label3.TabIndex = 1786
        Me.Label3.Text = "PS : 請注意，目前提供燈種上限是10種，如需要設定的燈種超過這個數量，請通知工程師修改程式並更新。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(7, 506)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(306, 16)
        Me.Label4.TabIndex = 1787
        Me.Label4.Text = "PS : 請注意，先將燈種填入後按下存檔後，最後再改排序"
        '
        '排序編輯_bt
        '
        Me.排序編輯_bt.Location = New System.Drawing.Point(220, 460)
        Me.排序編輯_bt.Name = "排序編輯_bt"
        Me.排序編輯_bt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.排序編輯_bt.Size = New System.Drawing.Size(101, 23)
        Me.排序編輯_bt.TabIndex = 1788
        Me.排序編輯_bt.Text = "排序編輯"
        Me.排序編輯_bt.UseVisualStyleBackColor = True
        '
        '燈種編輯
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 531)
        Me.Controls.Add(Me.排序編輯_bt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.存檔1_bt)
        Me.Controls.Add(Me.統一_ch)
        Me.Controls.Add(Me.編號_cb)
        Me.Controls.Add(Me.科目_cb)
        Me.Controls.Add(Me.燈種_tb)
        Me.Controls.Add(Me.價格表_dgv)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.年度_cb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.合計數_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.控制表_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "燈種編輯"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "燈種編輯"
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.價格表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 年度_cb As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 合計數_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 價格表_dgv As DataGridView
    Friend WithEvents 燈種_tb As TextBox
    Friend WithEvents 科目_cb As ComboBox
    Friend WithEvents 編號_cb As ComboBox
    Friend WithEvents 統一_ch As CheckBox
    Friend WithEvents 存檔1_bt As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents 排序編輯_bt As Button
End Class
End Namespace
