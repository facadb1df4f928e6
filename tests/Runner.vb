' Runs every public Sub of the classes whose names end in Tests, one after another on this one
' thread (Windows Forms wants its forms and timers on one thread), and prints the tally.
Module Runner
    Function Main() As Integer
        Dim passed, failed As Integer
        For Each testClass In GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests"))
            For Each test In testClass.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                Try
                    test.Invoke(Activator.CreateInstance(testClass), Nothing)
                    passed += 1
                    Console.WriteLine("pass " & testClass.Name & "." & test.Name)
                Catch ex As Reflection.TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & testClass.Name & "." & test.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module
