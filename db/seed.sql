-- Seed rows inserted into every new catalog by the SQL Server stand-in (stubs/SqlServer), after schema.sql.
INSERT INTO 版本號管理 (系統認證版本號, 系統鎖定) VALUES (N'2025040401', 0)
GO
