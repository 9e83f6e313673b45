' Maps one row of tblBodyFatRecommend onto an object and writes it back through the shared
' clsDBConnect. The row is keyed by BodyFatID and carries AgeStart, AgeEnd, Gender and six Double
' columns, S1 to S6. The lookup methods build a parameterised SELECT TOP 1 for LoadBySQLQuery,
' which reads at most one row through LoadByReader or clears the object with Reset. Each data
' column has a flag that only its property setter raises. Insert and Update write only the flagged
' columns, and Update and DeleteMe act on the row whose key the object holds.
Imports System.Data.OleDb

Public Class clsBodyFatRecommendDB
    '-> Migrating/Converting to Singular"tblBodyFatRecommend" 
    '-> Object to Open DBConnect
    Public DBConnect As clsDBConnect
    ''' <summary>
    ''' Copy of DBConnect.Conn. SetDBConnect assigns both together, so replacing the public
    ''' DBConnect field directly would leave this pointing at the old connection.
    ''' </summary>
    Private Conn As OleDbConnection

    ''' <summary>
    ''' Each value is paired with a flag that marks it for writing. The widths differ here: AgeEnd
    ''' is Int32 and goes out as Integer, while AgeStart is Int64 and goes out as BigInt.
    ''' </summary>
    Protected intAgeEnd As Int32, blnAgeEnd As Boolean
    Protected intAgeStart As Int64, blnAgeStart As Boolean
    ''' <summary>
    ''' The key has no flag because it is never written as a column; it only feeds the WHERE clause
    ''' of Update and DeleteMe.
    ''' </summary>
    Protected intBodyFatID As Int64                                                         '-> Primary Key
    Protected bytGender As Byte, blnGender As Boolean
    ''' <summary>
    ''' S1 to S6 are handled identically throughout. Each one is written only when its own flag is
    ''' raised, so a caller can change one of them without touching the others.
    ''' </summary>
    Protected dblS1 As Double, blnS1 As Boolean
    Protected dblS2 As Double, blnS2 As Boolean
    Protected dblS3 As Double, blnS3 As Boolean
    Protected dblS4 As Double, blnS4 As Boolean
    Protected dblS5 As Double, blnS5 As Boolean
    Protected dblS6 As Double, blnS6 As Boolean

    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub

    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        Me.DBConnect = tmpDBConnect
        Me.Conn = Me.DBConnect.Conn
    End Sub

    ''' <summary>
    ''' Assigning Nothing stores the zero of each value type, so after Reset every number reads 0
    ''' and every flag is False.
    ''' </summary>
    Public Sub Reset()
        intAgeEnd = Nothing : blnAgeEnd = False
        intAgeStart = Nothing : blnAgeStart = False
        intBodyFatID = Nothing
        bytGender = Nothing : blnGender = False
        dblS1 = Nothing : blnS1 = False
        dblS2 = Nothing : blnS2 = False
        dblS3 = Nothing : blnS3 = False
        dblS4 = Nothing : blnS4 = False
        dblS5 = Nothing : blnS5 = False
        dblS6 = Nothing : blnS6 = False
    End Sub

    Public Function LoadByAgeStartAgeEndGender(ByVal valAgeStart As Int64, ByVal valAgeEnd As Int32, ByVal valGender As Byte) As Boolean
        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL

        ' A row matches only on exact equality of all three values. For example, AgeStart 20,
        ' AgeEnd 29 and Gender 2 will not find a row stored as 20 to 30. Parameters are added in
        ' the same order as the placeholders appear.
        strSQL = "Select Top 1 * From tblBodyFatRecommend Where AgeStart = @AgeStart AND AgeEnd = @AgeEnd AND Gender = @Gender"
        OLEDBParam.Add("@AgeStart", OleDbType.BigInt, valAgeStart, ParameterDirection.Input)
        OLEDBParam.Add("@AgeEnd", OleDbType.Integer, valAgeEnd, ParameterDirection.Input)
        OLEDBParam.Add("@Gender", OleDbType.TinyInt, valGender, ParameterDirection.Input)
        Return LoadBySQLQuery(strSQL, OLEDBParam)
    End Function

    Public Function LoadByBodyFatID(ByVal valBodyFatID As Int64) As Boolean
        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL

        ' The lookup is on the key, so the result is either that row or none. When there is none
        ' the method returns False and the object is cleared.
        strSQL = "Select Top 1 * From tblBodyFatRecommend Where BodyFatID = @BodyFatID"
        OLEDBParam.Add("@BodyFatID", OleDbType.BigInt, valBodyFatID, ParameterDirection.Input)
        Return LoadBySQLQuery(strSQL, OLEDBParam)
    End Function

    Public Function LoadFirst() As Boolean
        Dim strSQL As String

        '-> Load Class
        strSQL = "Select Top 1 * From tblBodyFatRecommend"
        ' There is no filter and no ordering, so the row loaded is whichever one the database
        ' returns first.
        Return LoadBySQLQuery(strSQL)
    End Function

    Public Sub DeleteMe()
        Dim strSQL As String
        Dim strSQLWhere As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        ' Uses whatever key the object holds. After Reset or a failed load that key is 0.
        OLEDBParam.Add("@PrimaryKey_BodyFatID", OleDbType.BigInt, intBodyFatID, ParameterDirection.Input)

        strSQL = "Delete From tblBodyFatRecommend Where BodyFatID = @PrimaryKey_BodyFatID"
        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    ''' <summary>
    ''' Expects the reader to be already on a row and leaves it open; advancing and closing belong
    ''' to the caller. Reset runs first so that nothing carries over from a previous row, including
    ''' the flags.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
        Reset()
        With objReader
            ' When CheckValueIntact returns False, the field keeps the 0 from Reset, so a skipped
            ' column reads the same as a stored zero.
            If Me.DBConnect.CheckValueIntact(objReader, "AgeEnd", False) Then intAgeEnd = .Item("AgeEnd")
            If Me.DBConnect.CheckValueIntact(objReader, "AgeStart", False) Then intAgeStart = .Item("AgeStart")
            ' The key is read without the check, so every row loaded must carry a BodyFatID that
            ' converts to Int64.
            intBodyFatID = .Item("BodyFatID")
            If Me.DBConnect.CheckValueIntact(objReader, "Gender", False) Then bytGender = .Item("Gender")
            If Me.DBConnect.CheckValueIntact(objReader, "S1", False) Then dblS1 = .Item("S1")
            If Me.DBConnect.CheckValueIntact(objReader, "S2", False) Then dblS2 = .Item("S2")
            If Me.DBConnect.CheckValueIntact(objReader, "S3", False) Then dblS3 = .Item("S3")
            If Me.DBConnect.CheckValueIntact(objReader, "S4", False) Then dblS4 = .Item("S4")
            If Me.DBConnect.CheckValueIntact(objReader, "S5", False) Then dblS5 = .Item("S5")
            If Me.DBConnect.CheckValueIntact(objReader, "S6", False) Then dblS6 = .Item("S6")
        End With
    End Sub

    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim objReader As OleDbDataReader
        Dim blnLoaded As Boolean = False

        ' The text runs exactly as given, so this overload suits queries that need no parameters,
        ' such as the one in LoadFirst.
        objReader = Me.DBConnect.SelectSQL(SQLQuery)

        '-> Empty Collection
        If objReader.Read() Then
            Call LoadByReader(objReader)
            blnLoaded = True
        Else
            ' Clearing here keeps a False result from leaving the previous row's values in place.
            Reset()
        End If
        ' Closed on both branches, because LoadByReader never closes the reader it is given.
        objReader.Close()

        Return blnLoaded
    End Function

    ''' <summary>
    ''' Works like the overload above, but runs as CommandType.Text with the caller's parameter
    ''' collection.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
        Dim objReader As OleDbDataReader
        Dim blnLoaded As Boolean = False

        '-> Run SQL Query - Return OLEDBDataReader
        objReader = Me.DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)

        '-> Empty Collection
        If objReader.Read() Then
            Call LoadByReader(objReader)
            blnLoaded = True
        Else
            Reset()
        End If
        objReader.Close()

        Return blnLoaded
    End Function

    Public Sub Insert()
        Dim strSQL As String
        ' strSQLValue starts as Nothing, which VB's & treats as an empty string, so its first
        ' append yields just the placeholder. Its separators are decided by the length of
        ' strSQLField, which grows in step with it.
        Dim strSQLField As String = String.Empty, strSQLValue As String
        Dim OLEDBParam As New clsOLEDBParamCOL

        If blnAgeEnd Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "AgeEnd" : strSQLValue &= "@AgeEnd"
            OLEDBParam.Add("@AgeEnd", OleDbType.Integer, intAgeEnd, ParameterDirection.Input)
        End If

        If blnAgeStart Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "AgeStart" : strSQLValue &= "@AgeStart"
            OLEDBParam.Add("@AgeStart", OleDbType.BigInt, intAgeStart, ParameterDirection.Input)
        End If

        If blnGender Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "Gender" : strSQLValue &= "@Gender"
            OLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If

        If blnS1 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S1" : strSQLValue &= "@S1"
            OLEDBParam.Add("@S1", OleDbType.Double, dblS1, ParameterDirection.Input)
        End If

        If blnS2 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S2" : strSQLValue &= "@S2"
            OLEDBParam.Add("@S2", OleDbType.Double, dblS2, ParameterDirection.Input)
        End If

        If blnS3 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S3" : strSQLValue &= "@S3"
            OLEDBParam.Add("@S3", OleDbType.Double, dblS3, ParameterDirection.Input)
        End If

        If blnS4 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S4" : strSQLValue &= "@S4"
            OLEDBParam.Add("@S4", OleDbType.Double, dblS4, ParameterDirection.Input)
        End If

        If blnS5 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S5" : strSQLValue &= "@S5"
            OLEDBParam.Add("@S5", OleDbType.Double, dblS5, ParameterDirection.Input)
        End If

        If blnS6 Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "S6" : strSQLValue &= "@S6"
            OLEDBParam.Add("@S6", OleDbType.Double, dblS6, ParameterDirection.Input)
        End If

        ' vbNewLine only lays the statement out over several lines.
        strSQL = "INSERT INTO tblBodyFatRecommend" & vbNewLine & "(" & strSQLField & ")" & vbNewLine & "Values" & vbNewLine & "(" & strSQLValue & ")"

        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    Public Sub Update()
        Dim strSQL As String
        Dim strSQLSET As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        If blnAgeEnd Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "AgeEnd = @AgeEnd"
            OLEDBParam.Add("@AgeEnd", OleDbType.Integer, intAgeEnd, ParameterDirection.Input)
        End If

        If blnAgeStart Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "AgeStart = @AgeStart"
            OLEDBParam.Add("@AgeStart", OleDbType.BigInt, intAgeStart, ParameterDirection.Input)
        End If

        If blnGender Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "Gender = @Gender"
            OLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If

        If blnS1 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S1 = @S1"
            OLEDBParam.Add("@S1", OleDbType.Double, dblS1, ParameterDirection.Input)
        End If

        If blnS2 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S2 = @S2"
            OLEDBParam.Add("@S2", OleDbType.Double, dblS2, ParameterDirection.Input)
        End If

        If blnS3 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S3 = @S3"
            OLEDBParam.Add("@S3", OleDbType.Double, dblS3, ParameterDirection.Input)
        End If

        If blnS4 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S4 = @S4"
            OLEDBParam.Add("@S4", OleDbType.Double, dblS4, ParameterDirection.Input)
        End If

        If blnS5 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S5 = @S5"
            OLEDBParam.Add("@S5", OleDbType.Double, dblS5, ParameterDirection.Input)
        End If

        If blnS6 Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "S6 = @S6"
            OLEDBParam.Add("@S6", OleDbType.Double, dblS6, ParameterDirection.Input)
        End If

        ' Added last because the WHERE placeholder comes after every SET placeholder.
        OLEDBParam.Add("@PrimaryKey_BodyFatID", OleDbType.BigInt, intBodyFatID, ParameterDirection.Input)
        ' When no column is flagged, no statement is sent.
        If strSQLSET.Length = 0 Then Exit Sub
        strSQL = "Update tblBodyFatRecommend Set " & strSQLSET & " Where BodyFatID = @PrimaryKey_BodyFatID"

        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    '-> AgeEnd Property
    Public Property AgeEnd() As Int32
        Get
            AgeEnd = intAgeEnd
        End Get
        Set(ByVal Value As Int32)
            intAgeEnd = Value
            ' Raising this flag is the only way AgeEnd gets into Insert or Update; every other
            ' data property follows the same pattern.
            blnAgeEnd = True
        End Set
    End Property

    '-> AgeStart Property
    Public Property AgeStart() As Int64
        Get
            AgeStart = intAgeStart
        End Get
        Set(ByVal Value As Int64)
            intAgeStart = Value
            blnAgeStart = True
        End Set
    End Property

    '-> BodyFatID Property
    Public Property BodyFatID() As Int64
        Get
            BodyFatID = intBodyFatID
        End Get
        Set(ByVal Value As Int64)
            ' Setting the key raises no flag; it only changes which row Update and DeleteMe
            ' address.
            intBodyFatID = Value
        End Set
    End Property

    '-> Gender Property
    Public Property Gender() As Byte
        Get
            Gender = bytGender
        End Get
        Set(ByVal Value As Byte)
            bytGender = Value
            blnGender = True
        End Set
    End Property

    '-> S1 Property
    Public Property S1() As Double
        Get
            S1 = dblS1
        End Get
        Set(ByVal Value As Double)
            dblS1 = Value
            ' Only after this flag is raised do S1 and @S1 appear in Insert or Update.
            blnS1 = True
        End Set
    End Property

    '-> S2 Property
    Public Property S2() As Double
        Get
            S2 = dblS2
        End Get
        Set(ByVal Value As Double)
            dblS2 = Value
            blnS2 = True
        End Set
    End Property

    '-> S3 Property
    Public Property S3() As Double
        Get
            S3 = dblS3
        End Get
        Set(ByVal Value As Double)
            dblS3 = Value
            blnS3 = True
        End Set
    End Property

    '-> S4 Property
    Public Property S4() As Double
        Get
            S4 = dblS4
        End Get
        Set(ByVal Value As Double)
            dblS4 = Value
            blnS4 = True
        End Set
    End Property

    '-> S5 Property
    Public Property S5() As Double
        Get
            S5 = dblS5
        End Get
        Set(ByVal Value As Double)
            dblS5 = Value
            blnS5 = True
        End Set
    End Property

    '-> S6 Property
    Public Property S6() As Double
        Get
            S6 = dblS6
        End Get
        Set(ByVal Value As Double)
            dblS6 = Value
            blnS6 = True
        End Set
    End Property

End Class
