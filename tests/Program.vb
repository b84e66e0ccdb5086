Imports System.Reflection

''' <summary>
''' Runs every public method of the classes named *Tests (or those whose names contain an
''' argument) on this one thread, as the program runs its forms, and prints "N passed, N failed".
''' </summary>
Module Program
    <STAThread>
    Function Main(ByVal Args As String()) As Integer
        Dim Passed As Integer = 0, Failed As Integer = 0
        For Each TestClass As Type In GetType(Program).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests"))
            For Each Test As MethodInfo In TestClass.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If Args.Length > 0 AndAlso Not Args.Any(Function(a) Test.Name.Contains(a)) Then Continue For
                Try
                    Test.Invoke(Activator.CreateInstance(TestClass), Nothing)
                    Passed += 1
                    Console.WriteLine("PASS " & TestClass.Name & "." & Test.Name)
                Catch ex As TargetInvocationException
                    Failed += 1
                    Console.WriteLine("FAIL " & TestClass.Name & "." & Test.Name & ": " & ex.InnerException.ToString())
                Finally
                    Helpers.CloseProgram()
                End Try
            Next
        Next
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Return If(Failed = 0 AndAlso Passed > 0, 0, 1)
    End Function
End Module
