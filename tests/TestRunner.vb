' The test runner: runs every method marked <Test> in this assembly, prints one line a test
' and a last line "N passed, N failed", and ends with a non-zero code when a test fails.
Imports System.Reflection

''' <summary>
''' Only methods can carry this mark; the runner runs each method that has it.
''' </summary>
<AttributeUsage(AttributeTargets.Method)>
Public Class TestAttribute
    Inherits Attribute
End Class

Public Class AssertFailed
    Inherits Exception
    Public Sub New(m As String)
        MyBase.New(m)
    End Sub
End Class

Public Module Check
    Public Sub IsTrue(v As Boolean, Optional what As String = "")
        If Not v Then Throw New AssertFailed("expected true: " & what)
    End Sub
    Public Sub IsFalse(v As Boolean, Optional what As String = "")
        If v Then Throw New AssertFailed("expected false: " & what)
    End Sub
    Public Sub Equal(expected As Object, actual As Object, Optional what As String = "")
        ' Equal passes when Object.Equals does, or when both values are numeric, the expected one
        ' is not a string, and they are equal as Decimal; so Equal(3, 3.0) passes, while
        ' Equal("3", 3) does not.
        If Not Object.Equals(expected, actual) AndAlso Not (IsNumeric(expected) AndAlso IsNumeric(actual) AndAlso Not TypeOf expected Is String AndAlso CDec(expected) = CDec(actual)) Then
            Throw New AssertFailed(what & " expected <" & Convert.ToString(expected) & "> got <" & Convert.ToString(actual) & ">")
        End If
    End Sub
    ''' <summary>
    ''' Any exception counts as success; the failure is thrown after the Try, so Throws cannot catch
    ''' its own failure.
    ''' </summary>
    Public Sub Throws(a As Action, Optional what As String = "")
        Try
            a()
        Catch ex As Exception
            Return
        End Try
        Throw New AssertFailed("expected an exception: " & what)
    End Sub
End Module

Public Module TestRunner
    Sub Main(args As String())
        Dim passed = 0, failed = 0
        ' Public static and instance methods of every type in the assembly are taken, sorted by
        ' type name and then by method name, so the order of a run is always the same.
        Dim tests = (From t In GetType(TestRunner).Assembly.GetTypes()
                     From m In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static)
                     Where m.GetCustomAttributes(GetType(TestAttribute), False).Length > 0
                     Order By t.Name, m.Name
                     Select t, m).ToList()
        For Each x In tests
            Dim name = x.t.Name & "." & x.m.Name
            ' With arguments, a test runs only if its Type.Method name contains one of them; with
            ' none, all tests run.
            If args.Length > 0 AndAlso Not args.Any(Function(a) name.Contains(a)) Then Continue For
            Try
                ' Each instance method gets a new object, so no field state passes from one test
                ' to the next.
                Dim target = If(x.m.IsStatic, Nothing, Activator.CreateInstance(x.t))
                x.m.Invoke(target, Nothing)
                passed += 1
                Console.WriteLine("PASS " & name)
            Catch ex As Exception
                ' Invoke wraps what the test throws in TargetInvocationException, so the inner
                ' exception is unwrapped to report the test's own message.
                Dim e = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
                failed += 1
                Console.WriteLine("FAIL " & name & ": " & e.GetType().Name & ": " & e.Message)
                Console.WriteLine(e.StackTrace)
            End Try
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' The exit code is 1 if any test failed, and 0 otherwise.
        Environment.Exit(If(failed = 0, 0, 1))
    End Sub
End Module
