Namespace RALSATEC
    ' The main window: an MDI container whose menu opens the screens through their default instances.
    Public Class RALSATEC
        Inherits Form
        Friend WithEvents MenuStrip1 As New MenuStrip
        Friend WithEvents StatusStrip1 As New StatusStrip
        Friend WithEvents 合計_TSSL As New ToolStripStatusLabel
        Friend WithEvents ToolStripProgressBar1 As New ToolStripProgressBar With {.Maximum = 10000}
        Friend WithEvents 字體_NUD As New NumericUpDown With {.DecimalPlaces = 1, .Increment = 0.1D, .Value = 9, .MinimumSize = New Size(60, 0)}

        Public Sub New()
            Text = "RALSATEC"
            IsMdiContainer = True
            WindowState = FormWindowState.Maximized
            Size = New Size(1280, 800)
            StatusStrip1.Items.AddRange({合計_TSSL, ToolStripProgressBar1})
            MenuStrip1.Items.Add(New ToolStripControlHost(字體_NUD) With {.AutoSize = False, .Width = 60})
            選單("系統", "鎖定視窗", Sub() 鎖定視窗.ShowDialog())
            ' 感謝狀
            選單("章程管理", "感謝狀", Sub()
                                       感謝狀.MdiParent = Me
                                       感謝狀.Show()
                                   End Sub)
            ' 測試頁面
            選單("系統", "測試頁面", Sub() 測試頁面.Show())
            ' Official documents. MdiParent set first, as for 車輛, so Mono does not run Load a second time.
            選單("章程管理", "公告", Sub()
                                     公告.MdiParent = Me
                                     公告.Show()
                                 End Sub)
            選單("章程管理", "文件", Sub()
                                     文件.MdiParent = Me
                                     文件.Show()
                                 End Sub)
            選單("章程管理", "疏文", Sub()
                                     疏文.MdiParent = Me
                                     疏文.Show()
                                 End Sub)
            選單("章程管理", "簽呈", Sub()
                                     簽呈.MdiParent = Me
                                     簽呈.Show()
                                 End Sub)
            選單("章程管理", "公函", Sub()
                                     公函.MdiParent = Me
                                     公函.Show()
                                 End Sub)
            ' 車輛 (vehicle sales and repair). Their Load sets MdiParent too; set first, Mono does
            ' not recreate the window there and run Load (and 線路選擇) a second time.
            選單("車輛", "車輛銷售管理", Sub()
                                         車輛銷售管理.MdiParent = Me
                                         車輛銷售管理.Show()
                                     End Sub)
            選單("車輛", "車輛銷售報表", Sub()
                                         車輛銷售報表.MdiParent = Me
                                         車輛銷售報表.Show()
                                     End Sub)
            ' Temple lamps: 燈種編輯, 查看燈位, 連動模組 and 信眾燈位編輯 are opened from these
            選單("點燈", "燈位基本資料", Sub() 燈位基本資料.Show())
            選單("點燈", "自動點燈系統", Sub() 自動點燈系統.Show())
            ' Finance: 財務_選擇帳本 opens from 財務_決算表. MdiParent set first, as for 車輛, so
            ' Mono does not run Load a second time.
            選單("財務", "財務決算表", Sub()
                                       財務_決算表.MdiParent = Me
                                       財務_決算表.Show()
                                   End Sub)
            選單("財務", "收支單一覽表", Sub()
                                         財務_收支單一覽表.MdiParent = Me
                                         財務_收支單一覽表.Show()
                                     End Sub)
            選單("財務", "匯率管理", Sub() 匯率管理.Show())
            ' Users and permissions. MdiParent set first, as for 車輛, so Mono does not run Load a second time.
            選單("使用者", "系統使用者管理", Sub()
                                           系統使用者管理.MdiParent = Me
                                           系統使用者管理.Show()
                                       End Sub)
            選單("使用者", "系統權限預設表", Sub()
                                           系統權限預設表.MdiParent = Me
                                           系統權限預設表.Show()
                                       End Sub)
            選單("使用者", "部門權限設定", Sub()
                                         部門權限設定.MdiParent = Me
                                         部門權限設定.Show()
                                     End Sub)
            選單("使用者", "系統編碼規則", Sub() 系統編碼規則.ShowDialog())
            選單("使用者", "簽名檔管理", Sub() 簽名檔管理.ShowDialog())
            ' 組織 and 管理. The MDI children get their parent before Show: set in
            ' their Load, Mono makes the window anew and runs Load a second time.
            選單("系統", "系統組織架構設定", Sub()
                                          系統組織架構設定.MdiParent = Me
                                          系統組織架構設定.Show()
                                      End Sub)
            選單("系統", "系統對應電腦註冊", Sub()
                                          系統對應電腦註冊.MdiParent = Me
                                          系統對應電腦註冊.Show()
                                      End Sub)
            選單("系統", "系統執行檔版本管理", Sub() 系統執行檔版本管理.Show())
            選單("採購", "供應商類別管理", Sub() 供應商類別管理.Show())
            選單("倉儲", "倉儲明細表查詢", Sub()
                                         倉儲明細表查詢.MdiParent = Me
                                         倉儲明細表查詢.Show()
                                     End Sub)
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
