Imports System.Diagnostics
Imports System.Reflection
Imports Xunit

''' <summary>
''' Runs a test where the program runs: in a process of its own, started from this folder with
''' MONO_IOMAP=all as the README starts RenlaLix.exe, so that Application.StartupPath is the folder
''' holding the program's run-time files (FoodForm\...). In the test host it is the host's folder.
''' </summary>
Public Module ProgramFolder

    Private Started As Boolean

    ''' <summary>
    ''' The start of that process: runs the one test method its arguments name.
    ''' </summary>
    <STAThread>
    Public Function Main(ByVal Args() As String) As Integer
        Started = True
        Dim Test As Type = GetType(ProgramFolder).Assembly.GetType(Args(0))
        Try
            Test.GetMethod(Args(1)).Invoke(Activator.CreateInstance(Test), Nothing)
            Return 0
        Catch Ex As TargetInvocationException
            Console.Error.WriteLine(Ex.InnerException)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' In the test host, runs the test again in that process and asserts it passed there; True then.
    ''' </summary>
    Public Function RanInProgramFolder(ByVal Test As Type, ByVal Method As String) As Boolean
        If Started Then Return False
        ' CodeBase: the test host runs a shadow copy, away from the program's files.
        Dim Start As New ProcessStartInfo("mono", """" & New Uri(GetType(ProgramFolder).Assembly.CodeBase).LocalPath & """ " & Test.FullName & " " & Method) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using Child As Process = Process.Start(Start)
            Dim Errors As String = Child.StandardError.ReadToEnd()
            Child.WaitForExit()
            Assert.True(Child.ExitCode = 0, Errors)
        End Using
        Return True
    End Function

End Module
