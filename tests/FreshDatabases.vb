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
        ' The program opens its two connections once (mdlGlobal) and keeps them; as at a fresh start,
        ' the next InitializeDBConnect opens them anew, here.
        Dim Globals As Type = GetType(RenlaLix.mdlStart).Assembly.GetType("RenlaLix.mdlGlobal")
        For Each Name As String In {"DBConnectStat", "DBConnectUser"}
            Dim Connection As Object = Globals.GetField(Name).GetValue(Nothing)
            If Connection IsNot Nothing Then Connection.CloseConn()
            Globals.GetField(Name).SetValue(Nothing, Nothing)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Before
    End Sub

    ''' <summary>
    ''' A record of the kind Hidden (175 cm, 80 kg, 24% fat), stored as the program stores it.
    ''' </summary>
    Public Shared Function Record(ByVal Window As RenlaLix.MeasurementsManagment, ByVal Hidden As String, ByVal AddDate As Date) As Dordania.Application.DB.Interface.clsMeasurement
        Record = New Dordania.Application.DB.Interface.clsMeasurement(Window.CurrentUser.DBConnect, Window.CurrentUser.DBConnectStat)
        Record.UserID = Window.CurrentUser.UserID
        Record.AddDate = AddDate
        Record.Height = 175 : Record.Weight = 80 : Record.BodyFat = 24
        Record.Insert()
        Record.Hidden = Hidden
    End Function

End Class
