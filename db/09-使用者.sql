-- Users and permissions: the organisation lists the user screen cascades through, the title defaults,
-- the cross-department grants of 部門權限設定, and the code tables of 系統編碼規則 (years, company codes; its titles
-- table 公司稱謂清單 comes from 05-公文.sql). GCM*清單, 系統權限預設表 and 系統跨部門權限表 come from 07-組織.sql,
-- 年份清單 from 08-車輛.sql.
CREATE TABLE 系統跨部門權限表_暫存檔 (
    職稱 nvarchar(50), 時效 nvarchar(50), 授權 bit
)
GO
CREATE TABLE 公司清單 (
    公司編號 nvarchar(50),
    是否 bit NOT NULL DEFAULT 0
)
GO
