Imports System.IO
Imports System.Reflection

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
        Environment.CurrentDirectory = Folder
        ' The program opens its databases once (InitializeDBConnect): these copies get them opened anew.
        Dim Globals As Type = GetType(RenlaLix.mdlStart).Assembly.GetType("RenlaLix.mdlGlobal")
        For Each Name As String In {"DBConnectStat", "DBConnectUser"}
            Dim Field As FieldInfo = Globals.GetField(Name)
            If Field.GetValue(Nothing) IsNot Nothing Then Field.GetValue(Nothing).CloseConn()
            Field.SetValue(Nothing, Nothing)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Before
    End Sub

End Class
