Namespace RALSATEC
    ' The main window: an MDI container whose menu opens the screens through their default instances.
    Public Class RALSATEC
        Inherits Form
        Friend WithEvents MenuStrip1 As New MenuStrip
        Friend WithEvents StatusStrip1 As New StatusStrip
        Friend WithEvents 合計_TSSL As New ToolStripStatusLabel
        Friend WithEvents ToolStripProgressBar1 As New ToolStripProgressBar With {.Maximum = 10000}
        Friend WithEvents 字體_NUD As New NumericUpDown With {.DecimalPlaces = 1, .Increment = 0.1D, .Value = 9, .Width = 60}

        Public Sub New()
            Text = "RALSATEC"
            IsMdiContainer = True
            WindowState = FormWindowState.Maximized
            Size = New Size(1280, 800)
            StatusStrip1.Items.AddRange({合計_TSSL, ToolStripProgressBar1})
            MenuStrip1.Items.Add(New ToolStripControlHost(字體_NUD))
            選單("系統", "鎖定視窗", Sub() 鎖定視窗.ShowDialog())
            ' Official documents (issue 5)
            選單("章程管理", "公告", Sub() 公告.Show())
            選單("章程管理", "文件", Sub() 文件.Show())
            選單("章程管理", "疏文", Sub() 疏文.Show())
            選單("章程管理", "簽呈", Sub() 簽呈.Show())
            選單("章程管理", "公函", Sub() 公函.Show())
            ' Users and permissions (issue 9)
            選單("使用者", "系統使用者管理", Sub() 系統使用者管理.Show())
            選單("使用者", "系統權限預設表", Sub() 系統權限預設表.Show())
            選單("使用者", "部門權限設定", Sub() 部門權限設定.Show())
            選單("使用者", "系統編碼規則", Sub() 系統編碼規則.ShowDialog())
            選單("使用者", "簽名檔管理", Sub() 簽名檔管理.ShowDialog())
            Controls.Add(MenuStrip1)
            Controls.Add(StatusStrip1)
            MainMenuStrip = MenuStrip1
        End Sub

        Private Sub 選單(群組 As String, 名稱 As String, 開啟 As Action)
            Dim 群 = MenuStrip1.Items.OfType(Of ToolStripMenuItem).FirstOrDefault(Function(x) x.Text = 群組)
            If 群 Is Nothing Then 群 = New ToolStripMenuItem(群組) : MenuStrip1.Items.Insert(MenuStrip1.Items.Count - 1, 群)
            群.DropDownItems.Add(名稱, Nothing, Sub() 開啟())
        End Sub

        Private Sub RALSATEC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
            Application.Exit()
        End Sub
    End Class
End Namespace
