Imports System.Reflection

''' <summary>
''' Marks a test: a public Sub without parameters of a public class of this assembly.
''' </summary>
<AttributeUsage(AttributeTargets.Method)>
Public Class FactAttribute
    Inherits Attribute
End Class

''' <summary>
''' Runs every test on the main (UI) thread, one after the other, and ends with "N passed, N failed".
''' An argument restricts the run to the tests whose name contains it.
''' </summary>
Public Module Runner
    Public Function Main(ByVal args As String()) As Integer
        Dim passed, failed As Integer
        For Each t As Type In GetType(Runner).Assembly.GetTypes().OrderBy(Function(x) x.Name)
            For Each m As MethodInfo In t.GetMethods().Where(Function(x) x.GetCustomAttributes(GetType(FactAttribute), False).Any()).OrderBy(Function(x) x.MetadataToken)
                Dim name As String = t.Name & "." & m.Name
                If args.Length > 0 AndAlso Not name.Contains(args(0)) Then Continue For
                Try
                    m.Invoke(If(m.IsStatic, Nothing, Activator.CreateInstance(t)), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine(String.Format("{0} passed, {1} failed", passed, failed))
        Return If(failed = 0, 0, 1)
    End Function
End Module

''' <summary>
''' The checks the tests use.
''' </summary>
Public Module Check
    Public Sub AreEqual(ByVal expected As Object, ByVal actual As Object, Optional ByVal what As String = "")
        If Not Object.Equals(expected, actual) Then Throw New Exception(String.Format("{0}: expected <{1}>, got <{2}>", what, expected, actual))
    End Sub

    Public Sub IsTrue(ByVal condition As Boolean, Optional ByVal what As String = "")
        If Not condition Then Throw New Exception("not true: " & what)
    End Sub

    Public Sub Throws(Of T As Exception)(ByVal action As Action, Optional ByVal what As String = "")
        Try
            action()
        Catch ex As T
            Return
        End Try
        Throw New Exception("no " & GetType(T).Name & ": " & what)
    End Sub
End Module
