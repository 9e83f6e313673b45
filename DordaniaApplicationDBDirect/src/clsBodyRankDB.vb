''' <summary>
''' Maps one row of tblBodyRank onto typed fields: numeric Start/End pairs plus Gender, Rank and ID.
''' It reads and writes that row through the shared clsDBConnect. Each public setter stores its
''' value and raises a matching Boolean flag. Insert and Update build their column lists only from
''' flagged fields, so only values assigned since the last Reset or load reach the database. The
''' load methods run a query and hand the first row to LoadByReader, which calls Reset and copies
''' columns straight into the backing fields without raising any flag. A clsDBConnect must be
''' supplied through New or SetDBConnect before any query method runs.
''' </summary>
Public Class clsBodyRankDB
    ''' <summary>
    ''' Wrapper that every query and command in this class goes through; it is assigned by
    ''' SetDBConnect and read by the load, delete, insert and update methods.
    ''' </summary>
    Public DBConnect As clsDBConnect
    ''' <summary>
    ''' Holds the connection DBConnect exposes at the moment SetDBConnect runs; a later reassignment
    ''' of DBConnect.Conn is not reflected here.
    ''' </summary>
    Private Conn As OleDb.OleDbConnection


    ''' <summary>
    ''' Delegates to SetDBConnect so construction and a later rebind share one path; the wrapper
    ''' passed in must not be Nothing, because its Conn is read at once.
    ''' </summary>
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub

    ''' <summary>
    ''' Can be called again to point an existing object at another clsDBConnect; field values and
    ''' dirty flags are left untouched.
    ''' </summary>
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub

    '// Properties ---------------------
    '// AerobicPulseEnd property
        Protected dblAerobicPulseEnd As Double


    ''' <summary>
    ''' Each setter other than ID's follows this pattern: store the value, then raise the flag that
    ''' marks the column for Insert and Update. Reading a property never touches its flag.
    ''' </summary>
    Public Property AerobicPulseEnd() As Double
        Get
            AerobicPulseEnd = dblAerobicPulseEnd
        End Get
        Set(ByVal Value As Double)
            dblAerobicPulseEnd = Value
            ' The flag is raised even when the value assigned is 0 or equal to the current one, so
            ' assigning a column at all is what puts it into the next Insert or Update.
            blnAerobicPulseEnd = True
        End Set
    End Property

    ''' <summary>
    ''' Dirty flag for AerobicPulseEnd; only Reset lowers it (LoadByReader calls Reset), so a loaded
    ''' value stays out of Update until the property is assigned again.
    ''' </summary>
    Protected blnAerobicPulseEnd As Boolean


    '// AerobicPulseStart property
        Protected dblAerobicPulseStart As Double


    Public Property AerobicPulseStart() As Double
        Get
            AerobicPulseStart = dblAerobicPulseStart
        End Get
        Set(ByVal Value As Double)
            dblAerobicPulseStart = Value
            blnAerobicPulseStart = True
        End Set
    End Property

    Protected blnAerobicPulseStart As Boolean


    '// AgeEnd property
        Protected dblAgeEnd As Double


    Public Property AgeEnd() As Double
        Get
            AgeEnd = dblAgeEnd
        End Get
        Set(ByVal Value As Double)
            dblAgeEnd = Value
            blnAgeEnd = True
        End Set
    End Property

    Protected blnAgeEnd As Boolean


    '// AgeStart property
        Protected dblAgeStart As Double


    Public Property AgeStart() As Double
        Get
            AgeStart = dblAgeStart
        End Get
        Set(ByVal Value As Double)
            dblAgeStart = Value
            blnAgeStart = True
        End Set
    End Property

    Protected blnAgeStart As Boolean


    '// ElasticityRangeEnd property
        Protected dblElasticityRangeEnd As Double


    Public Property ElasticityRangeEnd() As Double
        Get
            ElasticityRangeEnd = dblElasticityRangeEnd
        End Get
        Set(ByVal Value As Double)
            dblElasticityRangeEnd = Value
            blnElasticityRangeEnd = True
        End Set
    End Property

    Protected blnElasticityRangeEnd As Boolean


    '// ElasticityRangeStart property
        Protected dblElasticityRangeStart As Double


    Public Property ElasticityRangeStart() As Double
        Get
            ElasticityRangeStart = dblElasticityRangeStart
        End Get
        Set(ByVal Value As Double)
            dblElasticityRangeStart = Value
            blnElasticityRangeStart = True
        End Set
    End Property

    Protected blnElasticityRangeStart As Boolean


    '// FatEnd property
        Protected dblFatEnd As Double


    Public Property FatEnd() As Double
        Get
            FatEnd = dblFatEnd
        End Get
        Set(ByVal Value As Double)
            dblFatEnd = Value
            blnFatEnd = True
        End Set
    End Property

    Protected blnFatEnd As Boolean


    '// FatStart property
        Protected dblFatStart As Double


    Public Property FatStart() As Double
        Get
            FatStart = dblFatStart
        End Get
        Set(ByVal Value As Double)
            dblFatStart = Value
            blnFatStart = True
        End Set
    End Property

    Protected blnFatStart As Boolean


    '// Gender property
        Protected dblGender As Double


    ''' <summary>
    ''' Gender is held, bound and written as a Double like the range columns, not as text.
    ''' </summary>
    Public Property Gender() As Double
        Get
            Gender = dblGender
        End Get
        Set(ByVal Value As Double)
            dblGender = Value
            blnGender = True
        End Set
    End Property

    Protected blnGender As Boolean


    '// HandGripEnd property
        Protected dblHandGripEnd As Double


    Public Property HandGripEnd() As Double
        Get
            HandGripEnd = dblHandGripEnd
        End Get
        Set(ByVal Value As Double)
            dblHandGripEnd = Value
            blnHandGripEnd = True
        End Set
    End Property

    Protected blnHandGripEnd As Boolean


    '// HandGripStart property
        Protected dblHandGripStart As Double


    Public Property HandGripStart() As Double
        Get
            HandGripStart = dblHandGripStart
        End Get
        Set(ByVal Value As Double)
            dblHandGripStart = Value
            blnHandGripStart = True
        End Set
    End Property

    Protected blnHandGripStart As Boolean


    '// ID property
        Protected intID As Long


    ''' <summary>
    ''' ID has no dirty flag: Insert never sends it and Update uses it only in the Where clause, so
    ''' setting it chooses which row Update and DeleteMe act on.
    ''' </summary>
    Public Property ID() As Long
        Get
            ID = intID
        End Get
        Set(ByVal Value As Long)
            intID = Value

        End Set
    End Property


    '// LungCapacityEnd property
        Protected dblLungCapacityEnd As Double


    Public Property LungCapacityEnd() As Double
        Get
            LungCapacityEnd = dblLungCapacityEnd
        End Get
        Set(ByVal Value As Double)
            dblLungCapacityEnd = Value
            blnLungCapacityEnd = True
        End Set
    End Property

    Protected blnLungCapacityEnd As Boolean


    '// LungCapacityStart property
        Protected dblLungCapacityStart As Double


    Public Property LungCapacityStart() As Double
        Get
            LungCapacityStart = dblLungCapacityStart
        End Get
        Set(ByVal Value As Double)
            dblLungCapacityStart = Value
            blnLungCapacityStart = True
        End Set
    End Property

    Protected blnLungCapacityStart As Boolean


    '// PushupsEnd property
        Protected dblPushupsEnd As Double


    Public Property PushupsEnd() As Double
        Get
            PushupsEnd = dblPushupsEnd
        End Get
        Set(ByVal Value As Double)
            dblPushupsEnd = Value
            blnPushupsEnd = True
        End Set
    End Property

    Protected blnPushupsEnd As Boolean


    '// PushupsStrat property
        Protected dblPushupsStrat As Double


    ''' <summary>
    ''' PushupsStrat is spelled this way in the property, the field, the column name and the
    ''' parameter name; all four must keep matching if any is renamed.
    ''' </summary>
    Public Property PushupsStrat() As Double
        Get
            PushupsStrat = dblPushupsStrat
        End Get
        Set(ByVal Value As Double)
            dblPushupsStrat = Value
            blnPushupsStrat = True
        End Set
    End Property

    Protected blnPushupsStrat As Boolean


    '// Rank property
        Protected strRank As String


    ''' <summary>
    ''' Rank is the only text column; Insert and Update bind it as VarWChar while every other column
    ''' goes as Double.
    ''' </summary>
    Public Property Rank() As String
        Get
            Rank = strRank
        End Get
        Set(ByVal Value As String)
            strRank = Value
            blnRank = True
        End Set
    End Property

    Protected blnRank As Boolean


    '// SitUpsEnd property
        Protected dblSitUpsEnd As Double


    Public Property SitUpsEnd() As Double
        Get
            SitUpsEnd = dblSitUpsEnd
        End Get
        Set(ByVal Value As Double)
            dblSitUpsEnd = Value
            blnSitUpsEnd = True
        End Set
    End Property

    Protected blnSitUpsEnd As Boolean


    '// SitUpsStart property
        Protected dblSitUpsStart As Double


    Public Property SitUpsStart() As Double
        Get
            SitUpsStart = dblSitUpsStart
        End Get
        Set(ByVal Value As Double)
            dblSitUpsStart = Value
            blnSitUpsStart = True
        End Set
    End Property

    Protected blnSitUpsStart As Boolean


    '// Functions ---------------------
    Public Sub Reset()
        ' Returns every field to its default and lowers every flag, so after Reset the object
        ' stands for no row and Insert or Update include no column until properties are assigned
        ' again.
        dblAerobicPulseEnd = 0
        blnAerobicPulseEnd = False
        dblAerobicPulseStart = 0
        blnAerobicPulseStart = False
        dblAgeEnd = 0
        blnAgeEnd = False
        dblAgeStart = 0
        blnAgeStart = False
        dblElasticityRangeEnd = 0
        blnElasticityRangeEnd = False
        dblElasticityRangeStart = 0
        blnElasticityRangeStart = False
        dblFatEnd = 0
        blnFatEnd = False
        dblFatStart = 0
        blnFatStart = False
        dblGender = 0
        blnGender = False
        dblHandGripEnd = 0
        blnHandGripEnd = False
        dblHandGripStart = 0
        blnHandGripStart = False
        ' intID has no flag to clear, and zeroing it leaves DeleteMe and Update aimed at ID 0
        ' until an ID is set or loaded.
        intID = 0
        dblLungCapacityEnd = 0
        blnLungCapacityEnd = False
        dblLungCapacityStart = 0
        blnLungCapacityStart = False
        dblPushupsEnd = 0
        blnPushupsEnd = False
        dblPushupsStrat = 0
        blnPushupsStrat = False
        ' Rank resets to String.Empty rather than Nothing, so reading it after Reset or a failed
        ' load never returns Nothing.
        strRank = String.Empty
        blnRank = False
        dblSitUpsEnd = 0
        blnSitUpsEnd = False
        dblSitUpsStart = 0
        blnSitUpsStart = False
    End Sub
     ''' <summary>
     ''' Loads the row whose ID equals valID and returns True; when no row matches, it returns False
     ''' with the object Reset. Top 1 limits the result to one row even if IDs repeat.
     ''' </summary>
     Public Function LoadByID(ByVal valID As Long) As Boolean
        Dim strSQL As String
        Dim ParamCOL As New clsOLEDBParamCOL
        strSQL = "Select Top 1 * From tblBodyRank Where ID = @ID"

        ' BigInt matches the Long type of valID and of the ID property; the name pairs with the
        ' single @ID placeholder in strSQL.
        ParamCOL.Add("@ID", OleDb.OleDbType.BigInt, valID, ParameterDirection.Input)
        LoadByID = LoadBySQLQuery(strSQL, ParamCOL)

    End Function

    ''' <summary>
    ''' The query has no Order By, so which row comes first is up to the database; the result is
    ''' True whenever the table holds at least one row.
    ''' </summary>
    Public Function LoadFirst() As Boolean
        Dim strSQL As String
        strSQL = "Select Top 1 * From tblBodyRank"
        LoadFirst = LoadBySQLQuery(strSQL)

    End Function

    ''' <summary>
    ''' Deletes the row matching the current intID; the object's fields and flags are left as they
    ''' were, so they still describe the deleted row afterwards.
    ''' </summary>
    Public Sub DeleteMe()
        Dim strSQL As String
        Dim strValues As String = String.Empty
        Dim ParamCOL As New clsOLEDBParamCOL
        ParamCOL.Add("@PrimaryKey_ID", OleDb.OleDbType.BigInt, intID, ParameterDirection.Input)
        strSQL = "Delete From tblBodyRank Where ID = @PrimaryKey_ID"

        DBConnect.ExecuteNonQuery(strSQL, ParamCOL)

    End Sub
    ''' <summary>
    ''' Copies the current row of an already positioned reader into the fields. It neither calls
    ''' Read nor closes the reader, so the caller advances and closes it, as both LoadBySQLQuery
    ''' overloads and clsBodyRankDBCOL.LoadByReader do.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDb.OleDbDataReader)
        Dim objRow As OleDb.OleDbDataReader
        ' Reset comes first so that a column failing the check below keeps 0 (or an empty Rank)
        ' instead of a value left from an earlier row, and so every dirty flag starts False.
        Reset()

        ' objRow is the same reader under a second name; the checks use objReader and the reads
        ' use objRow, but both reach the same current row.
        objRow = objReader
        ' Each column is copied only when DBConnect.CheckValueIntact accepts it for this reader.
        ' The value goes into the backing field, not the property, so loading raises no dirty
        ' flag.
        If DBConnect.CheckValueIntact(objReader, "AerobicPulseEnd", False) Then
            dblAerobicPulseEnd = objRow.Item("AerobicPulseEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "AerobicPulseStart", False) Then
            dblAerobicPulseStart = objRow.Item("AerobicPulseStart")
        End If

        If DBConnect.CheckValueIntact(objReader, "AgeEnd", False) Then
            dblAgeEnd = objRow.Item("AgeEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "AgeStart", False) Then
            dblAgeStart = objRow.Item("AgeStart")
        End If

        If DBConnect.CheckValueIntact(objReader, "ElasticityRangeEnd", False) Then
            dblElasticityRangeEnd = objRow.Item("ElasticityRangeEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "ElasticityRangeStart", False) Then
            dblElasticityRangeStart = objRow.Item("ElasticityRangeStart")
        End If

        If DBConnect.CheckValueIntact(objReader, "FatEnd", False) Then
            dblFatEnd = objRow.Item("FatEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "FatStart", False) Then
            dblFatStart = objRow.Item("FatStart")
        End If

        If DBConnect.CheckValueIntact(objReader, "Gender", False) Then
            dblGender = objRow.Item("Gender")
        End If

        If DBConnect.CheckValueIntact(objReader, "HandGripEnd", False) Then
            dblHandGripEnd = objRow.Item("HandGripEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "HandGripStart", False) Then
            dblHandGripStart = objRow.Item("HandGripStart")
        End If

        ' ID is read without the check, so every row loaded here must carry an ID column
        ' convertible to Long.
        intID = objRow.Item("ID")

        If DBConnect.CheckValueIntact(objReader, "LungCapacityEnd", False) Then
            dblLungCapacityEnd = objRow.Item("LungCapacityEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "LungCapacityStart", False) Then
            dblLungCapacityStart = objRow.Item("LungCapacityStart")
        End If

        If DBConnect.CheckValueIntact(objReader, "PushupsEnd", False) Then
            dblPushupsEnd = objRow.Item("PushupsEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "PushupsStrat", False) Then
            dblPushupsStrat = objRow.Item("PushupsStrat")
        End If

        If DBConnect.CheckValueIntact(objReader, "Rank", False) Then
            ' Rank is assigned from the column as a String; the numeric columns rely on the same
            ' implicit conversion to Double.
            strRank = objRow.Item("Rank")
        End If

        If DBConnect.CheckValueIntact(objReader, "SitUpsEnd", False) Then
            dblSitUpsEnd = objRow.Item("SitUpsEnd")
        End If

        If DBConnect.CheckValueIntact(objReader, "SitUpsStart", False) Then
            dblSitUpsStart = objRow.Item("SitUpsStart")
        End If

        ' Drops only this local reference; the reader itself stays open for the caller.
        objRow = Nothing
    End Sub
    ''' <summary>
    ''' Runs a parameterless query and loads only its first row; any further rows are ignored.
    ''' Returns True when a row was loaded.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim objReader As OleDb.OleDbDataReader

        LoadBySQLQuery = False

        objReader = DBConnect.SelectSQL(SQLQuery)
        ' Read moves onto the first row, and LoadByReader must not run before it because it reads
        ' the current row.
        If objReader.Read Then
            LoadByReader(objReader)
            LoadBySQLQuery = True
        Else
            ' With no row, Reset clears values from any earlier load, so the object does not look
            ' loaded while the method returns False.
            Reset()
        End If
        ' Closed here in both branches because LoadByReader leaves the reader open.
        objReader.Close()
    End Function
    ''' <summary>
    ''' Same flow as the parameterless overload, but the query is sent as CommandType.Text together
    ''' with OLEDBParam; LoadByID comes through this overload.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
        Dim objReader As OleDb.OleDbDataReader
        LoadBySQLQuery = False

        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        If objReader.Read Then
            LoadByReader(objReader)
            LoadBySQLQuery = True
        Else
            Reset()
        End If
        objReader.Close()
    End Function

    Public Overridable Sub Insert()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        ' strValues starts as Nothing; the & operator treats Nothing as an empty string, so the
        ' first append behaves as it does for strFields.
        Dim strValues As String
        Dim ParamCOL As New clsOLEDBParamCOL

        If blnAerobicPulseEnd Then
            ' strFields and strValues gain a separator together, so testing strFields alone tells
            ' whether strValues is still empty as well.
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "AerobicPulseEnd"
            strValues = strValues & "@AerobicPulseEnd"
            ' OleDb binds parameters by position, so each Add sits in the same block as its
            ' placeholder, keeping the collection in placeholder order.
            ParamCOL.Add("@AerobicPulseEnd", OleDb.OleDbType.Double, dblAerobicPulseEnd, ParameterDirection.Input)
        End If

        If blnAerobicPulseStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "AerobicPulseStart"
            strValues = strValues & "@AerobicPulseStart"
            ParamCOL.Add("@AerobicPulseStart", OleDb.OleDbType.Double, dblAerobicPulseStart, ParameterDirection.Input)
        End If

        If blnAgeEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "AgeEnd"
            strValues = strValues & "@AgeEnd"
            ParamCOL.Add("@AgeEnd", OleDb.OleDbType.Double, dblAgeEnd, ParameterDirection.Input)
        End If

        If blnAgeStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "AgeStart"
            strValues = strValues & "@AgeStart"
            ParamCOL.Add("@AgeStart", OleDb.OleDbType.Double, dblAgeStart, ParameterDirection.Input)
        End If

        If blnElasticityRangeEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "ElasticityRangeEnd"
            strValues = strValues & "@ElasticityRangeEnd"
            ParamCOL.Add("@ElasticityRangeEnd", OleDb.OleDbType.Double, dblElasticityRangeEnd, ParameterDirection.Input)
        End If

        If blnElasticityRangeStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "ElasticityRangeStart"
            strValues = strValues & "@ElasticityRangeStart"
            ParamCOL.Add("@ElasticityRangeStart", OleDb.OleDbType.Double, dblElasticityRangeStart, ParameterDirection.Input)
        End If

        If blnFatEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "FatEnd"
            strValues = strValues & "@FatEnd"
            ParamCOL.Add("@FatEnd", OleDb.OleDbType.Double, dblFatEnd, ParameterDirection.Input)
        End If

        If blnFatStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "FatStart"
            strValues = strValues & "@FatStart"
            ParamCOL.Add("@FatStart", OleDb.OleDbType.Double, dblFatStart, ParameterDirection.Input)
        End If

        If blnGender Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Gender"
            strValues = strValues & "@Gender"
            ParamCOL.Add("@Gender", OleDb.OleDbType.Double, dblGender, ParameterDirection.Input)
        End If

        If blnHandGripEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "HandGripEnd"
            strValues = strValues & "@HandGripEnd"
            ParamCOL.Add("@HandGripEnd", OleDb.OleDbType.Double, dblHandGripEnd, ParameterDirection.Input)
        End If

        If blnHandGripStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "HandGripStart"
            strValues = strValues & "@HandGripStart"
            ParamCOL.Add("@HandGripStart", OleDb.OleDbType.Double, dblHandGripStart, ParameterDirection.Input)
        End If


        If blnLungCapacityEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "LungCapacityEnd"
            strValues = strValues & "@LungCapacityEnd"
            ParamCOL.Add("@LungCapacityEnd", OleDb.OleDbType.Double, dblLungCapacityEnd, ParameterDirection.Input)
        End If

        If blnLungCapacityStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "LungCapacityStart"
            strValues = strValues & "@LungCapacityStart"
            ParamCOL.Add("@LungCapacityStart", OleDb.OleDbType.Double, dblLungCapacityStart, ParameterDirection.Input)
        End If

        If blnPushupsEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "PushupsEnd"
            strValues = strValues & "@PushupsEnd"
            ParamCOL.Add("@PushupsEnd", OleDb.OleDbType.Double, dblPushupsEnd, ParameterDirection.Input)
        End If

        If blnPushupsStrat Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "PushupsStrat"
            strValues = strValues & "@PushupsStrat"
            ParamCOL.Add("@PushupsStrat", OleDb.OleDbType.Double, dblPushupsStrat, ParameterDirection.Input)
        End If

        If blnRank Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Rank"
            strValues = strValues & "@Rank"
            ' VarWChar sends Rank as a variable-length Unicode string, unlike the Double columns
            ' around it.
            ParamCOL.Add("@Rank", OleDb.OleDbType.VarWChar, strRank, ParameterDirection.Input)
        End If

        If blnSitUpsEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "SitUpsEnd"
            strValues = strValues & "@SitUpsEnd"
            ParamCOL.Add("@SitUpsEnd", OleDb.OleDbType.Double, dblSitUpsEnd, ParameterDirection.Input)
        End If

        If blnSitUpsStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "SitUpsStart"
            strValues = strValues & "@SitUpsStart"
            ParamCOL.Add("@SitUpsStart", OleDb.OleDbType.Double, dblSitUpsStart, ParameterDirection.Input)
        End If

        ' The vbNewLine breaks are only whitespace to SQL; the statement means the same as if it
        ' were written on one line.
        strSQL = "INSERT INTO tblBodyRank" & vbNewLine & "(" & strFields & ")" & vbNewLine & "Values" & vbNewLine & "(" & strValues & _
               ")"

        ' The object keeps its values and flags after the insert, and intID is not changed here,
        ' so a following Update or DeleteMe still targets whatever ID was set before.
        DBConnect.ExecuteNonQuery(strSQL, ParamCOL)

    End Sub
    Public Sub Update()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim ParamCOL As New clsOLEDBParamCOL
        ' Column blocks run in the same order as in Insert; each appends its "Column = @Column"
        ' pair and its parameter together so the positions stay aligned.
        If blnAerobicPulseEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "AerobicPulseEnd = @AerobicPulseEnd"
            ParamCOL.Add("@AerobicPulseEnd", OleDb.OleDbType.Double, dblAerobicPulseEnd, ParameterDirection.Input)
        End If

        If blnAerobicPulseStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "AerobicPulseStart = @AerobicPulseStart"
            ParamCOL.Add("@AerobicPulseStart", OleDb.OleDbType.Double, dblAerobicPulseStart, ParameterDirection.Input)
        End If

        If blnAgeEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "AgeEnd = @AgeEnd"
            ParamCOL.Add("@AgeEnd", OleDb.OleDbType.Double, dblAgeEnd, ParameterDirection.Input)
        End If

        If blnAgeStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "AgeStart = @AgeStart"
            ParamCOL.Add("@AgeStart", OleDb.OleDbType.Double, dblAgeStart, ParameterDirection.Input)
        End If

        If blnElasticityRangeEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "ElasticityRangeEnd = @ElasticityRangeEnd"
            ParamCOL.Add("@ElasticityRangeEnd", OleDb.OleDbType.Double, dblElasticityRangeEnd, ParameterDirection.Input)
        End If

        If blnElasticityRangeStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "ElasticityRangeStart = @ElasticityRangeStart"
            ParamCOL.Add("@ElasticityRangeStart", OleDb.OleDbType.Double, dblElasticityRangeStart, ParameterDirection.Input)
        End If

        If blnFatEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "FatEnd = @FatEnd"
            ParamCOL.Add("@FatEnd", OleDb.OleDbType.Double, dblFatEnd, ParameterDirection.Input)
        End If

        If blnFatStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "FatStart = @FatStart"
            ParamCOL.Add("@FatStart", OleDb.OleDbType.Double, dblFatStart, ParameterDirection.Input)
        End If

        If blnGender Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Gender = @Gender"
            ParamCOL.Add("@Gender", OleDb.OleDbType.Double, dblGender, ParameterDirection.Input)
        End If

        If blnHandGripEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "HandGripEnd = @HandGripEnd"
            ParamCOL.Add("@HandGripEnd", OleDb.OleDbType.Double, dblHandGripEnd, ParameterDirection.Input)
        End If

        If blnHandGripStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "HandGripStart = @HandGripStart"
            ParamCOL.Add("@HandGripStart", OleDb.OleDbType.Double, dblHandGripStart, ParameterDirection.Input)
        End If


        If blnLungCapacityEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "LungCapacityEnd = @LungCapacityEnd"
            ParamCOL.Add("@LungCapacityEnd", OleDb.OleDbType.Double, dblLungCapacityEnd, ParameterDirection.Input)
        End If

        If blnLungCapacityStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "LungCapacityStart = @LungCapacityStart"
            ParamCOL.Add("@LungCapacityStart", OleDb.OleDbType.Double, dblLungCapacityStart, ParameterDirection.Input)
        End If

        If blnPushupsEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "PushupsEnd = @PushupsEnd"
            ParamCOL.Add("@PushupsEnd", OleDb.OleDbType.Double, dblPushupsEnd, ParameterDirection.Input)
        End If

        If blnPushupsStrat Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "PushupsStrat = @PushupsStrat"
            ParamCOL.Add("@PushupsStrat", OleDb.OleDbType.Double, dblPushupsStrat, ParameterDirection.Input)
        End If

        If blnRank Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Rank = @Rank"
            ParamCOL.Add("@Rank", OleDb.OleDbType.VarWChar, strRank, ParameterDirection.Input)
        End If

        If blnSitUpsEnd Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "SitUpsEnd = @SitUpsEnd"
            ParamCOL.Add("@SitUpsEnd", OleDb.OleDbType.Double, dblSitUpsEnd, ParameterDirection.Input)
        End If

        If blnSitUpsStart Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "SitUpsStart = @SitUpsStart"
            ParamCOL.Add("@SitUpsStart", OleDb.OleDbType.Double, dblSitUpsStart, ParameterDirection.Input)
        End If

        ' The key parameter is added after every column parameter because its placeholder comes
        ' last, in the Where clause; moving this Add earlier would bind the ID to the first Set
        ' column.
        ParamCOL.Add("@PrimaryKey_ID", OleDb.OleDbType.BigInt, intID, ParameterDirection.Input)
        ' With no property set there is nothing to update.
        If strFields.Length = 0 Then Exit Sub
        strSQL = "Update tblBodyRank Set " & strFields & " Where ID = @PrimaryKey_ID"
        DBConnect.ExecuteNonQuery(strSQL, ParamCOL)

    End Sub

End Class
