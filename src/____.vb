' Keeps the program's shared state as public fields of one module, so any code in the project can
' read and write the same values without passing them along. No code runs here. Fields without an
' initialiser start at their type defaults (Nothing, zero or False), so readers must handle unset
' values until other code assigns them.
Namespace RALSATEC
Module 全域變數
    ''' <summary>
    ''' In a comma list closed by one As clause, every name gets that type, so each name here is a
    ''' String.
    ''' </summary>
    Public 圖片庫, 系統語言, 進度條後墜, 登入人IP, 登入人級別, 介面, 行政採購簽核級別基數, 建築採購簽核級別基數, 版本號, 資料庫版本, g_conn_type As String '全域變數
    Public Target, Target1, Target2, FTP帳號, FTP密碼, gUserName, FTP物理位置 As String
    Public 比例1, 比例2, 比例3, 分母, 密碼時限, 工程圖庫限制 As Integer
    Public 分段1, 分段2, 分段3, 分段4 As Double
    Public 帳本數量 As Integer
    Public BBL1, BBL2, BBL3, BBL4, BBL5, BBL6, 資料庫編號 As String
    Public 版本 As String = "2025040401"
    Public 電腦識別碼, 已處理字串 As String
    Public PA, PA1, PA2, PA3, PA4, PA5, PA6, PA7, PA8, PA9, PA10 As String
    Public PA11, PA12, PA13, PA14, PA15, PA16, PA17, PA18, PA19, PA20 As String
    Public PA21, PA22, PA23, PA24, PA25, PA26, PA27, PA28, PA29, PA30 As String
    Public PA31, PA32, PA33, PA34, PA35, PA36, PA37, PA38, PA39, PA40 As String
    Public PA41, PA42, PA43, PA44, PA45, PA46, PA47, PA48, PA49, PA50 As String
    Public PA51, PA52, PA53, PA54, PA55, PA56, PA57, PA58 As String
    Public txt, 翻譯, 翻譯CH, 列印用SQL, 公司名稱, 倉儲資料庫, 物料關鍵字 As String
    Public 行, 列 As Integer
    Public DTP, DTP1, DTP2, DTP3 As String
    Public 低網, 登入人課別, 登入人部門, 登入人組別 As String
    ''' <summary>
    ''' An array bound is the top index, so AA(99) has 100 slots, 0 through 99.
    ''' </summary>
    Public AA(99) As String
    Public 通知訊息, 訊息類型 As String
    Public PPAA As String
    Public PPBB(3000), 帳本內容(99) As String
    Public NU1, NU2 As Double
    Public NN1 As Integer
    Public 訊息回應, 狀態 As String
    ''' <summary>
    ''' Co(0) has exactly one slot, while the arrays beside it have twelve.
    ''' </summary>
    Public Ao(11), Bo(11), Co(0), Dq(11), Eo(11) As String '傳票過帳專用SQL
    Public CC(200), H(9999) As Boolean
    Public 疏文單行內容(999) As String
    Public 圖片(1, 1), 表頭(200), 合約試算表頭(40) As String
    Public 圖片傳遞 As Image
    Public BL1, BL2, TW, EN As Boolean '布林值
    Public 多國語言啟用 As Boolean = False
    Public 判斷重登, 重登確認, 主頁開啟, 首次開啟, 物料查詢 As Boolean
    Public 測試線路啟用 As Boolean = False
    Public 風格啟用 As Boolean = False
    Public 低網速模式, 零用金選擇, 深色風格 As Boolean
    Public 內網線路, 車廠型態, 廟, 公司 As Boolean
    Public BL3, 全 As Boolean
    Public 不用WEB As Boolean = False
    Public AAA1, AAA2, AAA3, AAA4, AAA5, AAA6, AAA7, AAA8 As String
    Public FA As Integer
End Module
End Namespace
