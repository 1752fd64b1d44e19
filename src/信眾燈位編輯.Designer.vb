Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 信眾燈位編輯
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.查詢物_bt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.位置_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.年度_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.燈種_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.金額_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.性別_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.生肖_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.群組編號_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.選擇_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '查詢物_bt
        '
        Me.查詢物_bt.Location = New System.Drawing.Point(-114, 2)
        Me.查詢物_bt.Name = "查詢物_bt"
        Me.查詢物_bt.Size = New System.Drawing.Size(75, 23)
        Me.查詢物_bt.TabIndex = 0
        Me.查詢物_bt.Text = "查詢"
        Me.查詢物_bt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "位置"
        '
        '位置_tb
        '
        Me.位置_tb.Location = New System.Drawing.Point(80, 12)
        Me.位置_tb.Name = "位置_tb"
        Me.位置_tb.ReadOnly = True
        Me.位置_tb.Size = New System.Drawing.Size(250, 23)
        Me.位置_tb.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "燈號"
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(80, 41)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.ReadOnly = True
        Me.編號_tb.Size = New System.Drawing.Size(250, 23)
        Me.編號_tb.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "年度"
        '
        '年度_tb
        '
        Me.年度_tb.Location = New System.Drawing.Point(80, 70)
        Me.年度_tb.Name = "年度_tb"
        Me.年度_tb.ReadOnly = True
        Me.年度_tb.Size = New System.Drawing.Size(80, 23)
        Me.年度_tb.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(170, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "燈種"
        '
        '燈種_tb
        '
        Me.燈種_tb.Location = New System.Drawing.Point(210, 70)
        Me.燈種_tb.Name = "燈種_tb"
        Me.燈種_tb.ReadOnly = True
        Me.燈種_tb.Size = New System.Drawing.Size(120, 23)
        Me.燈種_tb.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "金額"
        '
        '金額_tb
        '
        Me.金額_tb.Location = New System.Drawing.Point(80, 99)
        Me.金額_tb.Name = "金額_tb"
        Me.金額_tb.Size = New System.Drawing.Size(80, 23)
        Me.金額_tb.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(170, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "單號"
        '
        '單號_tb
        '
        Me.單號_tb.Location = New System.Drawing.Point(210, 99)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.ReadOnly = True
        Me.單號_tb.Size = New System.Drawing.Size(120, 23)
        Me.單號_tb.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "信徒名稱"
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(80, 138)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(150, 23)
        Me.姓名_tb.TabIndex = 14
        '
        '選擇_bt
        '
        Me.選擇_bt.Location = New System.Drawing.Point(236, 135)
        Me.選擇_bt.Name = "選擇_bt"
        Me.選擇_bt.Size = New System.Drawing.Size(94, 29)
        Me.選擇_bt.TabIndex = 15
        Me.選擇_bt.Text = "選擇信徒"
        Me.選擇_bt.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "性別"
        '
        '性別_tb
        '
        Me.性別_tb.Location = New System.Drawing.Point(80, 167)
        Me.性別_tb.Name = "性別_tb"
        Me.性別_tb.ReadOnly = True
        Me.性別_tb.Size = New System.Drawing.Size(80, 23)
        Me.性別_tb.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "生肖"
        '
        '生肖_tb
        '
        Me.生肖_tb.Location = New System.Drawing.Point(210, 167)
        Me.生肖_tb.Name = "生肖_tb"
        Me.生肖_tb.ReadOnly = True
        Me.生肖_tb.Size = New System.Drawing.Size(120, 23)
        Me.生肖_tb.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 16)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "群組編號"
        '
        '群組編號_tb
        '
        Me.群組編號_tb.Location = New System.Drawing.Point(80, 196)
        Me.群組編號_tb.Name = "群組編號_tb"
        Me.群組編號_tb.ReadOnly = True
        Me.群組編號_tb.Size = New System.Drawing.Size(120, 23)
        Me.群組編號_tb.TabIndex = 21
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(210, 196)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.ReadOnly = True
        Me.流水號_tb.Size = New System.Drawing.Size(120, 23)
        Me.流水號_tb.TabIndex = 22
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(12, 232)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(318, 31)
        Me.存檔_bt.TabIndex = 23
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '信眾燈位編輯
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 275)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.流水號_tb)
        Me.Controls.Add(Me.群組編號_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.生肖_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.性別_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.選擇_bt)
        Me.Controls.Add(Me.姓名_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.單號_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.金額_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.燈種_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.年度_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.編號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.位置_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.查詢物_bt)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "信眾燈位編輯"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "信眾燈位編輯"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 查詢物_bt As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents 位置_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 編號_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 年度_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 燈種_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 金額_tb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents 姓名_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 性別_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 生肖_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 群組編號_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents 選擇_bt As Button
    Friend WithEvents 存檔_bt As Button
End Class
End Namespace
