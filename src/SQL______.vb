Imports System.Data.OleDb

Namespace RALSATEC
Module SQL_電腦預設值
    Friend Sub SQL_電腦預設值查詢()


    End Sub

    Friend Sub SQL_電腦預設值建檔()


    End Sub

    ''' <summary>
    ''' Called by the 間距設定存檔 routines before they read Acdr.
    ''' </summary>
    Friend Sub SQL_清單欄位查詢()


    End Sub

    Friend Sub SQL_清單欄位建檔()


    End Sub

    Friend Sub SQL_清單欄位修改1_2_3()


    End Sub

    Friend Sub SQL_清單欄位修改4_5_6()


    End Sub
End Module
End Namespace
