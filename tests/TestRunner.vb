' Runs every test on this thread, where the program's default forms live, lists the failures and
' ends with "N passed, N failed"; the exit code is 1 when a test failed or none ran.
Module TestRunner
    <STAThread>
    Function Main() As Integer
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        runner.Load(GetType(TestRunner).Assembly, New Dictionary(Of String, Object) From {{"NumberOfTestWorkers", 0}})
        Dim result As ITestResult = runner.Run(TestListener.NULL, TestFilter.Empty)
        Report(result)
        Console.WriteLine(result.PassCount & " passed, " & result.FailCount & " failed")
        Return If(result.FailCount = 0 AndAlso result.PassCount > 0, 0, 1)
    End Function

    Private Sub Report(result As ITestResult)
        If Not result.HasChildren AndAlso result.ResultState.Status = TestStatus.Failed Then
            Console.WriteLine("FAILED " & result.FullName & ": " & result.Message & vbLf & result.StackTrace)
        End If
        For Each child As ITestResult In result.Children
            Report(child)
        Next
    End Sub
End Module
