Imports Dordania.Application.DB.Interface

''' <summary>
''' The program's start: the main window for the active user of User.mdb (the Home edition has one).
''' </summary>
Public Module mdlStart
    <STAThread()>
    Sub Main()
        Application.Run(MainWindow())
    End Sub

    ''' <summary>
    ''' Opens the databases and makes the main window for the active user.
    ''' </summary>
    Public Function MainWindow() As MeasurementsManagment
        InitializeDBConnect()
        Dim Users As New clsUserCOL(DBConnectUser, DBConnectStat)
        Users.LoadByStatusOrderByLastName(enmStatus.Active)
        MainWindow = New MeasurementsManagment
        MainWindow.CurrentUser = Users(0)
    End Function
End Module
