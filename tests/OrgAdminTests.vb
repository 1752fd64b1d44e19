Namespace Tests
    <TestFixture>
    Public Class OrgAdminTests
        ' This computer's row of HabitData.mdb (beside the exe) as SQL_清單欄位查詢 leaves it in Acdr.
        Private Function 間距列() As String
            SQL_電腦預設值.SQL_清單欄位查詢()
            Dim 值 = ""
            If Acdr.Read Then 值 = String.Join("", {"L_1_1", "L_2_1", "L_3_1", "L_1_2", "L_2_2", "L_3_2"}.Select(Function(c) If(CBool(Acdr(c)), "1", "0")))
            Access1.Close()
            Return 值
        End Function

        <Test>
        Public Sub 間距設定存檔_inserts_this_computers_row_then_updates_one_group()
            SQL_連線字串_本機()
            電腦識別碼 = "間距_" & Guid.NewGuid().ToString("N")
            Assert.AreEqual("", 間距列())
            SQL_Module.MyModule1.間距設定存檔_2()
            Assert.AreEqual("010000", 間距列())
            SQL_Module.MyModule1.間距設定存檔_6()
            SQL_Module.MyModule1.間距設定存檔_1()
            Assert.AreEqual("100001", 間距列())
        End Sub
    End Class
End Namespace
