Imports System.Reflection

''' <summary>
''' Runs every &lt;Fact&gt; of this assembly on the one UI thread, in name order, and ends with the line
''' "N passed, N failed". An argument runs only the tests whose names hold it; "-name", all the others.
''' </summary>
Module Kosucu
    <STAThread>
    Function Main(ByVal args As String()) As Integer
        Dim passed As Integer, failed As Integer
        Dim tests = From t In GetType(Kosucu).Assembly.GetTypes()
                    From m In t.GetMethods()
                    Where m.GetCustomAttributes(GetType(FactAttribute), False).Any()
                    Order By t.Name, m.Name
                    Select m
        For Each m As MethodInfo In tests
            Dim name As String = m.DeclaringType.Name & "." & m.Name
            If args.Length > 0 AndAlso name.Contains(args(0).TrimStart("-"c)) = args(0).StartsWith("-") Then Continue For
            Try
                m.Invoke(Activator.CreateInstance(m.DeclaringType), Nothing)
                passed += 1
                Console.WriteLine("PASS " & name)
            Catch ex As TargetInvocationException
                failed += 1
                Console.WriteLine("FAIL " & name & ": " & ex.InnerException.ToString())
            End Try
            Yardimci.Temizle()
        Next
        Console.WriteLine(String.Format("{0} passed, {1} failed", passed, failed))
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module
