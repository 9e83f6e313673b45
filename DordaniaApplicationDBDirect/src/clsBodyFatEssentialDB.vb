' Maps one row of tblBodyFatEssential onto an object and writes it back through the shared
' clsDBConnect. The row is keyed by BodyFatEssentialID and carries Gender, StartHeight, EndHeight
' and BodyFat. Each Load method builds a parameterised SELECT TOP 1 and passes it to
' LoadBySQLQuery, which reads at most one row into the fields through LoadByReader or clears them
' with Reset. Every data column has a flag beside its value that only the property setter raises,
' so Insert and Update write just the columns a caller assigned since the last load or Reset.
' Update and DeleteMe act on the row whose key the object currently holds.
Imports System.Data.OleDb

Public Class clsBodyFatEssentialDB
    '-> Migrating/Converting to Singular"tblBodyFatEssential" 
    '-> Object to Open DBConnect
    Public DBConnect As clsDBConnect
    ''' <summary>
    ''' Copy of DBConnect.Conn. SetDBConnect assigns both together, so replacing the public
    ''' DBConnect field directly would leave this pointing at the old connection.
    ''' </summary>
    Private Conn As OleDbConnection

    ''' <summary>
    ''' Each value field is paired with a flag. A True flag means the value came from a setter and
    ''' must be written by Insert or Update; values read by LoadByReader leave the flag False.
    ''' </summary>
    Protected dblBodyFat As Double, blnBodyFat As Boolean
    ''' <summary>
    ''' The key has no flag because it is never written as a column; it only feeds the WHERE clause
    ''' of Update and DeleteMe.
    ''' </summary>
    Protected intBodyFatEssentialID As Int64                               '-> Primary Key
    Protected intEndHeight As Int32, blnEndHeight As Boolean
    Protected bytGender As Byte, blnGender As Boolean
    Protected intStartHeight As Int32, blnStartHeight As Boolean

    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub

    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        Me.DBConnect = tmpDBConnect
        Me.Conn = Me.DBConnect.Conn
    End Sub

    ''' <summary>
    ''' Assigning Nothing to these value types stores their zero, so after Reset every number reads
    ''' 0 and nothing is marked for writing.
    ''' </summary>
    Public Sub Reset()
        dblBodyFat = Nothing : blnBodyFat = False
        intBodyFatEssentialID = Nothing
        intEndHeight = Nothing : blnEndHeight = False
        bytGender = Nothing : blnGender = False
        intStartHeight = Nothing : blnStartHeight = False
    End Sub

    Public Function LoadByGenderStartHeightEndHeight(ByVal valGender As Byte, ByVal valStartHeight As Int32, ByVal valEndHeight As Int32) As Boolean
        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL

        ' A row matches only when all three values are equal, so Gender 1 with StartHeight 150 and
        ' EndHeight 160 will not find a row stored as 150 to 165. Without ORDER BY, the database
        ' decides which of several matching rows Top 1 returns.
        strSQL = "Select Top 1 * From tblBodyFatEssential Where Gender = @Gender AND StartHeight = @StartHeight AND EndHeight = @EndHeight"
        ' Parameters are added in the same order as their placeholders appear in the statement.
        ' The OleDb types follow the field widths: Byte goes to TinyInt and Int32 goes to Integer.
        OLEDBParam.Add("@Gender", OleDbType.TinyInt, valGender, ParameterDirection.Input)
        OLEDBParam.Add("@StartHeight", OleDbType.Integer, valStartHeight, ParameterDirection.Input)
        OLEDBParam.Add("@EndHeight", OleDbType.Integer, valEndHeight, ParameterDirection.Input)
        Return LoadBySQLQuery(strSQL, OLEDBParam)
    End Function

    Public Function LoadByBodyFatEssentialID(ByVal valBodyFatEssentialID As Int64) As Boolean
        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL

        strSQL = "Select Top 1 * From tblBodyFatEssential Where BodyFatEssentialID = @BodyFatEssentialID"
        OLEDBParam.Add("@BodyFatEssentialID", OleDbType.BigInt, valBodyFatEssentialID, ParameterDirection.Input)
        Return LoadBySQLQuery(strSQL, OLEDBParam)
    End Function

    Public Function LoadFirst() As Boolean
        Dim strSQL As String

        '-> Load Class
        strSQL = "Select Top 1 * From tblBodyFatEssential"
        ' There is no filter and no ordering, so the row loaded is whichever one the database
        ' returns first. An empty table gives False and a cleared object.
        Return LoadBySQLQuery(strSQL)
    End Function

    Public Sub DeleteMe()
        Dim strSQL As String
        Dim strSQLWhere As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        ' Uses whatever key the object holds. After Reset or a failed load that key is 0, so the
        ' statement then targets a row with key 0.
        OLEDBParam.Add("@PrimaryKey_BodyFatEssentialID", OleDbType.BigInt, intBodyFatEssentialID, ParameterDirection.Input)

        strSQL = "Delete From tblBodyFatEssential Where BodyFatEssentialID = @PrimaryKey_BodyFatEssentialID"
        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    ''' <summary>
    ''' Expects the caller to have already moved the reader onto a row with Read, and leaves the
    ''' reader open. Both LoadBySQLQuery overloads and the collection's loop rely on this split.
    ''' Reset runs first so that no value or flag carries over from a previous row.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
        Reset()
        With objReader
            ' When CheckValueIntact returns False, the field keeps the 0 that Reset put there, so
            ' callers cannot tell a skipped column from a stored zero.
            If Me.DBConnect.CheckValueIntact(objReader, "BodyFat", False) Then dblBodyFat = .Item("BodyFat")
            ' The key is read without that check, so every row loaded must carry a
            ' BodyFatEssentialID that converts to Int64.
            intBodyFatEssentialID = .Item("BodyFatEssentialID")
            If Me.DBConnect.CheckValueIntact(objReader, "EndHeight", False) Then intEndHeight = .Item("EndHeight")
            If Me.DBConnect.CheckValueIntact(objReader, "Gender", False) Then bytGender = .Item("Gender")
            If Me.DBConnect.CheckValueIntact(objReader, "StartHeight", False) Then intStartHeight = .Item("StartHeight")
        End With
    End Sub

    ''' <summary>
    ''' Used by LoadFirst. SQLQuery runs as given, so any values it needs must already be written
    ''' into the text.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim objReader As OleDbDataReader
        Dim blnLoaded As Boolean = False

        objReader = Me.DBConnect.SelectSQL(SQLQuery)

        '-> Empty Collection
        If objReader.Read() Then
            Call LoadByReader(objReader)
            blnLoaded = True
        Else
            ' Clearing here means a False result never leaves the previous row's values behind.
            Reset()
        End If
        ' The reader is closed on both branches before returning, because LoadByReader leaves
        ' closing to its caller.
        objReader.Close()

        Return blnLoaded
    End Function

    ''' <summary>
    ''' Works like the overload above, except the query runs as CommandType.Text with the caller's
    ''' parameter collection.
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
        Dim strSQLField As String = String.Empty, strSQLValue As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        If blnBodyFat Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "BodyFat" : strSQLValue &= "@BodyFat"
            OLEDBParam.Add("@BodyFat", OleDbType.Double, dblBodyFat, ParameterDirection.Input)
        End If

        If blnEndHeight Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "EndHeight" : strSQLValue &= "@EndHeight"
            OLEDBParam.Add("@EndHeight", OleDbType.Integer, intEndHeight, ParameterDirection.Input)
        End If

        If blnGender Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "Gender" : strSQLValue &= "@Gender"
            OLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If

        If blnStartHeight Then
            If strSQLField.Length > 0 Then
                strSQLField &= " , " : strSQLValue &= " , "
            End If
            strSQLField &= "StartHeight" : strSQLValue &= "@StartHeight"
            OLEDBParam.Add("@StartHeight", OleDbType.Integer, intStartHeight, ParameterDirection.Input)
        End If

        ' vbNewLine only spreads the statement over several lines; it does not change which
        ' columns are written.
        strSQL = "INSERT INTO tblBodyFatEssential" & vbNewLine & "(" & strSQLField & ")" & vbNewLine & "Values" & vbNewLine & "(" & strSQLValue & ")"

        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    Public Sub Update()
        Dim strSQL As String
        Dim strSQLSET As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        If blnBodyFat Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "BodyFat = @BodyFat"
            OLEDBParam.Add("@BodyFat", OleDbType.Double, dblBodyFat, ParameterDirection.Input)
        End If

        If blnEndHeight Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "EndHeight = @EndHeight"
            OLEDBParam.Add("@EndHeight", OleDbType.Integer, intEndHeight, ParameterDirection.Input)
        End If

        If blnGender Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "Gender = @Gender"
            OLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If

        If blnStartHeight Then
            If strSQLSET.Length > 0 Then
                strSQLSET &= " , "
            End If
            strSQLSET &= "StartHeight = @StartHeight"
            OLEDBParam.Add("@StartHeight", OleDbType.Integer, intStartHeight, ParameterDirection.Input)
        End If

        ' The key parameter goes last because the WHERE placeholder follows every SET placeholder
        ' in the statement.
        OLEDBParam.Add("@PrimaryKey_BodyFatEssentialID", OleDbType.BigInt, intBodyFatEssentialID, ParameterDirection.Input)
        ' When no column is flagged, nothing is sent to the database.
        If strSQLSET.Length = 0 Then Exit Sub
        strSQL = "Update tblBodyFatEssential Set " & strSQLSET & " Where BodyFatEssentialID = @PrimaryKey_BodyFatEssentialID"

        Me.DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
    End Sub

    '-> BodyFat Property
    Public Property BodyFat() As Double
        Get
            BodyFat = dblBodyFat
        End Get
        Set(ByVal Value As Double)
            dblBodyFat = Value
            ' Raising this flag is the only way BodyFat gets into Insert or Update; EndHeight,
            ' Gender and StartHeight work the same way.
            blnBodyFat = True
        End Set
    End Property

    '-> BodyFatEssentialID Property
    Public Property BodyFatEssentialID() As Int64
        Get
            BodyFatEssentialID = intBodyFatEssentialID
        End Get
        Set(ByVal Value As Int64)
            ' Setting the key raises no flag; it only changes which row Update and DeleteMe
            ' address.
            intBodyFatEssentialID = Value
        End Set
    End Property

    '-> EndHeight Property
    Public Property EndHeight() As Int32
        Get
            EndHeight = intEndHeight
        End Get
        Set(ByVal Value As Int32)
            intEndHeight = Value
            blnEndHeight = True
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

    '-> StartHeight Property
    Public Property StartHeight() As Int32
        Get
            StartHeight = intStartHeight
        End Get
        Set(ByVal Value As Int32)
            intStartHeight = Value
            blnStartHeight = True
        End Set
    End Property

End Class
