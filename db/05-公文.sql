-- Official documents: 公告, 文件, 疏文 and 簽呈 keep their rows in 簽呈控制表 (told apart by
-- 文件類型), 公函 in 公函控制表; 簽呈 takes its approver lists from 公司稱謂清單. Dates are ROC text
-- "yyy/MM/dd"; serials are the ROC date and a counter.
CREATE TABLE 簽呈控制表 (
    流水號 nvarchar(20),
    檔案名稱 nvarchar(200), 選擇日期 nvarchar(20),
    主旨 nvarchar(max), 說明 nvarchar(max), 擬辦 nvarchar(max),
    敬陳一 nvarchar(50), 敬陳二 nvarchar(50),
    敬會一 nvarchar(50), 敬會二 nvarchar(50), 敬會三 nvarchar(50), 敬會四 nvarchar(50), 敬會五 nvarchar(50),
    已儲存 bit NOT NULL DEFAULT 0, 已作廢 bit NOT NULL DEFAULT 0,
    文件類型 nvarchar(20), 開單人 nvarchar(50), 標題 nvarchar(200) DEFAULT N''
)
GO
CREATE TABLE 公函控制表 (
    流水號 nvarchar(20), 發文日期 nvarchar(20), 承辦人 nvarchar(50),
    受文者 nvarchar(200), 速別 nvarchar(20), 密等及解密條件 nvarchar(50), 附件 nvarchar(200),
    主旨 nvarchar(max), 說明 nvarchar(max), 正本 nvarchar(200), 副本 nvarchar(200),
    已儲存 bit NOT NULL DEFAULT 0, 已作廢 bit NOT NULL DEFAULT 0,
    手機 nvarchar(50), 標題 nvarchar(200)
)
GO
CREATE TABLE 公司稱謂清單 (
    使用位置 nvarchar(50),
    編號一 nvarchar(50), 編號二 nvarchar(50), 編號三 nvarchar(50), 編號四 nvarchar(50),
    編號五 nvarchar(50), 編號六 nvarchar(50), 編號七 nvarchar(50)
)
GO
-- 公函 shows the address, telephone, fax and short name of the site; empty until the site fills them in.
UPDATE 系統預設值 SET 地址 = N'' WHERE 地址 IS NULL
GO
UPDATE 系統預設值 SET 電話 = N'' WHERE 電話 IS NULL
GO
UPDATE 系統預設值 SET 傳真 = N'' WHERE 傳真 IS NULL
GO
UPDATE 系統預設值 SET 簡稱 = N'' WHERE 簡稱 IS NULL
GO
