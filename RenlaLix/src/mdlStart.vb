Imports Dordania.Application.DB.Interface

''' <summary>
''' The program's start: the main window for the active user of User.mdb (the Home edition has one).
''' </summary>
Public Module mdlStart
    <STAThread()>
    Sub Main()
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf DisposeOwnedForms
        Application.Run(MainWindow())
    End Sub

    ''' <summary>
    ''' Before End's exit, disposes the forms that open forms own, the closed message boxes too: under Mono
    ''' their finalizers would otherwise lay out their owner with its fonts already finalized.
    ''' </summary>
    Private Sub DisposeOwnedForms(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            For Each Owned As Form In Application.OpenForms(i).OwnedForms
                Owned.Dispose()
            Next
        Next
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
