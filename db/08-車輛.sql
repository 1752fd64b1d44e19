-- Vehicle sales and repair (車輛銷售管理, 車輛銷售報表): records, their lines, the stock-out rows they
-- write, the customers they save, the materials and suppliers they list, the report's years and the
-- footer notes of the checkout bill.
CREATE TABLE 車輛銷售控制表 (
    控制表單號 nvarchar(20), 狀態 nvarchar(20),
    廠牌 nvarchar(50), 年份型式 nvarchar(50), 引擎號碼 nvarchar(50),
    買入日期 nvarchar(20), 買入牌照號碼 nvarchar(20), 買入顏色 nvarchar(50),
    買入車主名稱 nvarchar(50), 買入車主電話 nvarchar(50), 買入車主地址 nvarchar(200),
    買入進價 money, 買入經手人 nvarchar(50), 支出合計 money, 買入總成本 money,
    賣出日期 nvarchar(20), 賣出牌照號碼 nvarchar(20), 賣出顏色 nvarchar(50),
    賣出車主名稱 nvarchar(50), 賣出車主電話 nvarchar(50), 賣出車主地址 nvarchar(200),
    賣出售價 money, 賣出經手人 nvarchar(50), 備註 nvarchar(500), 檢測日期 nvarchar(20),
    已交車 bit, 進廠里程 nvarchar(20), 出廠里程 nvarchar(20)
)
GO
CREATE TABLE 車輛銷售明細表 (
    流水號 nvarchar(20), 控制表單號 nvarchar(20), 項次 nvarchar(10), 各項支出名稱 nvarchar(200),
    數量 decimal(18, 2), 金額 money, 成本 money, 備註 nvarchar(200), 料號 nvarchar(50),
    已儲存 bit, 狀態 nvarchar(20)
)
GO
CREATE TABLE 倉儲明細表 (
    流水號 nvarchar(20), 申請人 nvarchar(50), 申請日期 nvarchar(20), 料號 nvarchar(50),
    入庫數量 decimal(18, 2), 單價 money, 備註 nvarchar(200), 出庫數量 decimal(18, 2),
    狀態 nvarchar(20), 控制表單號 nvarchar(20)
)
GO
CREATE TABLE 客戶資料表 (
    流水號 nvarchar(20), 簡稱 nvarchar(50), 客戶名稱 nvarchar(100), 公司電話 nvarchar(50), 地址 nvarchar(200),
    負責人 nvarchar(50), 負責人電話 nvarchar(50), 聯繫人1 nvarchar(50), 聯繫人1電話 nvarchar(50), 聯繫人1郵件 nvarchar(100),
    聯繫人2 nvarchar(50), 聯繫人2電話 nvarchar(50), 聯繫人2郵件 nvarchar(100), 客戶車號 nvarchar(20), 備註 nvarchar(500)
)
GO
CREATE TABLE 物料資料庫 (
    料號 nvarchar(50), 品名 nvarchar(200), 廠牌 nvarchar(50), 車種年份 nvarchar(50), 狀態 nvarchar(20),
    成本 money, 供應商編號 nvarchar(20)
)
GO
CREATE TABLE 供應商資料表 (供應商編碼 nvarchar(20), 公司名 nvarchar(100), 供應商簡稱 nvarchar(20))
GO
CREATE TABLE 供應商類別 (編碼 nvarchar(20), 類別 nvarchar(50))
GO
CREATE TABLE 年份清單 (年份 nvarchar(10))
GO
ALTER TABLE 系統預設值 ADD 列印1 nvarchar(500)
GO
ALTER TABLE 系統預設值 ADD 列印2 nvarchar(500)
GO
ALTER TABLE 系統預設值 ADD 列印3 nvarchar(500)
GO
ALTER TABLE 系統預設值 ADD 列印4 nvarchar(500)
GO
