'-------------------------------------------------------------------------
'Die Klasse stellt die Verbindung zur Tabelle "tblDynamicText" her. Sie
'dient dem direkten lesen und schreiben in die Datenbank.
'-------------------------------------------------------------------------
''' <summary>
''' One row of tblDynamicText, keyed by BodyFatStatus and WeightStatus together. Each value has a
''' flag that its property setter raises. Insert and Update write only flagged values.
''' </summary>
Public Class clsDynamicTextDB

    'Verknüpfung auf ConnectionClass
    Public DBConnect As clsDBConnect
    ''' <summary>
    ''' Taken from DBConnect.Conn in SetDBConnect; every query here still runs through DBConnect.
    ''' </summary>
    Private Conn As OleDb.OleDbConnection

    ''' <summary>
    ''' Each column has a value field and a flag. Only the property setters raise a flag; Reset and
    ''' LoadByReader leave them all False, so a freshly loaded object writes nothing on Update until
    ''' properties are assigned.
    ''' </summary>
    Protected intBodyFatStatus As Integer
    Protected blnBodyFatStatus As Boolean
    Protected strDescription As String
    Protected blnDescription As Boolean
    Protected strKDCalc As String
    Protected blnKDCalc As Boolean
    Protected strKSCalc As String
    Protected blnKSCalc As Boolean
    Protected strTCalc As String
    Protected blnTCalc As Boolean
    Protected intWeightStatus As Integer
    Protected blnWeightStatus As Boolean


    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub
    ''' <summary>
    ''' Can be called again to move the object to another clsDBConnect; Conn is refreshed from it
    ''' each time.
    ''' </summary>
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub

    ''' <summary>
    ''' Restores the defaults that a missing or NULL column leaves behind after a load: 0 for the
    ''' two keys, empty strings for the texts, and every change flag False.
    ''' </summary>
    Public Sub Reset()
        intBodyFatStatus = 0
        blnBodyFatStatus = False
        strDescription = String.Empty
        blnDescription = False
        strKDCalc = String.Empty
        blnKDCalc = False
        strKSCalc = String.Empty
        blnKSCalc = False
        strTCalc = String.Empty
        blnTCalc = False
        intWeightStatus = 0
        blnWeightStatus = False


    End Sub


    ''' <summary>
    ''' Loads the row with this composite key into the fields; returns True when one was found,
    ''' otherwise resets the object and returns False. Top 1 limits the read to one row even if the
    ''' key occurs twice.
    ''' </summary>
    Public Function LoadByBodyFatStatusWeightStatus(ByVal valBodyFatStatus As Integer, ByVal valWeightStatus As Integer) As Boolean
        Dim tmpSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL
        tmpSQL = "Select Top 1 * From tblDynamicText Where BodyFatStatus = @BodyFatStatus AND WeightStatus = @WeightStatus"

        ' Added in the same order as the placeholders in tmpSQL, since OLE DB binds parameters by
        ' position.
        OLEDBParam.Add("@BodyFatStatus", OleDb.OleDbType.Integer, valBodyFatStatus, ParameterDirection.Input)
        OLEDBParam.Add("@WeightStatus", OleDb.OleDbType.Integer, valWeightStatus, ParameterDirection.Input)

        Return Me.LoadBySQLQuery(tmpSQL, OLEDBParam)
    End Function


    Public Function LoadFirst() As Boolean
        Dim tmpSQL As String

        ' Without ORDER BY the database chooses which row comes first.
        tmpSQL = "Select Top 1 * From tblDynamicText"

        Return Me.LoadBySQLQuery(tmpSQL)
    End Function


    ''' <summary>
    ''' Deletes by the current key fields, whatever they hold: after a failed load they are 0 and 0,
    ''' so the statement targets the row keyed 0/0. The object's own fields are left as they were.
    ''' </summary>
    Public Sub DeleteMe()
        Dim tmpStr As String
        Dim strCondition As String
        strCondition = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL
        OLEDBParam.Add("@PrimaryKey_BodyFatStatus", OleDb.OleDbType.Integer, intBodyFatStatus, ParameterDirection.Input)
        OLEDBParam.Add("@PrimaryKey_WeightStatus", OleDb.OleDbType.Integer, intWeightStatus, ParameterDirection.Input)
        tmpStr = "Delete From tblDynamicText Where BodyFatStatus = @PrimaryKey_BodyFatStatus AND WeightStatus = @PrimaryKey_WeightStatus"
        DBConnect.ExecuteNonQuery(tmpStr, OLEDBParam)
    End Sub

    ''' <summary>
    ''' Expects the reader already positioned on a row by Read and does not advance it. Every listed
    ''' column must exist in the result, since CheckValueIntact runs without the schema check; NULL
    ''' columns keep the values Reset gave them. The change flags stay False, so loading never marks
    ''' anything for Insert or Update.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDb.OleDbDataReader)
        Dim objOleDbDataReader As OleDb.OleDbDataReader

        'reset me completely
        Me.Reset()

        ' Alias of the passed reader; mapping reads through it while CheckValueIntact checks
        ' objReader, the same object.
        objOleDbDataReader = objReader

        'Mappe Werte
        If DBConnect.CheckValueIntact(objReader, "BodyFatStatus") Then
            Me.intBodyFatStatus = CType(objOleDbDataReader.Item("BodyFatStatus"), Integer)
        End If
        If DBConnect.CheckValueIntact(objReader, "Description") Then
            Me.strDescription = CType(objOleDbDataReader.Item("Description"), String)
        End If
        If DBConnect.CheckValueIntact(objReader, "KDCalc") Then
            Me.strKDCalc = CType(objOleDbDataReader.Item("KDCalc"), String)
        End If
        If DBConnect.CheckValueIntact(objReader, "KSCalc") Then
            Me.strKSCalc = CType(objOleDbDataReader.Item("KSCalc"), String)
        End If
        If DBConnect.CheckValueIntact(objReader, "TCalc") Then
            Me.strTCalc = CType(objOleDbDataReader.Item("TCalc"), String)
        End If
        If DBConnect.CheckValueIntact(objReader, "WeightStatus") Then
            Me.intWeightStatus = CType(objOleDbDataReader.Item("WeightStatus"), Integer)
        End If


        objOleDbDataReader = Nothing
    End Sub

    ''' <summary>
    ''' Maps only the first row and ignores any others; the reader is closed in both branches.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim tmpSQL As String
        Dim tmpReader As OleDb.OleDbDataReader
        Dim tmpStatus As Boolean
        tmpStatus = False

        tmpSQL = SQLQuery

        tmpReader = DBConnect.SelectSQL(tmpSQL)

        If tmpReader.Read() = True Then
            Me.LoadByReader(tmpReader)
            tmpStatus = True
        Else
            Reset()
        End If

        tmpReader.Close()

        Return tmpStatus
    End Function

    ''' <summary>
    ''' Same as the overload above, with parameters that must be in placeholder order.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
        Dim tmpReader As OleDb.OleDbDataReader
        Dim tmpStatus As Boolean
        tmpStatus = False

        tmpReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam)

        If tmpReader.Read = True Then
            Me.LoadByReader(tmpReader)
            tmpStatus = True
        Else
            Reset()
        End If
        tmpReader.Close()
        Return tmpStatus
    End Function

    Public Overridable Sub Insert()
        Dim tmpFieldList As String
        Dim tmpStr As String
        Dim tmpValueList As String
        tmpFieldList = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL

        If Me.blnBodyFatStatus = True Then
            ' Both lists grow together, so the field list's length decides the separator for both;
            ' the first flagged column gets none.
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "BodyFatStatus"
            tmpValueList &= "@BodyFatStatus"
            OLEDBParam.Add("@BodyFatStatus", OleDb.OleDbType.Integer, intBodyFatStatus, ParameterDirection.Input)
        End If
        If Me.blnDescription = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "Description"
            tmpValueList &= "@Description"
            OLEDBParam.Add("@Description", OleDb.OleDbType.VarWChar, strDescription, ParameterDirection.Input)
        End If
        If Me.blnKDCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "KDCalc"
            tmpValueList &= "@KDCalc"
            OLEDBParam.Add("@KDCalc", OleDb.OleDbType.VarWChar, strKDCalc, ParameterDirection.Input)
        End If
        If Me.blnKSCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "KSCalc"
            tmpValueList &= "@KSCalc"
            OLEDBParam.Add("@KSCalc", OleDb.OleDbType.VarWChar, strKSCalc, ParameterDirection.Input)
        End If
        If Me.blnTCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "TCalc"
            tmpValueList &= "@TCalc"
            OLEDBParam.Add("@TCalc", OleDb.OleDbType.VarWChar, strTCalc, ParameterDirection.Input)
        End If
        If Me.blnWeightStatus = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
                tmpValueList &= " , "
            End If
            tmpFieldList &= "WeightStatus"
            tmpValueList &= "@WeightStatus"
            OLEDBParam.Add("@WeightStatus", OleDb.OleDbType.Integer, intWeightStatus, ParameterDirection.Input)
        End If

        ' The vbCrLf breaks are whitespace to SQL and do not change the statement.
        tmpStr = "INSERT INTO tblDynamicText" & vbCrLf & "(" & tmpFieldList & ")" & vbCrLf & "Values" & vbCrLf & "(" & tmpValueList & ")"
        DBConnect.ExecuteNonQuery(tmpStr, OLEDBParam)
    End Sub

    ''' <summary>
    ''' Sets only flagged columns and matches the row by the current BodyFatStatus and WeightStatus
    ''' fields.
    ''' </summary>
    Public Sub Update()
        Dim tmpFieldList As String
        Dim tmpStr As String

        Dim OLEDBParam As New clsOLEDBParamCOL
        tmpFieldList = String.Empty

        If Me.blnBodyFatStatus = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "BodyFatStatus = @BodyFatStatus"
            OLEDBParam.Add("@BodyFatStatus", OleDb.OleDbType.Integer, intBodyFatStatus, ParameterDirection.Input)
        End If
        If Me.blnDescription = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "Description = @Description"
            OLEDBParam.Add("@Description", OleDb.OleDbType.VarWChar, strDescription, ParameterDirection.Input)
        End If
        If Me.blnKDCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "KDCalc = @KDCalc"
            OLEDBParam.Add("@KDCalc", OleDb.OleDbType.VarWChar, strKDCalc, ParameterDirection.Input)
        End If
        If Me.blnKSCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "KSCalc = @KSCalc"
            OLEDBParam.Add("@KSCalc", OleDb.OleDbType.VarWChar, strKSCalc, ParameterDirection.Input)
        End If
        If Me.blnTCalc = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "TCalc = @TCalc"
            OLEDBParam.Add("@TCalc", OleDb.OleDbType.VarWChar, strTCalc, ParameterDirection.Input)
        End If
        If Me.blnWeightStatus = True Then
            If tmpFieldList.Length > 0 Then
                tmpFieldList &= " , "
            End If
            tmpFieldList &= "WeightStatus = @WeightStatus"
            OLEDBParam.Add("@WeightStatus", OleDb.OleDbType.Integer, intWeightStatus, ParameterDirection.Input)
        End If

        ' Key parameters come after the SET parameters because their placeholders follow the SET
        ' clause; with only Description flagged the order is @Description,
        ' @PrimaryKey_BodyFatStatus, @PrimaryKey_WeightStatus.
        OLEDBParam.Add("@PrimaryKey_BodyFatStatus", OleDb.OleDbType.Integer, intBodyFatStatus, ParameterDirection.Input)
        OLEDBParam.Add("@PrimaryKey_WeightStatus", OleDb.OleDbType.Integer, intWeightStatus, ParameterDirection.Input)
        ' With no flagged column nothing is sent to the database and the prepared parameters are
        ' discarded.
        If tmpFieldList.Length = 0 Then Exit Sub
        tmpStr = "Update tblDynamicText Set " & tmpFieldList & " Where BodyFatStatus = @PrimaryKey_BodyFatStatus AND WeightStatus = @PrimaryKey_WeightStatus"
        DBConnect.ExecuteNonQuery(tmpStr, OLEDBParam)
    End Sub

    ''' <summary>
    ''' Assigning any value, even the current one, raises the flag, so the column is written by the
    ''' next Insert or Update.
    ''' </summary>
    Public Property BodyFatStatus() As Integer
        Get
            Return intBodyFatStatus
        End Get
        Set(ByVal Value As Integer)
            intBodyFatStatus = Value
            blnBodyFatStatus = True
        End Set
    End Property


    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
            blnDescription = True
        End Set
    End Property


    Public Property KDCalc() As String
        Get
            Return strKDCalc
        End Get
        Set(ByVal Value As String)
            strKDCalc = Value
            blnKDCalc = True
        End Set
    End Property


    Public Property KSCalc() As String
        Get
            Return strKSCalc
        End Get
        Set(ByVal Value As String)
            strKSCalc = Value
            blnKSCalc = True
        End Set
    End Property


    Public Property TCalc() As String
        Get
            Return strTCalc
        End Get
        Set(ByVal Value As String)
            strTCalc = Value
            blnTCalc = True
        End Set
    End Property


    ''' <summary>
    ''' WeightStatus is the second half of the key used by DeleteMe, the WHERE clause of Update and
    ''' LoadByBodyFatStatusWeightStatus.
    ''' </summary>
    Public Property WeightStatus() As Integer
        Get
            Return intWeightStatus
        End Get
        Set(ByVal Value As Integer)
            intWeightStatus = Value
            blnWeightStatus = True
        End Set
    End Property


End Class
