Imports System.IO

''' <summary>
''' Fresh copies of the built Static.mdb, User.mdb and FoodList.mdb in a new folder made the current one,
''' as the program finds them beside RenlaLix.exe; Dispose goes back to the folder before.
''' </summary>
Public Class FreshDatabases
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "RenlaLix-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Before As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(Folder)
        For Each Name As String In {"Static.mdb", "User.mdb", "FoodList.mdb"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(Folder, Name))
        Next
        ' The program writes its pages and charts into ReportsTemp beside it.
        Directory.CreateDirectory(Path.Combine(Folder, "ReportsTemp"))
        Environment.CurrentDirectory = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Before
    End Sub

End Class
