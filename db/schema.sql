-- Schema applied to every new catalog by the SQL Server stand-in (stubs/SqlServer).
-- T-SQL; statements are separated by GO lines or ";".
CREATE TABLE 版本號管理 (
    系統認證版本號 nvarchar(50),
    系統鎖定 bit,
    小更新1 nvarchar(50)
)
GO
