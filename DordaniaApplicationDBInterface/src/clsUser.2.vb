' Extends the user record with two connections: the inherited DBConnect for users, measurements
' and per-user data, and DBConnectStat for statistical lookup tables. Insert assigns UserID as the
' current maximum plus one. Attributes such as Phone or Email live in key-value rows through
' clsObjectData and clsObjectText, addressed by the User object type, this UserID, a group and a
' key, so UserID must be set before they are used. Measurement helpers query this user's
' measurements and filter them in memory.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class clsUser
    Inherits Direct.clsUserDB

    Public Sub New(ByRef tmpDBConnectUser As DB.Direct.clsDBConnect, ByVal tmpDBConnectStat As DB.Direct.clsDBConnect)
        MyBase.New(tmpDBConnectUser)
        ' The statistics connection is kept apart from DBConnect and handed on to every
        ' measurement object and lookup built below.
        DBConnectStat = tmpDBConnectStat
    End Sub
    Public Overrides Sub Insert()
        ' The next ID is the table maximum plus one, so with a highest UserID of 41 the new user
        ' gets 42.
        UserID = GetMaxUserIDID() + 1
        MyBase.Insert()
    End Sub

    Public Function GetMaxUserIDID() As Int64
        Dim SQLQuery As String

        SQLQuery = "Select Max(UserID) From tblUsers"

        Return CType(DBConnect.GetValueByQueryDouble(SQLQuery), Int64)

    End Function

    Public Function GetBodyFatRecommend() As clsBodyFatRecommend
        Dim BFR As clsBodyFatRecommend

        BFR = New clsBodyFatRecommend(DBConnectStat)

        ' The lookup uses the computed Age and Gender. The load result is not checked, so the
        ' object comes back even when no row matched.
        BFR.LoadByAgeGender(Age, Gender)

        Return BFR
    End Function
    Public Function GetMeasurements() As clsMeasurementCOL

        Dim MeasurementCOL As clsMeasurementCOL

        MeasurementCOL = New clsMeasurementCOL(DBConnect, DBConnectStat)

        MeasurementCOL.LoadByUserIDOrderByAddDate(UserID)

        Return MeasurementCOL

    End Function

    Public Function GetLastMeasurement() As clsMeasurement

        Dim Measurement As clsMeasurement

        Measurement = New clsMeasurement(DBConnect, DBConnectStat)

        ' Loads the entry with the latest add date, and the caller gets the object even if nothing
        ' was loaded.
        Measurement.LoadByUserIDLastAddDate(UserID)

        Return Measurement

    End Function

    Public Function GetMeasurementsWithRecommendation() As clsMeasurementCOL

        Dim MeasurementCOL As clsMeasurementCOL
        Dim Measurement As clsMeasurement


        MeasurementCOL = New clsMeasurementCOL(DBConnect, DBConnectStat)

        ' Each call re-reads all measurements in add-date order. VB treats a Nothing string as
        ' equal to "", so entries with a missing Recommendation are dropped along with empty ones.
        For Each Measurement In GetMeasurements()
            With Measurement
                If .Recommendation <> "" Then
                    MeasurementCOL.Add(Measurement)
                End If
            End With
        Next

        Return MeasurementCOL

    End Function

    Public Function GetMeasurementsWithFoodMenu() As clsMeasurementCOL

        Dim MeasurementCOL As clsMeasurementCOL
        Dim Measurement As clsMeasurement


        MeasurementCOL = New clsMeasurementCOL(DBConnect, DBConnectStat)

        For Each Measurement In GetMeasurements()
            With Measurement
                If .FoodMenu <> "" Then
                    MeasurementCOL.Add(Measurement)
                End If
            End With
        Next

        Return MeasurementCOL

    End Function

    ''' <summary>
    ''' This only copies the values onto this object and writes nothing to the database here.
    ''' </summary>
    Public Sub UpdateByMeasurement(ByVal Measurement As clsMeasurement)

        With Measurement

            Height = .Height
            Weight = .Weight
            MeasurementType = .MeasurementType

        End With
    End Sub

    Public Function Calc_BMR_E() As Double

        Dim FormulaBMR_E As New clsFormula_BMR_E(DBConnectStat)

        ' The formula row is chosen by age on the statistics connection, and Gender picks its Male
        ' or Female value. No row for the age gives 0, and any other Gender leaves the Double
        ' default of 0.
        If FormulaBMR_E.LoadByAge(Age) Then
            If Gender = enmGender.Male Then
                Calc_BMR_E = FormulaBMR_E.Male
            ElseIf Gender = enmGender.Female Then
                Calc_BMR_E = FormulaBMR_E.Female
            Else

            End If
        Else
            Calc_BMR_E = 0

        End If

    End Function

    Public Shadows ReadOnly Property Age() As Int32
        Get
            ' Age in whole years, counting a year only once this year's birthday has been reached.
            Dim Years As Int32 = Today.Year - BirthDate.Year
            ' Example: born 15 June and read on 1 March 24 calendar years later, Years starts at
            ' 24, but the birthday is still ahead, so the result is 23. A 29 February birthday
            ' counts from 28 February in non-leap years.
            If Today < BirthDate.Date.AddYears(Years) Then Years -= 1
            Return Years
        End Get
    End Property
    ''' <summary>
    ''' These shadows expose the base values typed as enums; Gender is read-only here.
    ''' </summary>
    Public Shadows Property DailyActivity() As enmDailyActivity
        Get
            Return MyBase.DailyActivity
        End Get
        Set(ByVal value As enmDailyActivity)
            MyBase.DailyActivity = value
        End Set
    End Property
    Public Shadows Property Exercise() As enmExercise
        Get
            Return MyBase.Exercise
        End Get
        Set(ByVal value As enmExercise)
            MyBase.Exercise = value
        End Set
    End Property
    Public Shadows Property Status() As enmStatus
        Get
            Return MyBase.Status
        End Get
        Set(ByVal value As enmStatus)
            MyBase.Status = value
        End Set
    End Property
    Public Shadows Property MeasurementType() As enmMeasurementType
        Get
            Return MyBase.MeasurementType
        End Get
        Set(ByVal value As enmMeasurementType)
            MyBase.MeasurementType = value
        End Set
    End Property
    Public Shadows ReadOnly Property Gender() As enmGender
        Get
            Return MyBase.Gender
        End Get
    End Property
    Public Shadows Property BodyFrame() As enmBodyFrame
        Get
            Return MyBase.BodyFrame
        End Get
        Set(ByVal value As enmBodyFrame)
            MyBase.BodyFrame = value
        End Set
    End Property

    ''' <summary>
    ''' Group 0 is the default group for the per-user data and text helpers.
    ''' </summary>
    Public Function GetDataDefault(ByVal Key As String) As String
        Return GetData(0, Key)
    End Function

    Public Function GetDataDefaultINT(ByVal Key As String) As Int32
        ' The string result is converted implicitly, so empty or non-numeric data raises a cast
        ' error rather than returning 0.
        Return GetDataDefault(Key)
    End Function

    Public Function GetDataDefaultDBL(ByVal Key As String) As Double
        Dim Data As String = GetDataDefault(Key)

        If IsNumeric(Data) Then
            Return CType(Data, Double)
        Else
            ' Nothing as a Double is 0, so missing or non-numeric data reads as 0.
            Return Nothing
        End If

    End Function

    Public Function GetData(ByVal Group As Int32, ByVal Key As String) As String
        Return clsObjectData.GetData(DBConnect, enmObjectDataType.User, UserID, Group, Key)
    End Function

    Public Function GetTextDefault(ByVal Key As String) As String
        Return GetText(0, Key)
    End Function
    Public Function GetText(ByVal Group As Int32, ByVal Key As String) As String
        Return clsObjectText.GetText(DBConnect, enmObjectDataType.User, UserID, Group, Key)
    End Function
    Public Sub SetData(ByVal Group As Int32, ByVal Key As String, ByVal Data As String)
        clsObjectData.SetData(DBConnect, enmObjectDataType.User, UserID, Group, Key, Data)

    End Sub
    Public Sub SetTextDefault(ByVal Key As String, ByVal Text As String)
        SetText(0, Key, Text)

    End Sub
    Public Sub SetText(ByVal Group As Int32, ByVal Key As String, ByVal Text As String)
        clsObjectText.SetText(DBConnect, enmObjectDataType.User, UserID, Group, Key, Text)
    End Sub
    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As String)
        SetData(0, Key, Data)
    End Sub
    ''' <summary>
    ''' Numbers are stored as text formatted with the current culture, the same culture CType uses
    ''' to read them back.
    ''' </summary>
    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Double)
        SetDataDefault(Key, Data.ToString)
    End Sub


    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Int32)
        SetDataDefault(Key, Data.ToString)
    End Sub

    Public Function GetDataINT(ByVal Group As Int32, ByVal Key As String) As Int32
        ' Unlike GetDataDefaultDBL there is no IsNumeric guard, so empty or non-numeric data
        ' raises a cast error.
        Return CType(GetData(Group, Key), Int32)
    End Function
    Public Function GetDataDouble(ByVal Group As Int32, ByVal Key As String) As Double
        Return CType(GetData(Group, Key), Double)
    End Function

    ''' <summary>
    ''' Contact fields are data rows in the default group under fixed keys, and each get or set is a
    ''' separate database round trip.
    ''' </summary>
    Public Property Phone() As String
        Get
            Return GetDataDefault("Phone")
        End Get
        Set(ByVal Value As String)
            SetDataDefault("Phone", Value)
        End Set

    End Property

    Public Property Address() As String
        Get
            Return GetDataDefault("Address")
        End Get
        Set(ByVal Value As String)
            SetDataDefault("Address", Value)
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return GetDataDefault("Fax")
        End Get
        Set(ByVal Value As String)
            SetDataDefault("Fax", Value)
        End Set
    End Property

    Public Property Email() As String
        Get
            Return GetDataDefault("Email")
        End Get
        Set(ByVal Value As String)
            SetDataDefault("Email", Value)
        End Set
    End Property


End Class
