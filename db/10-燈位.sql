-- Temple lamps: the lamp wall, the yearly lamp types per wall section, lamp orders and
-- their lit positions. The believers are in 客戶資料表 (db/08-車輛.sql) and the lamp accounting
-- subjects in 會計科目 (db/11-財務.sql).
CREATE TABLE 燈位資料 (
    廳位 nvarchar(50),
    區編 nvarchar(50),
    牆柱位 nvarchar(50),
    列位 int,
    層位 int,
    編號 nvarchar(100)
)
GO
CREATE TABLE 燈區年度分配 (
    年度 nvarchar(10),
    區編 nvarchar(50),
    燈種 nvarchar(50),
    價格 int,
    科目編號 nvarchar(50),
    排序 nvarchar(10)
)
GO
CREATE TABLE 點燈控制表 (
    單號 nvarchar(50),
    日期 nvarchar(50),
    住址 nvarchar(200),
    電話 nvarchar(50),
    內容 nvarchar(200),
    金額 int,
    主任委員 nvarchar(50),
    收款人 nvarchar(50),
    姓名 nvarchar(50),
    財務單號 nvarchar(50),
    群組編號 nvarchar(50),
    已收款 bit NOT NULL DEFAULT 0,
    已點燈 bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE 點燈明細表 (
    流水號 nvarchar(20),
    控制表單號 nvarchar(50),
    姓名 nvarchar(50),
    燈種 nvarchar(50),
    金額 int,
    位置 nvarchar(100),
    年度 nvarchar(10)
)
GO
CREATE TABLE 點燈收款資料 (
    單號 nvarchar(50),
    項 int,
    姓名 nvarchar(50),
    會計科目 nvarchar(100),
    科目編號 nvarchar(50),
    內容 nvarchar(200),
    非點燈收款 int NOT NULL DEFAULT 0,
    CH1 bit NOT NULL DEFAULT 0, CH2 bit NOT NULL DEFAULT 0, CH3 bit NOT NULL DEFAULT 0, CH4 bit NOT NULL DEFAULT 0,
    CH5 bit NOT NULL DEFAULT 0, CH6 bit NOT NULL DEFAULT 0, CH7 bit NOT NULL DEFAULT 0, CH8 bit NOT NULL DEFAULT 0,
    CH9 bit NOT NULL DEFAULT 0, CH10 bit NOT NULL DEFAULT 0,
    性別 nvarchar(10),
    生肖 nvarchar(10)
)
GO
