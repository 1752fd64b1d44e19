Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 個人帳號管理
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
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.姓名_lb = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.帳號_lb = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.新密碼_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.確認密碼_tb = New System.Windows.Forms.TextBox()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "姓名 :"
        '
        '姓名_lb
        '
        Me.姓名_lb.AutoSize = True
        Me.姓名_lb.Location = New System.Drawing.Point(90, 8)
        Me.姓名_lb.Name = "姓名_lb"
        Me.姓名_lb.Size = New System.Drawing.Size(0, 16)
        Me.姓名_lb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "帳號 :"
        '
        '帳號_lb
        '
        Me.帳號_lb.AutoSize = True
        Me.帳號_lb.Location = New System.Drawing.Point(90, 32)
        Me.帳號_lb.Name = "帳號_lb"
        Me.帳號_lb.Size = New System.Drawing.Size(0, 16)
        Me.帳號_lb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "新密碼 :"
        '
        '新密碼_tb
        '
        Me.新密碼_tb.Location = New System.Drawing.Point(90, 56)
        Me.新密碼_tb.Name = "新密碼_tb"
        Me.新密碼_tb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.新密碼_tb.Size = New System.Drawing.Size(200, 23)
        Me.新密碼_tb.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "確認新密碼 :"
        '
        '確認密碼_tb
        '
        Me.確認密碼_tb.Location = New System.Drawing.Point(90, 85)
        Me.確認密碼_tb.Name = "確認密碼_tb"
        Me.確認密碼_tb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.確認密碼_tb.Size = New System.Drawing.Size(200, 23)
        Me.確認密碼_tb.TabIndex = 7
        '
        '存檔_bt
        '
        Me.存檔_bt.BackgroundImage = My.Resources.Resources.check
        Me.存檔_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.存檔_bt.Location = New System.Drawing.Point(296, 66)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(42, 42)
        Me.存檔_bt.TabIndex = 8
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '個人帳號管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 114)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.確認密碼_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.新密碼_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.帳號_lb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.姓名_lb)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "個人帳號管理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "個人帳號管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 姓名_lb As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents 帳號_lb As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents 新密碼_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 確認密碼_tb As TextBox
    Friend WithEvents 存檔_bt As Button
End Class
End Namespace
