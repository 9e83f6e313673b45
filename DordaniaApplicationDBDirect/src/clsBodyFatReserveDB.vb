''' <summary>
''' Maps one row of tblBodyFatReserve onto private fields, loading a single row through a shared
''' OleDb connection wrapper and writing changes back. Each data column is held as a Double paired
''' with a Boolean flag, and the flag is set only by the matching property setter. Insert and Update
''' build their SQL only from flagged columns, so only values assigned since the last Reset or load
''' are written. All loads go through LoadBySQLQuery, which fills the fields through LoadByReader.
''' Update and DeleteMe find the row by the key held in intBodyFatReserveID.
''' </summary>
Public Class clsBodyFatReserveDB


    Public     DBConnect As clsDBConnect
  
    Private Conn As OleDb.OleDbConnection

    ''' <summary>
    ''' Each dbl field holds a column value and the bln field after it records whether that value
    ''' was assigned through its property; Reset clears both halves of every pair.
    ''' </summary>
    Protected dblAge0_30 as Double 
Protected blnAge0_30 as Boolean 
Protected dblAge31_40 as Double 
Protected blnAge31_40 as Boolean 
Protected dblAge41_50 as Double 
Protected blnAge41_50 as Boolean 
Protected dblAge51_60 as Double 
Protected blnAge51_60 as Boolean 
Protected dblAge61_Over as Double 
Protected blnAge61_Over as Boolean 
''' <summary>
''' The key has no flag, so Insert never writes it, while Update and DeleteMe use it only as the
''' WHERE key.
''' </summary>
Protected intBodyFatReserveID as long 
Protected dblEndHeight as Double 
Protected blnEndHeight as Boolean 
Protected dblGender as Double 
Protected blnGender as Boolean 
Protected dblStartHeight as Double 
Protected blnStartHeight as Boolean 


    ''' <summary>
    ''' Stores the connection wrapper at construction, so every load, insert, update and delete can
    ''' run through DBConnect without further setup.
    ''' </summary>
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)

    End Sub

    ''' <summary>
    ''' Copies the wrapper's Conn into this object. Calling this again points later queries at a
    ''' different wrapper without touching the loaded field values.
    ''' </summary>
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Me.Conn = DBConnect.Conn


    End Sub
    ''' <summary>
    ''' Zeroes every value, clears every flag and sets the key to 0. Afterwards Insert and Update
    ''' see no flagged columns, and DeleteMe targets key 0.
    ''' </summary>
    Public Sub Reset()

        dblAge0_30 = 0 
        blnAge0_30 = false 
        dblAge31_40 = 0 
        blnAge31_40 = false 
        dblAge41_50 = 0 
        blnAge41_50 = false 
        dblAge51_60 = 0 
        blnAge51_60 = false 
        dblAge61_Over = 0 
        blnAge61_Over = false 
        intBodyFatReserveID = 0 
        dblEndHeight = 0 
        blnEndHeight = false 
        dblGender = 0 
        blnGender = false 
        dblStartHeight = 0 
        blnStartHeight = false 

    End Sub 

    ''' <summary>
    ''' Loads the first row whose Gender, StartHeight and EndHeight all equal the given Doubles
    ''' exactly. It returns False and resets this object when no row matches.
    ''' </summary>
    Public Function LoadByGenderStartHeightEndHeight(ByVal valGender As Double, ByVal valStartHeight As Double, ByVal valEndHeight As Double) As Boolean

        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL()


        strSQL = "Select Top 1 * From tblBodyFatReserve Where Gender = @Gender AND StartHeight = @StartHeight AND EndHeight = @EndHeight"
        ' Parameters are added in the same order as their placeholders in the WHERE clause:
        ' Gender, then StartHeight, then EndHeight.
        OLEDBParam.Add("@Gender", Data.OleDb.OleDbType.Double, valGender, ParameterDirection.Input)

        OLEDBParam.Add("@StartHeight", Data.OleDb.OleDbType.Double, valStartHeight, ParameterDirection.Input)

        OLEDBParam.Add("@EndHeight", Data.OleDb.OleDbType.Double, valEndHeight, ParameterDirection.Input)


        Return LoadBySQLQuery(strSQL, OLEDBParam)

    End Function 


    ''' <summary>
    ''' Loads the row with the given key, returning True if found; otherwise the object is reset and
    ''' False is returned.
    ''' </summary>
    Public Function LoadByBodyFatReserveID(ByVal valBodyFatReserveID As Long) As Boolean

        Dim strSQL As String
        Dim OLEDBParam As New clsOLEDBParamCOL()


        strSQL = "Select Top 1 * From tblBodyFatReserve Where BodyFatReserveID = @BodyFatReserveID"
        OLEDBParam.Add("@BodyFatReserveID", Data.OleDb.OleDbType.BigInt, valBodyFatReserveID, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OLEDBParam)

    End Function 


    ''' <summary>
    ''' The query has no ORDER BY, so the query itself does not define which row counts as first.
    ''' </summary>
    Public Function LoadFirst() As Boolean
        Dim strSQL As String

        strSQL = "Select Top 1 * From tblBodyFatReserve"

        Return LoadBySQLQuery(strSQL)

    End Function

    ''' <summary>
    ''' Deletes by the key currently held in this object, whether it came from a load or from the
    ''' BodyFatReserveID property. After a failed load or Reset that key is 0.
    ''' </summary>
    Public Sub DeleteMe()

        Dim strSQL As String
        Dim strWhere As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL()

        OLEDBParam.Add("@PrimaryKey_BodyFatReserveID", Data.OleDb.OleDbType.BigInt, intBodyFatReserveID, ParameterDirection.Input)

        strSQL = "Delete From tblBodyFatReserve Where BodyFatReserveID = @PrimaryKey_BodyFatReserveID"

        DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)

    End Sub

    ''' <summary>
    ''' Copies the reader's current row into the fields. The caller must already have moved the
    ''' reader onto a row with Read.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDb.OleDbDataReader)
        ' Clearing first leaves every flag False after a load, so a following Update writes
        ' nothing until a property is set. Any column skipped below stays at 0.
        Reset()

        With objReader
            ' A column is copied only when DBConnect.CheckValueIntact accepts it; otherwise the
            ' zero left by Reset remains.
            If DBConnect.CheckValueIntact(objReader, "Age0_30") = True Then
            dblAge0_30 = .Item("Age0_30")
            End If

            If DBConnect.CheckValueIntact(objReader, "Age31_40") = True Then
            dblAge31_40 = .Item("Age31_40")
            End If

            If DBConnect.CheckValueIntact(objReader, "Age41_50") = True Then
            dblAge41_50 = .Item("Age41_50")
            End If

            If DBConnect.CheckValueIntact(objReader, "Age51_60") = True Then
            dblAge51_60 = .Item("Age51_60")
            End If

            If DBConnect.CheckValueIntact(objReader, "Age61_Over") = True Then
            dblAge61_Over = .Item("Age61_Over")
            End If

            ' The key is read directly, without the CheckValueIntact test used for the other
            ' columns.
            intBodyFatReserveID = .Item("BodyFatReserveID")

            If DBConnect.CheckValueIntact(objReader, "EndHeight") = True Then
            dblEndHeight = .Item("EndHeight")
            End If

            If DBConnect.CheckValueIntact(objReader, "Gender") = True Then
            dblGender = .Item("Gender")
            End If

            If DBConnect.CheckValueIntact(objReader, "StartHeight") = True Then
            dblStartHeight = .Item("StartHeight")
            End If

        End With
    End Sub

    ''' <summary>
    ''' Runs an unparameterised query and loads only its first row. It returns True when a row was
    ''' read, and the reader is closed on either path.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim Value As Boolean = False
        Dim objReader As OleDb.OleDbDataReader


        objReader = DBConnect.SelectSQL(SQLQuery)
        If objReader.Read() Then
            Me.LoadByReader(objReader)
            Value = True
        Else
            ' With no row, the object is cleared, so stale values from an earlier load cannot
            ' remain next to a False result.
            Me.Reset()
        End If
        objReader.Close()

        Return Value
    End Function

    ''' <summary>
    ''' Same as the overload above, but it binds the given parameter collection and runs the text as
    ''' CommandType.Text.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
        Dim Value As Boolean = False
        Dim objReader As OleDb.OleDbDataReader

        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        If objReader.Read() Then
            Me.LoadByReader(objReader)
            Value = True
        Else
            Me.Reset()
        End If
        objReader.Close()

        Return Value
    End Function


    ''' <summary>
    ''' Builds an INSERT from flagged columns only. Unflagged columns are left out of the statement,
    ''' so the database supplies their values.
    ''' </summary>
    Public Sub Insert()
        Dim strSQL As String
        Dim strColumns As String = String.Empty
        Dim strValues As String
        Dim OLEDBParam As New clsOLEDBParamCOL()

        ' Each block appends a separator only when a column is already listed. Column names,
        ' placeholders and parameters therefore stay in the same order.
        If  blnAge0_30 = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Age0_30"
            strValues = strValues & "@Age0_30"

            OLEDBParam.Add("@Age0_30", Data.OleDb.OleDbType.Double, dblAge0_30, ParameterDirection.Input)

        End If 


        If  blnAge31_40 = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Age31_40"
            strValues = strValues & "@Age31_40"

            OLEDBParam.Add("@Age31_40", Data.OleDb.OleDbType.Double, dblAge31_40, ParameterDirection.Input)

        End If 


        If  blnAge41_50 = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Age41_50"
            strValues = strValues & "@Age41_50"

            OLEDBParam.Add("@Age41_50", Data.OleDb.OleDbType.Double, dblAge41_50, ParameterDirection.Input)

        End If 


        If  blnAge51_60 = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Age51_60"
            strValues = strValues & "@Age51_60"

            OLEDBParam.Add("@Age51_60", Data.OleDb.OleDbType.Double, dblAge51_60, ParameterDirection.Input)

        End If 


        If  blnAge61_Over = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Age61_Over"
            strValues = strValues & "@Age61_Over"

            OLEDBParam.Add("@Age61_Over", Data.OleDb.OleDbType.Double, dblAge61_Over, ParameterDirection.Input)

        End If 


        If  blnEndHeight = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "EndHeight"
            strValues = strValues & "@EndHeight"

            OLEDBParam.Add("@EndHeight", Data.OleDb.OleDbType.Double, dblEndHeight, ParameterDirection.Input)

        End If 


        If  blnGender = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "Gender"
            strValues = strValues & "@Gender"

            OLEDBParam.Add("@Gender", Data.OleDb.OleDbType.Double, dblGender, ParameterDirection.Input)

        End If 


        If  blnStartHeight = True Then

            If strColumns.Length > 0 Then
                strColumns = strColumns & " , "
                strValues = strValues & " , "
            End If
            strColumns = strColumns & "StartHeight"
            strValues = strValues & "@StartHeight"

            OLEDBParam.Add("@StartHeight", Data.OleDb.OleDbType.Double, dblStartHeight, ParameterDirection.Input)

        End If 


        ' With only Age0_30 and Gender flagged, this gives "(Age0_30 , Gender)" then "Values" then
        ' "(@Age0_30 , @Gender)", split across lines by vbNewLine.
        strSQL = "INSERT INTO tblBodyFatReserve" & vbNewLine & "(" & strColumns & ")" & vbNewLine & "Values" & vbNewLine & "(" & strValues & ")"

        DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)

    End Sub


    ''' <summary>
    ''' Writes only flagged columns back to the row identified by intBodyFatReserveID.
    ''' </summary>
    Public Sub Update()
        Dim strSQL As String
        Dim strSet As String = String.Empty
        Dim OLEDBParam As New clsOLEDBParamCOL()


        ' With Gender and StartHeight flagged, strSet ends as "Gender = @Gender , StartHeight =
        ' @StartHeight", and two parameters are added in that order.
        If  blnAge0_30 = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Age0_30 = @Age0_30"

            OLEDBParam.Add("@Age0_30", Data.OleDb.OleDbType.Double, dblAge0_30, ParameterDirection.Input)

        End if

        If  blnAge31_40 = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Age31_40 = @Age31_40"

            OLEDBParam.Add("@Age31_40", Data.OleDb.OleDbType.Double, dblAge31_40, ParameterDirection.Input)

        End if

        If  blnAge41_50 = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Age41_50 = @Age41_50"

            OLEDBParam.Add("@Age41_50", Data.OleDb.OleDbType.Double, dblAge41_50, ParameterDirection.Input)

        End if

        If  blnAge51_60 = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Age51_60 = @Age51_60"

            OLEDBParam.Add("@Age51_60", Data.OleDb.OleDbType.Double, dblAge51_60, ParameterDirection.Input)

        End if

        If  blnAge61_Over = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Age61_Over = @Age61_Over"

            OLEDBParam.Add("@Age61_Over", Data.OleDb.OleDbType.Double, dblAge61_Over, ParameterDirection.Input)

        End if

        If  blnEndHeight = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "EndHeight = @EndHeight"

            OLEDBParam.Add("@EndHeight", Data.OleDb.OleDbType.Double, dblEndHeight, ParameterDirection.Input)

        End if

        If  blnGender = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "Gender = @Gender"

            OLEDBParam.Add("@Gender", Data.OleDb.OleDbType.Double, dblGender, ParameterDirection.Input)

        End if

        If  blnStartHeight = True Then
            If strSet.Length > 0 Then
                strSet = strSet & " , "
            End If
            strSet = strSet & "StartHeight = @StartHeight"

            OLEDBParam.Add("@StartHeight", Data.OleDb.OleDbType.Double, dblStartHeight, ParameterDirection.Input)

        End if


        ' No flagged columns means no statement is sent. This is the case straight after a load or
        ' Reset.
        If strSet.Length = 0 Then
            Exit Sub
        End If

        ' The key parameter is added after all SET parameters because its placeholder comes last
        ' in the statement text.
        OLEDBParam.Add("@PrimaryKey_BodyFatReserveID", Data.OleDb.OleDbType.BigInt, intBodyFatReserveID, ParameterDirection.Input)

        strSQL = "Update tblBodyFatReserve Set " & strSet & " Where BodyFatReserveID = @PrimaryKey_BodyFatReserveID"

        DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)

    End Sub


    ''' <summary>
    ''' Each data setter stores the value and sets its flag, which marks the column for the next
    ''' Insert or Update; reading a property leaves its flag unchanged.
    ''' </summary>
    Public Property Age0_30() As Double
        Get
            Return dblAge0_30
        End Get 
        Set(Value as Double )
            dblAge0_30 = Value
            blnAge0_30 = true
        End Set
    End Property    
    Public Property Age31_40() As Double
        Get
            Return dblAge31_40
        End Get 
        Set(Value as Double )
            dblAge31_40 = Value
            blnAge31_40 = true
        End Set
    End Property    
    Public Property Age41_50() As Double
        Get
            Return dblAge41_50
        End Get 
        Set(Value as Double )
            dblAge41_50 = Value
            blnAge41_50 = true
        End Set
    End Property    
    Public Property Age51_60() As Double
        Get
            Return dblAge51_60
        End Get 
        Set(Value as Double )
            dblAge51_60 = Value
            blnAge51_60 = true
        End Set
    End Property    
    Public Property Age61_Over() As Double
        Get
            Return dblAge61_Over
        End Get 
        Set(Value as Double )
            dblAge61_Over = Value
            blnAge61_Over = true
        End Set
    End Property    
    ''' <summary>
    ''' Setting the key changes which row Update and DeleteMe target but sets no flag.
    ''' </summary>
    Public Property BodyFatReserveID() As Long
        Get
            Return intBodyFatReserveID
        End Get 
        Set(Value as Long )
            intBodyFatReserveID = Value

        End Set
    End Property    
    Public Property EndHeight() As Double
        Get
            Return dblEndHeight
        End Get 
        Set(Value as Double )
            dblEndHeight = Value
            blnEndHeight = true
        End Set
    End Property    
    Public Property Gender() As Double
        Get
            Return dblGender
        End Get 
        Set(Value as Double )
            dblGender = Value
            blnGender = true
        End Set
    End Property    
    Public Property StartHeight() As Double
        Get
            Return dblStartHeight
        End Get 
        Set(Value as Double )
            dblStartHeight = Value
            blnStartHeight = true
        End Set
    End Property    


End Class
