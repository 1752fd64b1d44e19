Namespace RALSATEC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 財務_選擇帳本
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
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.清單_dgv = New System.Windows.Forms.DataGridView()
        Me.確認_bt = New System.Windows.Forms.Button()
        Me.全部選擇_bt = New System.Windows.Forms.Button()
        Me.全部取消_bt = New System.Windows.Forms.Button()
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCellStyle29
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.清單_dgv.BackgroundColor = System.Drawing.Color.White
        Me.清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.清單_dgv.Location = New System.Drawing.Point(1, 2)
        Me.清單_dgv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.清單_dgv.Name = "清單_dgv"
        Me.清單_dgv.RowHeadersWidth = 5
        Me.清單_dgv.RowTemplate.Height = 24
        Me.清單_dgv.Size = New System.Drawing.Size(202, 381)
        Me.清單_dgv.TabIndex = 1505
        '
        '確認_bt
        '
        Me.確認_bt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.確認_bt.BackgroundImage = My.Resources.Resources.check
        Me.確認_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.確認_bt.Location = New System.Drawing.Point(1, 414)
        Me.確認_bt.Name = "確認_bt"
        Me.確認_bt.Size = New System.Drawing.Size(202, 38)
        Me.確認_bt.TabIndex = 1506
        Me.確認_bt.UseVisualStyleBackColor = True
        '
        '全部選擇_bt
        '
        Me.全部選擇_bt.Location = New System.Drawing.Point(1, 386)
        Me.全部選擇_bt.Name = "全部選擇_bt"
        Me.全部選擇_bt.Size = New System.Drawing.Size(98, 26)
        Me.全部選擇_bt.TabIndex = 1507
        Me.全部選擇_bt.Text = "全部選擇"
        Me.全部選擇_bt.UseVisualStyleBackColor = True
        '
        '全部取消_bt
        '
        Me.全部取消_bt.Location = New System.Drawing.Point(105, 386)
        Me.全部取消_bt.Name = "全部取消_bt"
        Me.全部取消_bt.Size = New System.Drawing.Size(98, 26)
        Me.全部取消_bt.TabIndex = 1508
        Me.全部取消_bt.Text = "全部取消"
        Me.全部取消_bt.UseVisualStyleBackColor = True
        '
        '財務_選擇帳本
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(205, 455)
        Me.Controls.Add(Me.全部取消_bt)
        Me.Controls.Add(Me.全部選擇_bt)
        Me.Controls.Add(Me.確認_bt)
        Me.Controls.Add(Me.清單_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "財務_選擇帳本"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "財務_選擇帳本"
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents 清單_dgv As DataGridView
    Friend WithEvents 確認_bt As Button
    Friend WithEvents 全部選擇_bt As Button
    Friend WithEvents 全部取消_bt As Button
End Class
End Namespace
