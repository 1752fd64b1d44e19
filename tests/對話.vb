Namespace Tests
    ' Answers the modal windows that a job opens: while 動作 runs, each window of type T that shows
    ' is handed to 回應, which must close it. Returns how many were answered.
    Module 對話
        Function 回應(Of T As Form)(動作 As Action, 回應動作 As Action(Of T)) As Integer
            Dim 次數 = 0
            Dim 計時 As New Timer With {.Interval = 30}
            AddHandler 計時.Tick, Sub()
                                    For Each f In Application.OpenForms.OfType(Of T).Where(Function(x) x.Visible).ToList()
                                        次數 += 1
                                        回應動作(f)
                                    Next
                                End Sub
            計時.Start()
            Try
                動作()
            Finally
                計時.Stop()
                計時.Dispose()
            End Try
            Return 次數
        End Function

        ' Closes every open window (closing the main window calls Application.Exit) and lets the
        ' waiting messages take the quit messages that Exit leaves behind, so the next dialog stays open.
        Sub 關閉全部()
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                f.Close()
            Next
            For i = 1 To 5
                Application.DoEvents()
            Next
        End Sub

        ' The default instances of the program's forms, as the program reaches them.
        ReadOnly Property 表單 As Object
            Get
                Return Global.My.MyProject.Forms
            End Get
        End Property
    End Module
End Namespace
