Imports System.Reflection

' Runs every public method of the classes whose name ends in "Tests" (or those whose name holds the first
' argument), each on fresh data, and ends with the line "N passed, N failed".
Module Runner

    ''' <summary>
    ''' en-GB is set first, so CDate and the tests' date text read the day before the month.
    ''' Fixture.Reset runs before each test, and only exceptions thrown inside a test count as
    ''' failures. The exit code is 0 only when nothing failed and at least one test ran, so a name
    ''' filter that matches nothing fails.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        For Each testClass As Type In GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            ' Instance and DeclaredOnly leave out shared helpers and inherited methods, so only
            ' the tests themselves run.
            For Each test As MethodInfo In testClass.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                Dim name As String = testClass.Name & "." & test.Name
                If args.Length > 0 AndAlso Not name.Contains(args(0)) Then Continue For
                Try
                    Fixture.Reset()
                    test.Invoke(Activator.CreateInstance(testClass), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & name & ": " & ex.InnerException.Message)
                End Try
            Next
        Next
        Console.WriteLine("{0} passed, {1} failed", passed, failed)
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    ''' <summary>
    ''' Values are compared as text, so 0 matches "0" and Nothing matches "".
    ''' </summary>
    Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Convert.ToString(expected) <> Convert.ToString(actual) Then Throw New Exception(what & ": expected [" & Convert.ToString(expected) & "], got [" & Convert.ToString(actual) & "]")
    End Sub

End Module
