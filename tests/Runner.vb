Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs every public Sub of the modules named ...Tests, in order, on this one (UI) thread, and
''' ends with "N passed, N failed".
''' </summary>
Module Runner

    <STAThread>
    Function Main() As Integer
        Dim home = Path.Combine(Path.GetTempPath(), "ixdim-tests-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(home, "data"))
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
        Dim passed = 0, failed = 0
        For Each suite In Assembly.GetExecutingAssembly().GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            For Each test In suite.GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.ReturnType Is GetType(Void) And m.GetParameters().Length = 0).OrderBy(Function(m) m.MetadataToken)
                Try
                    test.Invoke(Nothing, Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & suite.Name & "." & test.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & suite.Name & "." & test.Name & ": " & ex.InnerException.ToString())
                Finally
                    For Each form In Application.OpenForms.Cast(Of Form).ToList()
                        form.Dispose()
                    Next
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception("expected: " & what)
    End Sub

    Sub Same(expected As Object, actual As Object, Optional what As String = "")
        If Not Equals(expected, actual) Then Throw New Exception(what & " expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
    End Sub

End Module
