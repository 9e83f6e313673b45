Imports System.IO
Imports Dordania.Application.DB.Direct
Imports Dordania.Application.DB.Interface
Imports Dordania.Global.Types
Imports Xunit

''' <summary>
''' Each test works on fresh copies of the built Static.mdb, User.mdb and FoodList.mdb, opened with
''' the program's own connection-string form.
''' </summary>
Public Class DataTests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "RenlaLix-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Stat, User As clsDBConnect

    Public Sub New()
        Directory.CreateDirectory(Folder)
        For Each name As String In {"Static.mdb", "User.mdb", "FoodList.mdb"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name))
        Next
        Stat = New clsDBConnect(ConnString("Static.mdb"))
        User = New clsDBConnect(ConnString("User.mdb"))
    End Sub

    Private Function ConnString(name As String) As String
        Return String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Persist Security Info=False;Jet OLEDB:Database Password=tut1;", Path.Combine(Folder, name))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Stat.CloseConn()
        User.CloseConn()
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub SeededUserLoadsWithAgeAndNoMeasurements()
        Dim users As New clsUserCOL(User, Stat)
        Assert.Equal(1, users.LoadByStatusOrderByLastName(enmStatus.Active))
        Dim u As clsUser = users.Item(0)
        Assert.Equal(#6/15/1985#, u.BirthDate)
        Assert.Equal(CInt(Math.Floor((Now - #6/15/1985#).TotalDays / 365)), u.Age)
        Assert.Equal(0, u.GetMeasurements().Count)
    End Sub

    <Fact>
    Public Sub InsertedUserAndMeasurementsLoadBackWithNextIds()
        Dim u As New clsUser(User, Stat)
        u.FirstName = "דנה"
        u.Gender = enmGender.Female
        u.BirthDate = #3/1/1990#
        u.Height = 162.5
        u.PMashlim = True
        u.Status = enmStatus.Active
        u.Insert()
        Assert.Equal(2L, u.UserID)

        Dim back As New clsUser(User, Stat)
        Assert.True(back.LoadByUserID(2))
        Assert.Equal("דנה", back.FirstName)
        Assert.Equal(enmGender.Female, back.Gender)
        Assert.Equal(#3/1/1990#, back.BirthDate)
        Assert.Equal(162.5!, back.Height)
        Assert.True(back.PMashlim)
        Assert.Equal("", back.GroupName)

        ' Inserted newest first: ids 1 and 2 (Max + 1 from an empty table), read back by date.
        For Each added As Date In {#1/1/2024 8:30:00 AM#, #1/1/2023#}
            Dim m As New clsMeasurement(User, Stat)
            m.UserID = 2
            m.AddDate = added
            m.Weight = 60
            m.Insert()
        Next
        Dim list As clsMeasurementCOL = back.GetMeasurements()
        Assert.Equal(2, list.Count)
        Assert.Equal(2L, list(0).MeasurementID)
        Assert.Equal(#1/1/2024 8:30:00 AM#, list(1).AddDate)
        Assert.Equal(1L, back.GetLastMeasurement().MeasurementID)
    End Sub

    <Fact>
    Public Sub MeasurementDataAndTextAreSetReadAndDeleted()
        Dim m As New clsMeasurement(User, Stat)
        m.UserID = 1
        m.AddDate = Now
        m.Insert()
        m.Recommendation = "לשתות מים"
        m.Recommendation = "ללכת"
        m.Pushups = 25
        m.FoodMenu = "ארוחת בוקר"

        Dim u As New clsUser(User, Stat)
        u.LoadByUserID(1)
        Dim loaded As clsMeasurement = u.GetMeasurementsWithRecommendation()(0)
        Assert.Equal("ללכת", loaded.Recommendation)
        Assert.Equal(25, loaded.Pushups)
        Assert.Equal("ארוחת בוקר", loaded.FoodMenu)
        Dim rows As New clsObjectDataCOL(User)
        Assert.Equal(2, rows.LoadByObjectIDObjectType(loaded.MeasurementID, enmObjectDataType.Measurement))
        ' A value with a fraction keeps it through each Double getter.
        loaded.SetData(1, "Waist", "80.5")
        Assert.Equal(80.5, loaded.GetDataDouble(1, "Waist"))
        u.SetData(1, "Waist", "81.5")
        Assert.Equal(81.5, u.GetDataDouble(1, "Waist"))
        Assert.Equal(81.5, clsObjectData.GetDataDBL(User, enmObjectDataType.User, 1, 1, "Waist"))

        loaded.DeleteAllMyInfo()
        Assert.Equal(0, u.GetMeasurements().Count)
        Assert.Equal(0, rows.LoadByObjectIDObjectType(loaded.MeasurementID, enmObjectDataType.Measurement))
    End Sub

    <Fact>
    Public Sub SeededUserGetsBodyFatRecommendationAndRanks()
        Dim u As New clsUser(User, Stat)
        u.LoadByUserID(1)
        Dim fat As clsBodyFatRecommend = u.GetBodyFatRecommend()
        Assert.Equal(10.0, fat.S1)
        Assert.Equal(35.0, fat.S6)
        ' Between S2 and S3 a measurement's fat is in the perfect range.
        Dim m As New clsMeasurement(User, Stat)
        m.UserID = 1
        m.BodyFat = 17.5
        Assert.Equal(enmDynamicTextBodyFat.Perfect, m.GetDynamicTextBodyFat())

        ' The age's formula row, loaded and saved again unchanged, gives the man's factor.
        Dim row As New clsFormula_BMR_E(Stat)
        row.Age = u.Age : row.Male = 1.5
        row.Insert()
        Assert.True(row.LoadByAge(u.Age))
        row.Update()
        Assert.Equal(1.5, u.Calc_BMR_E())

        Dim ranks As New clsBodyRankCOL(Stat)
        Assert.Equal(2, ranks.LoadByGenderAge(u.Gender, u.Age))
        Assert.Equal("נמוך", ranks.GetBySitUps(10).Rank)
        Assert.Equal("טוב", ranks.GetByLungCapacity(4).Rank)
    End Sub

End Class
