' Runs each Public method of Module Tests inside the message loop, after what Sub Main does before
' it opens the window, and closes the windows that a test left open. Key handling (ProcessCmdKey)
' runs only in that loop, so a test that sends keys is Async and waits in it.
Module Program
    Private passed As Integer, failed As Integer

    Function Main() As Integer
        InitGlobals()
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        RunAll()
        Application.Run()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return IIf(failed > 0, 1, 0)
    End Function

    Private Async Sub RunAll()
        For Each m In GetType(Tests).GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
            Try
                Dim running As Object = m.Invoke(Nothing, Nothing)
                If TypeOf running Is Task Then Await CType(running, Task)
                passed += 1
            Catch ex As Exception
                failed += 1
                Console.WriteLine("FAILED " & m.Name & ": " & If(TypeOf ex Is Reflection.TargetInvocationException, ex.InnerException, ex).ToString)
            End Try
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                frm.Dispose()
            Next
        Next
        Application.ExitThread()
    End Sub
End Module
