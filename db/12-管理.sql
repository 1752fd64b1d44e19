-- Admin screens: the list of company databases (read in catalog TORRIDOR-IP-DATE02) whose
-- 版本號管理 系統執行檔版本管理 sets, the update site's FTP account per server region, and the
-- language of the supplier categories.
CREATE TABLE GF資料庫清單 (資料庫 nvarchar(100))
GO
CREATE TABLE FTP資料庫管理 (
    地區 nvarchar(50), FTP地址 nvarchar(200), FTP帳號 nvarchar(50), FTP密碼 nvarchar(50), FTP物理位置 nvarchar(200)
)
GO
-- The update site of a run: the FTP server that ./start serves from data/ftp (anonymous, writable)
INSERT INTO FTP資料庫管理 (地區, FTP地址, FTP帳號, FTP密碼, FTP物理位置) VALUES
    (N'正式', N'ftp://127.0.0.1:14321/', N'anonymous', N'', N'data/ftp/'),
    (N'測試', N'ftp://127.0.0.1:14321/', N'anonymous', N'', N'data/ftp/')
GO
ALTER TABLE 供應商類別 ADD 語言 nvarchar(20)
GO
UPDATE 版本號管理 SET 手機認證版本號 = N'2025040401', IOS認證版本號 = N'2025040401', IOS送審版本號 = N'2025040401'
GO
