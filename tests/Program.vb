Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal

Namespace Tests
    ' Runs the tests of this assembly on the main thread through NUnit's own runner, prints each
    ' failure and the closing line "N passed, N failed"; the exit code is the number of failures.
    Module Program
        <STAThread>
        Function Main(args As String()) As Integer
            Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
            runner.Load(GetType(Program).Assembly, New Dictionary(Of String, Object) From {{"NumberOfTestWorkers", 0}})
            Dim filter As ITestFilter = TestFilter.Empty
            If args.Length > 0 Then filter = TestFilter.FromXml("<filter><test re=""1"">" & args(0) & "</test></filter>")
            Dim result = runner.Run(TestListener.NULL, filter)
            Dim 失敗 = 0, 通過 = 0
            For Each r In 葉(result)
                If r.ResultState.Status = TestStatus.Passed Then
                    通過 += 1
                ElseIf r.ResultState.Status = TestStatus.Failed Then
                    失敗 += 1
                    Console.WriteLine("FAIL " & r.FullName & ": " & r.Message & vbLf & r.StackTrace)
                End If
            Next
            Console.WriteLine(通過 & " passed, " & 失敗 & " failed")
            Return If(失敗 > 0 OrElse 通過 = 0, 1, 0)
        End Function

        Private Iterator Function 葉(r As ITestResult) As IEnumerable(Of ITestResult)
            If Not r.HasChildren Then Yield r : Return
            For Each c In r.Children
                For Each x In 葉(c)
                    Yield x
                Next
            Next
        End Function
    End Module
End Namespace
