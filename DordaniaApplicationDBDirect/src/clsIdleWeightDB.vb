' Maps rows of the tblIdleWeight table to objects, and back through DBConnect. Each row has a
' FieldID key, a StartHeight and EndHeight range, a Gender byte, and Low and High integer pairs
' for Small, Medium and Large. clsIdleWeightDB holds one row. It loads by key, by the height range
' and gender together, or by any query, copying the first record into protected fields. Property
' setters raise per-column flags that decide which columns Insert and Update write, while FieldID
' serves only as the key. clsIdleWeightDBCOL runs filtered or free queries and builds one row
' object per record, each sharing the collection's clsDBConnect.
Imports System
Imports System.Data
Imports System.Data.Oledb
Imports VB = Microsoft.VisualBasic
Imports System.Collections

''' <summary>
''' Single tblIdleWeight row. Load methods clear any earlier state, and writes send only the columns
''' whose flags were raised since the last Reset or load.
''' </summary>
Public Class clsIdleWeightDB
    Public DBConnect As clsDBConnect
    Private Conn As OleDbConnection
    ''' <summary>
    ''' EndHeight is a Long bound as BigInt, while StartHeight is an Integer bound as Integer; the
    ''' two column types differ.
    ''' </summary>
    Protected intEndHeight As Long
    Protected blnEndHeight As Boolean
    ''' <summary>
    ''' Key of the row; it has no change flag, so it is never placed in an INSERT column list or an
    ''' UPDATE SET list.
    ''' </summary>
    Protected intFieldID As Long
    Protected bytGender As Byte
    Protected blnGender As Boolean
    Protected intLargeHigh As Integer
    Protected blnLargeHigh As Boolean
    Protected intLargeLow As Integer
    Protected blnLargeLow As Boolean
    Protected intMediumHigh As Integer
    Protected blnMediumHigh As Boolean
    Protected intMediumLow As Integer
    Protected blnMediumLow As Boolean
    Protected intSmallHigh As Integer
    Protected blnSmallHigh As Boolean
    Protected intSmallLow As Integer
    Protected blnSmallLow As Boolean
    Protected intStartHeight As Integer
    Protected blnStartHeight As Boolean
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub
    ''' <summary>
    ''' Zeroes every value and clears every flag, FieldID included. Because LoadByReader starts
    ''' here, a freshly loaded object has all flags False and would write nothing on Update.
    ''' </summary>
    Public Sub Reset()
        intEndHeight = Nothing
        blnEndHeight = Nothing
        intFieldID = Nothing
        bytGender = Nothing
        blnGender = Nothing
        intLargeHigh = Nothing
        blnLargeHigh = Nothing
        intLargeLow = Nothing
        blnLargeLow = Nothing
        intMediumHigh = Nothing
        blnMediumHigh = Nothing
        intMediumLow = Nothing
        blnMediumLow = Nothing
        intSmallHigh = Nothing
        blnSmallHigh = Nothing
        intSmallLow = Nothing
        blnSmallLow = Nothing
        intStartHeight = Nothing
        blnStartHeight = Nothing
    End Sub
    ''' <summary>
    ''' Fetches the single row with the given key; returns True when a row was found, otherwise
    ''' False with the object reset.
    ''' </summary>
    Public Function LoadByFieldID(ByVal valFieldID As Long) As Boolean
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        strSQL = "Select Top 1 * From tblIdleWeight Where FieldID = @FieldID"
        OleDBParam.Add("@FieldID", OleDbType.BigInt, valFieldID, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    ''' <summary>
    ''' Matches all three columns exactly; there is no range test, so StartHeight 150 does not match
    ''' a row stored with StartHeight 149. The parameters are added in the same order as the
    ''' placeholders appear in the WHERE clause.
    ''' </summary>
    Public Function LoadByStartHeightEndHeightGender(ByVal valStartHeight As Integer, ByVal valEndHeight As Long, ByVal valGender As Byte) As Boolean
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        strSQL = "Select Top 1 * From tblIdleWeight Where StartHeight = @StartHeight AND EndHeight = @EndHeight AND Gender = @Gender"
        OleDBParam.Add("@StartHeight", OleDbType.Integer, valStartHeight, ParameterDirection.Input)
        OleDBParam.Add("@EndHeight", OleDbType.BigInt, valEndHeight, ParameterDirection.Input)
        OleDBParam.Add("@Gender", OleDbType.TinyInt, valGender, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    Public Function LoadFirst() As Boolean
        Dim strSQL As String = "Select Top 1 * From tblIdleWeight"
        Return LoadBySQLQuery(strSQL)
    End Function
    ''' <summary>
    ''' Removes the row whose FieldID equals the value currently held, whether it came from a load
    ''' or from the FieldID setter; after Reset that value is 0.
    ''' </summary>
    Public Sub DeleteMe()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()
        OleDBParam.Add("@PrimaryKey_FieldID", OleDbType.BigInt, intFieldID, ParameterDirection.Input)
        strSQL = "Delete From tblIdleWeight Where FieldID = @PrimaryKey_FieldID"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    ''' <summary>
    ''' Resets first, so any column that is not copied below reads as 0 rather than as a value from
    ''' an earlier row.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
        Reset()
        With objReader
            If DBConnect.CheckValueIntact(objReader, "EndHeight", False) = True Then intEndHeight = .Item("EndHeight")
            ' FieldID is the only column copied without the CheckValueIntact test; every other
            ' column keeps its Reset default when that test does not accept it.
            intFieldID = .Item("FieldID")
            If DBConnect.CheckValueIntact(objReader, "Gender", False) = True Then bytGender = .Item("Gender")
            If DBConnect.CheckValueIntact(objReader, "LargeHigh", False) = True Then intLargeHigh = .Item("LargeHigh")
            If DBConnect.CheckValueIntact(objReader, "LargeLow", False) = True Then intLargeLow = .Item("LargeLow")
            If DBConnect.CheckValueIntact(objReader, "MediumHigh", False) = True Then intMediumHigh = .Item("MediumHigh")
            If DBConnect.CheckValueIntact(objReader, "MediumLow", False) = True Then intMediumLow = .Item("MediumLow")
            If DBConnect.CheckValueIntact(objReader, "SmallHigh", False) = True Then intSmallHigh = .Item("SmallHigh")
            If DBConnect.CheckValueIntact(objReader, "SmallLow", False) = True Then intSmallLow = .Item("SmallLow")
            If DBConnect.CheckValueIntact(objReader, "StartHeight", False) = True Then intStartHeight = .Item("StartHeight")
        End With
    End Sub
    ''' <summary>
    ''' Only the first record is used; extra rows from a broader query are ignored and the reader is
    ''' closed either way.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
        Dim objReader As OleDbDataReader
        Dim blnRetValue As Boolean = False
        objReader = DBConnect.SelectSQL(SQLQuery)
        If objReader.Read() Then
            LoadByReader(objReader)
            blnRetValue = True
        Else
            Reset()
        End If
        objReader.Close()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Parameterised variant; the caller's clsOLEDBParamCOL is passed to DBConnect.SelectSQL with
    ''' CommandType.Text.
    ''' </summary>
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
        Dim objReader As OleDbDataReader
        Dim blnRetValue As Boolean = False
        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        If objReader.Read() Then
            LoadByReader(objReader)
            blnRetValue = True
        Else
            Reset()
        End If
        objReader.Close()
        Return blnRetValue
    End Function
    Public Sub Insert()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim strValues As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        ' Each block below follows the same pattern: add a separator when a column is already
        ' listed, then the column name, its placeholder, and a parameter of the matching OleDb
        ' type.
        If blnEndHeight = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "EndHeight"
            strValues = strValues & "@EndHeight"
            OleDBParam.Add("@EndHeight", OleDbType.BigInt, intEndHeight, ParameterDirection.Input)
        End If
        If blnGender = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Gender"
            strValues = strValues & "@Gender"
            ' Gender is bound as TinyInt to match its Byte field.
            OleDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If
        If blnLargeHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "LargeHigh"
            strValues = strValues & "@LargeHigh"
            OleDBParam.Add("@LargeHigh", OleDbType.Integer, intLargeHigh, ParameterDirection.Input)
        End If
        If blnLargeLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "LargeLow"
            strValues = strValues & "@LargeLow"
            OleDBParam.Add("@LargeLow", OleDbType.Integer, intLargeLow, ParameterDirection.Input)
        End If
        If blnMediumHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "MediumHigh"
            strValues = strValues & "@MediumHigh"
            OleDBParam.Add("@MediumHigh", OleDbType.Integer, intMediumHigh, ParameterDirection.Input)
        End If
        If blnMediumLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "MediumLow"
            strValues = strValues & "@MediumLow"
            OleDBParam.Add("@MediumLow", OleDbType.Integer, intMediumLow, ParameterDirection.Input)
        End If
        If blnSmallHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "SmallHigh"
            strValues = strValues & "@SmallHigh"
            OleDBParam.Add("@SmallHigh", OleDbType.Integer, intSmallHigh, ParameterDirection.Input)
        End If
        If blnSmallLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "SmallLow"
            strValues = strValues & "@SmallLow"
            OleDBParam.Add("@SmallLow", OleDbType.Integer, intSmallLow, ParameterDirection.Input)
        End If
        If blnStartHeight = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "StartHeight"
            strValues = strValues & "@StartHeight"
            OleDBParam.Add("@StartHeight", OleDbType.Integer, intStartHeight, ParameterDirection.Input)
        End If

        ' If no flag is set, both the column list and the value list are empty.
        strSQL = "INSERT INTO tblIdleWeight" & vbNewLine & "(" & strFields & ")" & vbNewLine & "Values" & vbNewLine & "(" & strValues & ")"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    Public Sub Update()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        If blnEndHeight = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "EndHeight = @EndHeight"
            OleDBParam.Add("@EndHeight", OleDbType.BigInt, intEndHeight, ParameterDirection.Input)
        End If
        If blnGender = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Gender = @Gender"
            OleDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
        End If
        If blnLargeHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "LargeHigh = @LargeHigh"
            OleDBParam.Add("@LargeHigh", OleDbType.Integer, intLargeHigh, ParameterDirection.Input)
        End If
        If blnLargeLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "LargeLow = @LargeLow"
            OleDBParam.Add("@LargeLow", OleDbType.Integer, intLargeLow, ParameterDirection.Input)
        End If
        If blnMediumHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "MediumHigh = @MediumHigh"
            OleDBParam.Add("@MediumHigh", OleDbType.Integer, intMediumHigh, ParameterDirection.Input)
        End If
        If blnMediumLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "MediumLow = @MediumLow"
            OleDBParam.Add("@MediumLow", OleDbType.Integer, intMediumLow, ParameterDirection.Input)
        End If
        If blnSmallHigh = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "SmallHigh = @SmallHigh"
            OleDBParam.Add("@SmallHigh", OleDbType.Integer, intSmallHigh, ParameterDirection.Input)
        End If
        If blnSmallLow = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "SmallLow = @SmallLow"
            OleDBParam.Add("@SmallLow", OleDbType.Integer, intSmallLow, ParameterDirection.Input)
        End If
        If blnStartHeight = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "StartHeight = @StartHeight"
            OleDBParam.Add("@StartHeight", OleDbType.Integer, intStartHeight, ParameterDirection.Input)
        End If
        ' Added after all SET parameters so that it lines up with the WHERE placeholder, which
        ' comes last in the statement.
        OleDBParam.Add("@PrimaryKey_FieldID", OleDbType.BigInt, intFieldID, ParameterDirection.Input)

        ' Returns without running a command when nothing was flagged.
        If strFields.Length = 0 Then Exit Sub
        strSQL = "Update tblIdleWeight Set " & strFields & " Where FieldID = @PrimaryKey_FieldID"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    Public Property EndHeight() As Long
        Get
            Return intEndHeight
        End Get
        Set(ByVal Value As Long)
            intEndHeight = Value
            blnEndHeight = True
        End Set
    End Property
    ''' <summary>
    ''' Its setter raises no flag; setting it only changes which row Update and DeleteMe target.
    ''' </summary>
    Public Property FieldID() As Long
        Get
            Return intFieldID
        End Get
        Set(ByVal Value As Long)
            intFieldID = Value
        End Set
    End Property
    ''' <summary>
    ''' Byte, so values run from 0 to 255.
    ''' </summary>
    Public Property Gender() As Byte
        Get
            Return bytGender
        End Get
        Set(ByVal Value As Byte)
            bytGender = Value
            blnGender = True
        End Set
    End Property
    ''' <summary>
    ''' The six Small, Medium and Large setters each raise their own flag, so any subset can be
    ''' written independently.
    ''' </summary>
    Public Property LargeHigh() As Integer
        Get
            Return intLargeHigh
        End Get
        Set(ByVal Value As Integer)
            intLargeHigh = Value
            blnLargeHigh = True
        End Set
    End Property
    Public Property LargeLow() As Integer
        Get
            Return intLargeLow
        End Get
        Set(ByVal Value As Integer)
            intLargeLow = Value
            blnLargeLow = True
        End Set
    End Property
    Public Property MediumHigh() As Integer
        Get
            Return intMediumHigh
        End Get
        Set(ByVal Value As Integer)
            intMediumHigh = Value
            blnMediumHigh = True
        End Set
    End Property
    Public Property MediumLow() As Integer
        Get
            Return intMediumLow
        End Get
        Set(ByVal Value As Integer)
            intMediumLow = Value
            blnMediumLow = True
        End Set
    End Property
    Public Property SmallHigh() As Integer
        Get
            Return intSmallHigh
        End Get
        Set(ByVal Value As Integer)
            intSmallHigh = Value
            blnSmallHigh = True
        End Set
    End Property
    Public Property SmallLow() As Integer
        Get
            Return intSmallLow
        End Get
        Set(ByVal Value As Integer)
            intSmallLow = Value
            blnSmallLow = True
        End Set
    End Property
    Public Property StartHeight() As Integer
        Get
            Return intStartHeight
        End Get
        Set(ByVal Value As Integer)
            intStartHeight = Value
            blnStartHeight = True
        End Set
    End Property
End Class

''' <summary>
''' Typed list of clsIdleWeightDB rows; each loader replaces the list contents and returns how many
''' rows were read.
''' </summary>
Public Class clsIdleWeightDBCOL
    Inherits CollectionBase
    Public DBConnect As clsDBConnect
    Private Conn As OleDbConnection
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub
    Public Sub Reset()
        Me.List.Clear()
    End Sub
    ''' <summary>
    ''' Rows whose EndHeight equals the value exactly, bound as BigInt to match the Long column.
    ''' </summary>
    Public Function LoadByEndHeight(ByVal valEndHeight As Long) As Integer
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        strSQL = "Select * From tblIdleWeight Where EndHeight = @EndHeight"
        OleDBParam.Add("@EndHeight", OleDbType.BigInt, valEndHeight, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    ''' <summary>
    ''' All rows with the given Gender byte; returns 0 and leaves the list empty when none match.
    ''' </summary>
    Public Function LoadByGender(ByVal valGender As Byte) As Integer
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        strSQL = "Select * From tblIdleWeight Where Gender = @Gender"
        OleDBParam.Add("@Gender", OleDbType.TinyInt, valGender, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    ''' <summary>
    ''' Exact StartHeight match; it does not find a range that merely contains the height.
    ''' </summary>
    Public Function LoadByStartHeight(ByVal valStartHeight As Integer) As Integer
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()

        strSQL = "Select * From tblIdleWeight Where StartHeight = @StartHeight"
        OleDBParam.Add("@StartHeight", OleDbType.Integer, valStartHeight, ParameterDirection.Input)

        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    ''' <summary>
    ''' Overloads the CollectionBase members so that only clsIdleWeightDB objects are added through
    ''' this typed entry point.
    ''' </summary>
    Public Overloads Sub Add(ByRef NewClass As clsIdleWeightDB)
        List.Add(NewClass)
    End Sub
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim objReader As OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery)
        Return LoadByReader(objReader)
    End Function
    ''' <summary>
    ''' Unfiltered: every table row is loaded into memory.
    ''' </summary>
    Public Function LoadALL() As Integer
        Dim strSQL As String = "Select * From tblIdleWeight"
        Return LoadBySQLQuery(strSQL)
    End Function
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim objReader As OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        Return LoadByReader(objReader)
    End Function
    ''' <summary>
    ''' Overridable factory, so a derived collection can return a subclass of clsIdleWeightDB for
    ''' LoadByReader to fill.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsIdleWeightDB
        Return New clsIdleWeightDB(DBConnect)
    End Function
    ''' <summary>
    ''' Clears the list, then for each record creates an object and lets it copy that record. It
    ''' closes the reader and returns the count: a reader with three records yields 3 and a
    ''' three-item list.
    ''' </summary>
    Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
        Dim obj As clsIdleWeightDB
        Dim intCounter As Integer = 0
        Reset()
        Do While objReader.Read()
            obj = GetNewObject()
            obj.LoadByReader(objReader)
            Add(obj)
            intCounter = intCounter + 1
        Loop
        objReader.Close()
        Return intCounter
    End Function
    ''' <summary>
    ''' Reads and replaces by zero-based position in the underlying list.
    ''' </summary>
    Public Default Property Item(ByVal Index As Integer) As clsIdleWeightDB
        Get
            Return List.Item(Index)
        End Get
        Set(ByVal Value As clsIdleWeightDB)
            List.Item(Index) = Value
        End Set
    End Property
End Class
