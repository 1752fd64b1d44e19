Namespace Tests
    ''' <summary>
    ''' Four leading spaces become two, the run of four between the characters becomes one and the
    ''' three trailing spaces are dropped. A string with single spaces comes back unchanged. The
    ''' result is read from 已處理字串, not returned.
    ''' </summary>
    <TestFixture>
    Public Class StartTests
        <Test>
        Public Sub 字串處理_keeps_half_the_inner_and_leading_runs_of_spaces()
            字串處理("    甲    乙   ")
            Assert.AreEqual("  甲 乙", 已處理字串)
            字串處理("甲 乙")
            Assert.AreEqual("甲 乙", 已處理字串)
        End Sub

        ''' <summary>
        ''' Each of the three font names must resolve to the same installed font. The requested name
        ''' is passed as the assertion message, so a failure shows which one.
        ''' </summary>
        <Test>
        Public Sub 設計字型_resolve_to_the_CJK_font()
            For Each 字型 In {"微軟正黑體", "標楷體", "新細明體"}
                Assert.AreEqual("WenQuanYi Zen Hei", New Font(字型, 9).Name, 字型)
            Next
        End Sub

        ''' <summary>
        ''' Items are numbered from 1, so list index k holds 項目(k+1): index 3 is 項目4 and index 35 is
        ''' 項目36.
        ''' </summary>
        Private Function 清單(數量 As Integer) As ComboBox
            Dim cb As New ComboBox With {.Text = "原值"}
            For i = 1 To 數量
                cb.Items.Add("項目" & i)
            Next
            Return cb
        End Function

        <Test>
        Public Sub CB選擇清單_uses_下拉清單_2_below_23_items_and_returns_the_pick()
            Dim cb = 清單(5)
            Dim n = 回應(Of 下拉清單_2)(Sub() CB選擇清單(cb, "原值"), Sub(f) f.ListBox1.SelectedIndex = 3)
            Assert.AreEqual(1, n)
            Assert.AreEqual("項目4", cb.Text)
        End Sub

        <Test>
        Public Sub CB選擇清單_uses_下拉清單_1_from_23_items_and_lists_them_all()
            Dim cb = 清單(40)
            Dim 列數 = 0
            Dim n = 回應(Of 下拉清單_1)(Sub() CB選擇清單(cb, "原值"), Sub(f)
                                                                  列數 = f.ListBox1.Items.Count
                                                                  f.ListBox1.SelectedIndex = 35
                                                              End Sub)
            Assert.AreEqual(1, n)
            Assert.AreEqual(40, 列數)
            Assert.AreEqual("項目36", cb.Text)
        End Sub

        <Test>
        Public Sub CB選擇清單_closed_without_a_pick_keeps_the_old_value()
            Dim cb = 清單(30)
            回應(Of 下拉清單_1)(Sub() CB選擇清單(cb, "原值"), Sub(f) f.Close())
            ' Closing the list without picking leaves PPAA empty and the box's text at its
            ' starting value.
            Assert.AreEqual("", PPAA)
            Assert.AreEqual("原值", cb.Text)
        End Sub

        ''' <summary>
        ''' With 資料數 = 4, each call adds 10000 / 4 = 2500, so two calls give 5000. Five calls in all
        ''' still end at 10000.
        ''' </summary>
        <Test>
        Public Sub 進度條_fills_the_main_window_bar_in_equal_steps_up_to_10000()
            Dim 主視窗 As RALSATEC.RALSATEC = 表單.RALSATEC
            資料數 = 4 : 最終數 = 0
            SQL_Module.MyModule1.進度條()
            SQL_Module.MyModule1.進度條()
            Assert.AreEqual(5000, 主視窗.ToolStripProgressBar1.Value)
            For i = 1 To 3
                SQL_Module.MyModule1.進度條()
            Next
            Assert.AreEqual(10000, 主視窗.ToolStripProgressBar1.Value)
        End Sub
    End Class
End Namespace
