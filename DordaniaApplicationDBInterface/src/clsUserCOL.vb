''' <summary>
''' Typed collection of clsUser that carries the statistics connection, so GetNewObject gives each
''' loaded user both connections. The loaders build parameterized queries on tblUsers and return the
''' Int32 result of the base LoadBySQLQuery.
''' </summary>
Public Class clsUserCOL
    Inherits DB.Direct.clsUserDBCOL

    Public Sub New(ByRef tmpDBConnectUser As DB.Direct.clsDBConnect, ByVal tmpDBConnectStat As DB.Direct.clsDBConnect)
        MyBase.New(tmpDBConnectUser)
        DBConnectStat = tmpDBConnectStat
    End Sub

    Default Public Shadows Property Item(ByVal Index As Int32) As clsUser
        Get
            Return DirectCast(MyBase.Item(Index), clsUser)
        End Get
        Set(ByVal Value As clsUser)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public Overrides Function GetNewObject() As DB.Direct.clsUserDB
        Return New clsUser(DBConnect, DBConnectStat)
    End Function

    ''' <summary>
    ''' These overloads only forward to the base loaders.
    ''' </summary>
    Public Overloads Function LoadByStatus(ByVal valStatus As enmStatus) As Int32
        Return MyBase.LoadByStatus(valStatus)
    End Function

    Public Overloads Function LoadActivesByName() As Int32
        Return MyBase.LoadActivesByName()
    End Function

    Public Function LoadByStatusOrderByLastName(ByVal valStatus As enmStatus) As Int32

        Dim QueryCommand As String
        Dim prmCOL As New DB.Direct.clsOLEDBParamCOL


        QueryCommand = "Select * From tblUsers Where Status = @Status Order By LastName"

        ' The enum's integer value is sent as a BigInt parameter.
        prmCOL.Add("@Status", OleDb.OleDbType.BigInt, CType(valStatus, Int32), ParameterDirection.Input)


        Return LoadBySQLQuery(QueryCommand, prmCOL)


    End Function

    Public Function LoadByLikeFirstNameLastNameIDNumberGroupName( _
ByVal valFirstName As String, _
ByVal valLastName As String, _
    ByVal valIDNumber As String, _
ByVal valGroupName As String, _
ByVal valStatus As enmStatus) As Int32

        Dim QueryCommand As String
        Dim QueryWHERE As String = ""
        Dim prmCOL As New DB.Direct.clsOLEDBParamCOL

        QueryCommand = "Select * From tblUsers "

        ' Parameters are added in the same order as their placeholders in the text, since OleDb
        ' binds them by position. Keep the two in step when adding filters.
        If valFirstName <> "" Then
            prmCOL.Add("@FirstName", OleDb.OleDbType.VarWChar, "%" & valFirstName & "%", ParameterDirection.Input)

            If QueryWHERE <> "" Then QueryWHERE += " AND "
            QueryWHERE += "FirstName Like(@FirstName)"
        End If

        If valLastName <> "" Then
            prmCOL.Add("@LastName", OleDb.OleDbType.VarWChar, "%" & valLastName & "%", ParameterDirection.Input)

            If QueryWHERE <> "" Then QueryWHERE += " AND "
            QueryWHERE += "LastName Like(@LastName)"
        End If

        If valIDNumber <> "" Then
            ' The registry setting read by GetSetting switches the ID search to the PNumber column
            ' when the style type is Fitness.
            If GetSetting("RenlaLix", "Style", "Type", "") = "Fitness" Then
                prmCOL.Add("@PNumber", OleDb.OleDbType.VarWChar, "%" & valIDNumber & "%", ParameterDirection.Input)

                If QueryWHERE <> "" Then QueryWHERE += " AND "
                QueryWHERE += "PNumber Like(@IDNumber)"
            Else
                prmCOL.Add("@IDNumber", OleDb.OleDbType.VarWChar, "%" & valIDNumber & "%", ParameterDirection.Input)

                If QueryWHERE <> "" Then QueryWHERE += " AND "
                QueryWHERE += "IDNumber Like(@IDNumber)"
            End If
        End If

        If valGroupName <> "" Then
            prmCOL.Add("@GroupName", OleDb.OleDbType.VarWChar, valGroupName, ParameterDirection.Input)

            If QueryWHERE <> "" Then QueryWHERE += " AND "
            QueryWHERE += "GroupName=@GroupName"
        End If

        ' Status is appended last and unconditionally, so the WHERE clause is never empty.
        If QueryWHERE <> "" Then QueryWHERE += " AND "
        QueryWHERE += " Status = @Status"
        prmCOL.Add("@Status", OleDb.OleDbType.BigInt, CType(valStatus, enmStatus), ParameterDirection.Input)

        QueryCommand += " Where " & QueryWHERE

        Return LoadBySQLQuery(QueryCommand, prmCOL)

    End Function
End Class
