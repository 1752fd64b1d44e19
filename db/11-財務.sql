-- Finance: the chart of accounts, the vouchers (公帳控制表, one row per voucher) and their lines
-- (公帳流水帳), the years of the statement, the exchange rates and the sign-off titles of the
-- voucher-pasting sheet; the ledgers (公司清單) come from 09-使用者.sql. Read by 財務_決算表, 財務_選擇帳本, 財務_收支單一覽表 and 匯率管理.
CREATE TABLE 會計科目 (
    編號 nvarchar(20),
    第一階 nvarchar(50), 第二階 nvarchar(50), 會計科目 nvarchar(100),
    層級 nvarchar(2),
    英文名稱 nvarchar(100), 附註 nvarchar(200),
    統制科目 bit NOT NULL DEFAULT 0, 抵銷科目 bit NOT NULL DEFAULT 0, 停用 bit NOT NULL DEFAULT 0,
    顯示 bit NOT NULL DEFAULT 1, 顯示_1 bit NOT NULL DEFAULT 1
)
GO
CREATE TABLE 公帳控制表 (
    支付單號 nvarchar(50),
    申請人 nvarchar(50), 申請日期 nvarchar(10),
    審核人 nvarchar(50) NOT NULL DEFAULT N'', 審核日期 nvarchar(10) NOT NULL DEFAULT N'',
    會計 nvarchar(50), 作帳日期 nvarchar(10), 出納 nvarchar(50), 出納日期 nvarchar(10),
    備註 nvarchar(200), 公司編號 nvarchar(50),
    流動 bit NOT NULL DEFAULT 0, 平帳 bit NOT NULL DEFAULT 0,
    核准圖檔 nvarchar(50), 簽名編碼 nvarchar(50)
)
GO
CREATE TABLE 公帳流水帳 (
    流水號 nvarchar(50),
    銀行 nvarchar(50) NOT NULL DEFAULT N'台幣現金',
    日期 nvarchar(10),
    類別 nvarchar(20),
    收入 money NOT NULL DEFAULT 0, 支出 money NOT NULL DEFAULT 0,
    明細 nvarchar(200), 人員 nvarchar(50), 支付單號 nvarchar(50), 項次 int,
    會計 bit NOT NULL DEFAULT 0, 出納 bit NOT NULL DEFAULT 0, 現金 bit NOT NULL DEFAULT 0,
    備用金 bit NOT NULL DEFAULT 0, 公帳 bit NOT NULL DEFAULT 0, 支票 bit NOT NULL DEFAULT 0,
    出納日期 nvarchar(10),
    零用金 money NOT NULL DEFAULT 0, 支票數 money NOT NULL DEFAULT 0,
    匯率 float NOT NULL DEFAULT 1,
    備註 nvarchar(200),
    含稅 bit
)
GO
INSERT INTO 年份清單 (年份) VALUES (2020), (2021), (2022), (2023), (2024), (2025), (2026), (2027), (2028), (2029), (2030)
GO
CREATE TABLE 歷史匯率表 (
    年 nvarchar(4),
    月 nvarchar(2),
    買進匯率 float, 賣出匯率 float, 中心匯率 float, 美金匯率 float
)
GO
CREATE TABLE 匯率表 (
    對應 nvarchar(50),
    匯率 float
)
GO
INSERT INTO 匯率表 (對應, 匯率) VALUES (N'人民幣兌台幣', 4.4)
GO
