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
            ' 組織 (issue 7)
            選單("系統", "系統組織架構設定", Sub() 系統組織架構設定.Show())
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
