Imports Dordania.Application.DB.Interface

''' <summary>
''' The program's start: open the databases, take the active user of User.mdb (the Home edition has
''' one) and run the main window for that user.
''' </summary>
Module mdlStart
    <STAThread()>
    Sub Main()
        InitializeDBConnect()
        Dim Users As New clsUserCOL(DBConnectUser, DBConnectStat)
        Users.LoadByStatusOrderByLastName(enmStatus.Active)
        Dim MainWindow As New MeasurementsManagment
        MainWindow.CurrentUser = Users(0)
        Application.Run(MainWindow)
    End Sub
End Module
