Imports System.IO

''' <summary>
''' The desktop's opener for a test: an xdg-open first on PATH (and Mono's help viewer) that only notes
''' what it is asked to open, so no browser starts and no outside host is reached.
''' </summary>
Public Class FakeOpener
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "RenlaLix-opener-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Log As String = Path.Combine(Folder, "opened")
    Private ReadOnly PathBefore As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Log & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Folder, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & PathBefore)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "xdg-open")
    End Sub

    ''' <summary>
    ''' What it was asked to open, once there are Count (or after 5 s).
    ''' </summary>
    Public Function Opened(ByVal Count As Integer) As String()
        For Wait As Integer = 1 To 100
            If File.Exists(Log) AndAlso File.ReadAllLines(Log).Length >= Count Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Return If(File.Exists(Log), File.ReadAllLines(Log), New String() {})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", PathBefore)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        Directory.Delete(Folder, True)
    End Sub

End Class
