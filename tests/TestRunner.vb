Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs every <Fact> of this assembly under Mono, each on its own STA thread (the program's
''' forms need one) with a time limit, and ends with the line "N passed, N failed".
''' </summary>
Public Module TestRunner

    ''' <summary>
    ''' Each test gets two minutes; a test still running after that counts as failed.
    ''' </summary>
    Private Const TIMEOUT_MS As Integer = 120000

    Public Function Main(ByVal args() As String) As Integer
        Dim passed As Integer = 0
        Dim failed As Integer = 0
        ' Only public methods that carry Fact are taken. An argument keeps those whose Type.Method
        ' name contains it, so "StartTests.Valid" keeps only ValidateIniClearsInvalidValues.
        ' Sorting keeps the output order stable.
        Dim tests = From t In GetType(TestRunner).Assembly.GetTypes()
                    From m In t.GetMethods()
                    Where m.GetCustomAttributes(GetType(FactAttribute), False).Length > 0
                    Where args.Length = 0 OrElse (t.Name & "." & m.Name).Contains(args(0))
                    Order By t.Name, m.Name
                    Select m
        For Each m As MethodInfo In tests
            Dim failure As Exception = Nothing
            ' The lambda stores the result in failure, which is read only after Join.
            Dim worker As New Thread(Sub() failure = Run(m))
            ' This must be set before Start, because the apartment state cannot change once the
            ' thread runs.
            worker.SetApartmentState(ApartmentState.STA)
            worker.Start()
            If Not worker.Join(TIMEOUT_MS) Then
                failure = New TimeoutException("no end after " & TIMEOUT_MS & " ms (a dialog left open?)")
                worker.Abort()
            End If
            If failure Is Nothing Then
                passed += 1
                Console.WriteLine("PASS " & m.DeclaringType.Name & "." & m.Name)
            Else
                failed += 1
                Console.WriteLine("FAIL " & m.DeclaringType.Name & "." & m.Name & ": " & failure.ToString())
            End If
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' Exit code 0 needs at least one pass and no failure, so a filter that matches nothing
        ' also returns 1.
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function

    Private Function Run(ByVal m As MethodInfo) As Exception
        Try
            ' A fresh fixture for each test keeps instance state apart, and the Finally disposes
            ' it even when the test throws.
            Dim fixture As Object = Activator.CreateInstance(m.DeclaringType)
            Try
                m.Invoke(fixture, Nothing)
            Finally
                If TypeOf fixture Is IDisposable Then DirectCast(fixture, IDisposable).Dispose()
            End Try
            Return Nothing
        Catch ex As TargetInvocationException
            Return ex.InnerException
        Catch ex As Exception
            Return ex
        End Try
    End Function

End Module
