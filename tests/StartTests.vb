Imports System.Windows.Forms
Imports Dordania.Application.DB.Interface
Imports RenlaLix
Imports Xunit

' The tests that change the current folder, and those that use the stand-in unit (one for all of them).
<CollectionDefinition("Current folder", DisableParallelization:=True)>
Public Class CurrentFolderCollection
    Implements ICollectionFixture(Of StandInUnit)
End Class

''' <summary>
''' The program opens Static.mdb and User.mdb in the current folder, as beside RenlaLix.exe; here the
''' current folder holds fresh copies of the built ones, and nothing else runs meanwhile.
''' </summary>
<Collection("Current folder")>
Public Class StartTests

    <Fact>
    Public Sub MainWindowComesUpForTheSeededUserWithItsRecordsListed()
        Using New FreshDatabases()
            Using Window As MeasurementsManagment = mdlStart.MainWindow()
                ' A measurement, then a newer medical record, stored as the program stores them.
                For Each Hidden As String In {"", "Medical"}
                    Dim M As clsMeasurement = FreshDatabases.Record(Window, Hidden, If(Hidden = "", #3/1/2024#, #4/1/2024#))
                    If Hidden = "Medical" Then M.Pulse = 66
                Next
                Window.Show()

                Assert.Equal("משתמש ביתי", Window.Controls.Find("lblUsername", True)(0).Text)
                Dim Measurements As ListView = Window.Controls.Find("lstvwMeasurements", True)(0)
                Assert.Equal(1, Measurements.Items.Count)
                Assert.Equal("80.0", Measurements.Items(0).SubItems(8).Text)
                Dim Medical As ListView = Window.Controls.Find("lstvMedical", True)(0)
                Assert.Equal("66", Medical.Items(0).SubItems(2).Text)
                ' The last measurement is the newest plain one, not the newer medical record.
                Assert.Equal(#3/1/2024#, Window.GetLastMeasurement().AddDate)
                Window.Close()
            End Using
        End Using
    End Sub

End Class
