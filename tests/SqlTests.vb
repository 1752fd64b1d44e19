Imports System.Data.SqlClient

Namespace Tests
    <TestFixture>
    Public Class SqlTests
        <SetUp>
        Public Sub 準備()
            連線("31")
            執行("CREATE TABLE 測試表 (名稱 nvarchar(50), 數量 int, 啟用 bit, 金額 money, 比例 float, 日期 datetime, 圖片 image)")
        End Sub

        <TearDown>
        Public Sub 清除()
            執行("DROP TABLE 測試表")
        End Sub

        <Test>
        Public Sub A_row_written_by_a_batch_is_read_back_with_the_types_the_code_expects()
            執行("INSERT INTO 測試表 (名稱, 數量, 啟用, 金額, 比例, 日期) VALUES (N'甲', 3, N'1', 12.5, 0.25, '2025-04-01 08:30:00')")
            ConnOpen()
            SQL1 = "SELECT TOP (1) 名稱, 數量, 啟用, 金額, 比例, 日期, ISNULL(圖片, NULL) AS 空 FROM 測試表"
            CmdSet_For_dr()
            Assert.IsTrue(dr.Read)
            Assert.AreEqual("甲", dr("名稱"))
            Assert.AreEqual(3, dr("數量"))
            Assert.AreEqual(True, dr("啟用"))
            Assert.AreEqual(12.5D, dr("金額"))
            Assert.AreEqual(0.25, dr("比例"))
            Assert.AreEqual(New DateTime(2025, 4, 1, 8, 30, 0), dr("日期"))
            dr.Close()
        End Sub

        <Test>
        Public Sub Parameters_and_image_files_are_stored_and_filled_into_a_grid_table()
            Dim 檔案 = Path.GetTempFileName()
            File.WriteAllBytes(檔案, {1, 2, 3, 250})
            ConnOpen()
            cmd.Parameters.Clear()
            PA49 = 檔案
            SQL1 = "INSERT INTO 測試表 (名稱, 圖片) SELECT N'圖', @binary_file"
            CmdSet_For_dr_pic()
            dr.Close()
            cmd.Parameters.Clear()
            ConnOpen()
            cmd.Parameters.AddWithValue("@名稱", "乙")
            cmd.Parameters.AddWithValue("@數量", 7)
            SQL1 = "INSERT INTO 測試表 (名稱, 數量) VALUES (@名稱, @數量)"
            CmdSet_For_dr()
            dr.Close()
            cmd.Parameters.Clear()
            ConnOpen()
            SQL1 = "SELECT 名稱, 數量, 圖片 FROM 測試表 ORDER BY 名稱"
            CmdSet_For_DGV()
            Dim 表 As New DataTable
            da.Fill(表)
            Assert.AreEqual(2, 表.Rows.Count)
            Assert.AreEqual(New Byte() {1, 2, 3, 250}, 表.Rows(1)("圖片"))
            Assert.AreEqual(7, 表.Rows(0)("數量"))
            File.Delete(檔案)
        End Sub

        <Test>
        Public Sub A_bad_statement_comes_back_as_SqlException()
            ConnOpen()
            SQL1 = "SELECT * FROM 沒有這個表"
            Assert.Throws(Of SqlException)(Sub() CmdSet_For_dr())
        End Sub

        <Test>
        Public Sub A_cross_catalog_name_reads_the_other_catalog()
            連線("32")
            執行("UPDATE 版本號管理 SET 系統認證版本號 = N'OTHER'")
            連線("31")
            ConnOpen()
            SQL1 = "SELECT 系統認證版本號 FROM [GF32-ERP-SYS].dbo.版本號管理"
            CmdSet_For_dr()
            Assert.IsTrue(dr.Read)
            Assert.AreEqual("OTHER", dr(0))
            dr.Close()
        End Sub
    End Class
End Namespace
