Imports Dordania.Application.DB.Interface
Imports Xunit

Public Class MeasurementTests

    ' A connection object that is never opened: these values need no database.
    Private ReadOnly NoDB As New Dordania.Application.DB.Direct.clsDBConnect(CType(Nothing, OleDb.OleDbConnection))

    <Fact>
    Public Sub BodyValuesComeFromWeightHeightAndFat()
        Dim m As New clsMeasurement(NoDB, NoDB)
        m.Weight = 80
        m.Height = 180
        m.BodyFat = 25
        Assert.Equal(20.0, m.FatWeight, 3)
        Assert.Equal(60.0!, m.LeanWeight, 3)
        Assert.Equal(24.69!, m.BMI, 2)
    End Sub

    <Fact>
    Public Sub AgeIsWholeYearsFromBirthDate()
        Dim u As New clsUser(NoDB, NoDB)
        u.BirthDate = Today.AddDays(-365 * 30 - 10)
        Assert.Equal(30, u.Age)
        ' Three days before the 30th birthday, with its leap days.
        u.BirthDate = Today.AddYears(-30).AddDays(3)
        Assert.Equal(29, u.Age)
    End Sub

End Class
