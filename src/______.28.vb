Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Namespace RALSATEC
''' <summary>
''' This window has no behaviour beyond its designer size and title.
''' </summary>
Public Class 個人帳號管理


End Class
End Namespace
