' Extends the generated user record and collection with a second connection, DBConnectStat. That
' connection is used for lookup tables such as body-fat recommendations and BMR formulas, while
' the base connection holds user rows, measurements and per-user extra values. clsUser assigns its
' own next UserID on insert, derives Age from BirthDate and exposes numeric base fields as enums.
' It routes free-form key/value data and text through clsObjectData and clsObjectText with object
' type User. clsUserCOL passes both connections to every user it creates and builds parameterised
' searches over tblUsers.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Public Class clsUser
    Inherits clsUserDB
    ''' <summary>
    ''' Connection for lookup data; the constructor stores it, and the measurement and
    ''' recommendation methods hand it on.
    ''' </summary>
    Public DBConnectStat As clsDBConnect
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, ByVal tmpDBConnectStat As clsDBConnect)
        MyBase.New(tmpDBConnectUser)
        Me.DBConnectStat = tmpDBConnectStat
    End Sub
#End Region
#Region "Functions"
    Public Overrides Sub Insert()
        ' The new ID is one above the highest existing UserID, e.g. a highest of 41 gives 42; it
        ' is set before the base insert writes the row.
        UserID = GetMaxUserIDID() + 1
        MyBase.Insert()
    End Sub

    Public Function GetMaxUserIDID() As Long
        Dim strQuery As String = "Select Max(UserID) From tblUsers"
        ' The query result arrives as a Double and CLng turns it into the Long ID.
        Return CLng(DBConnect.GetValueByQueryDouble(strQuery))
    End Function

    Public Function GetBodyFatRecommend() As clsBodyFatRecommend
        ' Recommendation rows are read over the stat connection and chosen by this user's computed
        ' Age and Gender.
        Dim objBodyFatRecommend As New clsBodyFatRecommend(DBConnectStat)
        objBodyFatRecommend.LoadByAgeGender(Age, Gender)
        Return objBodyFatRecommend
    End Function

    Public Function GetMeasurements() As clsMeasurementCOL
        ' Both connections are passed on, as clsMeasurement itself takes a user connection and a
        ' stat connection.
        Dim objMeasurementCOL As New clsMeasurementCOL(DBConnect, DBConnectStat)
        objMeasurementCOL.LoadByUserIDOrderByAddDate(UserID)
        Return objMeasurementCOL
    End Function

    Public Function GetLastMeasurement() As clsMeasurement
        Dim objMeasurement As New clsMeasurement(DBConnect, DBConnectStat)
        ' Loads the measurement with the latest add date for this UserID into a fresh object,
        ' which is returned without checking whether the load matched.
        objMeasurement.LoadByUserIDLastAddDate(UserID)
        Return objMeasurement
    End Function

    Public Function GetMeasurementsWithRecommendation() As clsMeasurementCOL
        Dim objMeasurementCOL As New clsMeasurementCOL(DBConnect, DBConnectStat)
        ' Loads every measurement, then filters in memory; in VB an empty Recommendation and a
        ' Nothing one both compare equal to "", so both are left out.
        For Each Measurement As clsMeasurement In GetMeasurements
            With Measurement
                If .Recommendation <> "" Then
                    objMeasurementCOL.Add(Measurement)
                End If
            End With
        Next

        Return objMeasurementCOL
    End Function
    Public Function GetMeasurementsWithFoodMenu() As clsMeasurementCOL
        Dim objMeasurementCOL As New clsMeasurementCOL(DBConnect, DBConnectStat)
        ' Same in-memory filter as above, keeping only measurements whose FoodMenu has text.
        For Each Measurement As clsMeasurement In GetMeasurements
            With Measurement
                If .FoodMenu <> "" Then
                    objMeasurementCOL.Add(Measurement)
                End If
            End With
        Next

        Return objMeasurementCOL
    End Function
    ''' <summary>
    ''' Copies height, weight and measurement type from a measurement onto this user without saving;
    ''' the caller must call Update to persist them.
    ''' </summary>
    Public Sub UpdateByMeasurement(ByVal Measurement As clsMeasurement)
        With Measurement
            Height = .Height
            Weight = .Weight
            Me.MeasurementType = .MeasurementType
        End With
    End Sub

    ''' <summary>
    ''' Looks up the BMR row for this Age over the stat connection and picks the column by Gender, 1
    ''' for Male and 2 for Female; a missing age row gives 0.
    ''' </summary>
    Function Calc_BMR_E() As Double
        Dim objBMR_E As New clsFormula_BMR_E(DBConnectStat)
        If objBMR_E.LoadByAge(Age) Then
            If Gender = 1 Then
                Return objBMR_E.Male
            ElseIf Gender = 2 Then
                Return objBMR_E.Female
            Else

            End If
        Else
            Return 0
        End If
    End Function
#End Region
#Region "Properties"
    Public ReadOnly Property Age As Integer
        Get
            ' Whole years completed since BirthDate: the year difference, less one until this
            ' year's birthday has been reached.
            Dim intAge As Integer = Now.Year - BirthDate.Year
            If Now.Date < BirthDate.Date.AddYears(intAge) Then intAge -= 1
            Return intAge
        End Get
    End Property


    ''' <summary>
    ''' These Shadows properties present the base fields as enums; getters cast the stored value and
    ''' setters write the enum back through MyBase.
    ''' </summary>
    Public Shadows Property DailyActivity As enmDailyActivity
        Get
            Return CType(MyBase.DailyActivity, enmDailyActivity)
        End Get
        Set(ByVal value As enmDailyActivity)
            MyBase.DailyActivity = value
        End Set
    End Property

    Public Shadows Property Exercise As enmExercise
        Get
            Return CType(MyBase.Exercise, enmExercise)
        End Get
        Set(ByVal value As enmExercise)
            MyBase.Exercise = value
        End Set
    End Property

    Public Shadows Property Status As enmStatus
        Get
            Return CType(MyBase.Status, enmStatus)
        End Get
        Set(ByVal value As enmStatus)
            MyBase.Status = CType(value, enmStatus)
        End Set
    End Property

    Public Shadows Property MeasurementType As enmMeasurementType
        Get
            Return CType(MyBase.MeasurementType, enmMeasurementType)
        End Get
        Set(ByVal value As enmMeasurementType)
            MyBase.MeasurementType = CType(value, enmMeasurementType)
        End Set
    End Property


    Public Shadows Property Gender As enmGender
        Get
            Return CType(MyBase.Gender, enmGender)
        End Get
        Set(value As enmGender)
            MyBase.Gender = value
        End Set
    End Property

    Public Shadows Property BodyFrame As enmBodyFrame
        Get
            Return CType(MyBase.BodyFrame, enmBodyFrame)
        End Get
        Set(ByVal value As enmBodyFrame)
            MyBase.BodyFrame = value
        End Set
    End Property


#Region "Data"
    ''' <summary>
    ''' Group 0 serves as the default group for all the Default helpers.
    ''' </summary>
    Public Function GetDataDefault(ByVal Key As String) As String
        Return GetData(0, Key)
    End Function
    Public Function GetDataDefaultINT(ByVal Key As String) As Integer
        Return CType(GetDataDefault(Key), Integer)
    End Function
    ''' <summary>
    ''' Converts only when IsNumeric accepts the text, so "2.5" becomes 2.5 and non-numeric text
    ''' never reaches CType.
    ''' </summary>
    Public Function GetDataDefaultDBL(ByVal Key As String) As Double
        Dim strValue As String = GetDataDefault(Key)
        If IsNumeric(strValue) = True Then
            Return CType(strValue, Double)
        Else

        End If
    End Function

    ''' <summary>
    ''' Every data and text accessor is keyed by object type User and this UserID, so it must be
    ''' called once UserID holds the saved user's ID.
    ''' </summary>
    Public Function GetData(ByVal Group As Integer, ByVal Key As String) As String
        Return clsObjectData.GetData(DBConnect, enmObjectDataType.User, UserID, Group, Key)
    End Function

    Public Function GetTextDefault(ByVal Key As String) As String
        Return GetText(0, Key)
    End Function
    Public Function GetText(ByVal Group As Integer, ByVal Key As String) As String
        Return clsObjectText.GetText(DBConnect, enmObjectDataType.User, UserID, Group, Key)
    End Function


    Public Sub SetData(ByVal Group As Integer, ByVal Key As String, ByVal Data As String)
        ' Upserts through clsObjectData, so writing the same group and key again replaces the
        ' earlier value.
        clsObjectData.SetData(DBConnect, enmObjectDataType.User, Me.UserID, Group, Key, Data)
    End Sub

    Public Sub SetTextDefault(ByVal Key As String, ByVal Text As String)
        SetText(0, Key, Text)
    End Sub
    Public Sub SetText(ByVal Group As Integer, ByVal Key As String, ByVal Text As String)
        clsObjectText.SetText(DBConnect, enmObjectDataType.User, UserID, Group, Key, Text)
    End Sub

    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As String)
        SetData(0, Key, Data)
    End Sub
    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Double)
        ' Numeric overloads store the value's ToString text under the default group;
        ' GetDataDefaultINT and GetDataDefaultDBL convert it back.
        SetDataDefault(Key, Data.ToString)
    End Sub
    Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Integer)
        SetDataDefault(Key, Data.ToString)
    End Sub
    Public Function GetDataINT(ByVal Group As Integer, ByVal Key As String) As Integer
        Return CType(GetData(Group, Key), Integer)
    End Function
    Public Function GetDataDouble(ByVal Group As Integer, ByVal Key As String) As Double
        Return CType(GetData(Group, Key), Double)
    End Function
#End Region
#Region "Test"
    ''' <summary>
    ''' Contact fields are not columns here: each get is a separate lookup of a default-group data
    ''' row keyed by the field name, and each set writes that row to the database.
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

#End Region
#End Region
End Class

Public Class clsUserCOL
    Inherits clsUserDBCOL
    ''' <summary>
    ''' Handed to every clsUser this collection creates through GetNewObject.
    ''' </summary>
    Public DBConnectStat As clsDBConnect
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, ByVal tmpDBConnectStat As clsDBConnect)
        MyBase.New(tmpDBConnectUser)
        Me.DBConnectStat = tmpDBConnectStat
    End Sub

#End Region
#Region "Properties"
    Public Shadows Property Item(ByVal Index As Integer) As clsUser
        Get
            Return CType(MyBase.Item(Index), clsUser)
        End Get
        Set(ByVal Value As clsUser)
            MyBase.Item(Index) = Value
        End Set
    End Property


#End Region

#Region "Functions"
    Public Overrides Function GetNewObject() As clsUserDB
        Return New clsUser(DBConnect, DBConnectStat)
    End Function

    ''' <summary>
    ''' Typed overload that forwards the enum to the base loader.
    ''' </summary>
    Public Overloads Function LoadByStatus(ByVal valStatus As enmStatus) As Integer
        Return MyBase.LoadByStatus(valStatus)
    End Function

    Public Overloads Function LoadActivesByName() As Integer
        Return MyBase.LoadActivesByName()
    End Function

    Public Overloads Function LoadByStatusOrderByLastName(ByVal valStatus As enmStatus) As Integer
        Dim strQuery As String
        Dim objOLEDBParamCOL As New clsOLEDBParamCOL

        strQuery = "Select * From tblUsers Where Status = @Status Order By LastName"
        ' The enum is passed as its integer value under a BigInt parameter type.
        objOLEDBParamCOL.Add("@Status", OleDb.OleDbType.BigInt, CInt(valStatus), ParameterDirection.Input)
        Return MyBase.LoadBySQLQuery(strQuery, objOLEDBParamCOL)
    End Function

    ''' <summary>
    ''' Builds a WHERE clause from only the non-empty filters, joined with AND; the status filter is
    ''' always appended, so the clause is never empty.
    ''' </summary>
    Public Function LoadByLikeFirstNameLastNameIDNumberGroupName(ByVal valFirstName As String, ByVal valLastName As String, ByVal valIDNumber As String, ByVal valGroupName As String, ByVal valStatus As enmStatus) As Integer
        Dim strQuery As String
        Dim objOLEDBParamCOL As New clsOLEDBParamCOL

        Dim strWhere As String = ""

        strQuery = "Select * From tblUsers "

        If valFirstName <> "" Then
            ' Name and ID filters are wrapped in % so they match anywhere, e.g. "ann" becomes
            ' "%ann%"; the group name is matched exactly.
            objOLEDBParamCOL.Add("@FirstName", OleDb.OleDbType.VarWChar, "%" & valFirstName & "%", ParameterDirection.Input)
            ' Each parameter is added just before its condition is appended, so parameter order
            ' follows placeholder order; OLE DB binds parameters by position, so the two must stay
            ' in step.
            If strWhere <> "" Then strWhere &= " AND "
            strWhere &= "FirstName Like(@FirstName)"
        End If

        If valLastName <> "" Then
            objOLEDBParamCOL.Add("@LastName", OleDb.OleDbType.VarWChar, "%" & valLastName & "%", ParameterDirection.Input)
            If strWhere <> "" Then strWhere &= " AND "
            strWhere &= "LastName Like(@LastName)"
        End If

        If valIDNumber <> "" Then
            ' The registry setting RenlaLix/Style/Type switches the searched column to PNumber
            ' when it equals "Fitness".
            If GetSetting("RenlaLix", "Style", "Type", "") = "Fitness" Then
                objOLEDBParamCOL.Add("@PNumber", OleDb.OleDbType.VarWChar, "%" & valIDNumber & "%", ParameterDirection.Input)
                If strWhere <> "" Then strWhere &= " AND "
                strWhere &= "PNumber Like(@IDNumber)"
            Else
                objOLEDBParamCOL.Add("@IDNumber", OleDb.OleDbType.VarWChar, "%" & valIDNumber & "%", ParameterDirection.Input)
                If strWhere <> "" Then strWhere &= " AND "
                strWhere &= "IDNumber Like(@IDNumber)"
            End If
        End If

        If valGroupName <> "" Then
            objOLEDBParamCOL.Add("@GroupName", OleDb.OleDbType.VarWChar, valGroupName, ParameterDirection.Input)
            If strWhere <> "" Then strWhere &= " AND "
            strWhere &= "GroupName=@GroupName"
        End If

        If strWhere <> "" Then strWhere &= " AND "
        strWhere &= " Status = @Status"
        objOLEDBParamCOL.Add("@Status", OleDb.OleDbType.BigInt, valStatus, ParameterDirection.Input)

        ' With only last name "Co" given, the query ends "Where LastName Like(@LastName) AND
        ' Status = @Status".
        strQuery &= " Where " & strWhere

        Return MyBase.LoadBySQLQuery(strQuery, objOLEDBParamCOL)
    End Function
#End Region
End Class
