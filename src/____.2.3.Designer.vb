Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 線路選擇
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(線路選擇))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.測試_rbt = New System.Windows.Forms.PictureBox()
        Me.總部_rbt = New System.Windows.Forms.PictureBox()
        CType(Me.測試_rbt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.總部_rbt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(63, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "買賣"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(252, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "維修"
        '
        '測試_rbt
        '
        Me.測試_rbt.Image = My.Resources.Resources.維修
        Me.測試_rbt.Location = New System.Drawing.Point(180, 0)
        Me.測試_rbt.Name = "測試_rbt"
        Me.測試_rbt.Size = New System.Drawing.Size(180, 104)
        Me.測試_rbt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.測試_rbt.TabIndex = 2
        Me.測試_rbt.TabStop = False
        '
        '總部_rbt
        '
        Me.總部_rbt.Image = My.Resources.Resources.car1
        Me.總部_rbt.Location = New System.Drawing.Point(0, 0)
        Me.總部_rbt.Name = "總部_rbt"
        Me.總部_rbt.Size = New System.Drawing.Size(180, 104)
        Me.總部_rbt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.總部_rbt.TabIndex = 0
        Me.總部_rbt.TabStop = False
        '
        '線路選擇
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 133)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.測試_rbt)
        Me.Controls.Add(Me.總部_rbt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "線路選擇"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "線路選擇"
        CType(Me.測試_rbt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.總部_rbt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 總部_rbt As PictureBox
    Friend WithEvents 測試_rbt As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
End Namespace
