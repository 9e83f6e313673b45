' Maps rows of the tlbFormula_BMR_E table, keyed by Age with Female and Male as Double columns, to
' objects, and back through DBConnect. clsFormula_BMR_E_DB holds one row: its Load methods run a
' query, copy the first row into the protected fields, and Reset those fields when nothing comes
' back. Each property setter raises a matching bln flag, and Insert and Update write only flagged
' columns. clsFormula_BMR_E_DBCOL runs a query and builds one row object per record. Both classes
' share the clsDBConnect they are given and read its Conn when they are constructed.
Imports System
Imports System.Data
Imports System.Data.Oledb
Imports VB = Microsoft.VisualBasic
Imports System.Collections

Public Class clsFormula_BMR_E_DB
    Public DBConnect As clsDBConnect
    Private Conn As OleDbConnection
    Protected intAge As Integer
    ''' <summary>
    ''' Change flag for Age; only the Age setter raises it, and Reset, and so every load, lowers it
    ''' again.
    ''' </summary>
    Protected blnAge As Boolean
    Protected dblFemale As Double
    Protected blnFemale As Boolean
    Protected dblMale As Double
    Protected blnMale As Boolean
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub
    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub
    ''' <summary>
    ''' Assigning Nothing to a value type stores its default, so every value becomes 0 and every
    ''' flag becomes False. Values read from the database are therefore not written back unless a
    ''' property is set afterwards.
    ''' </summary>
    Public Sub Reset()
        intAge = Nothing
        blnAge = Nothing
        dblFemale = Nothing
        blnFemale = Nothing
        dblMale = Nothing
        blnMale = Nothing
    End Sub
    ''' <summary>
    ''' Loads the single row whose Age equals valAge; returns False and leaves the object reset if
    ''' there is none.
    ''' </summary>
    Public Function LoadByAge(ByVal valAge As Integer) As Boolean
        Dim strSQL As String
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()
        strSQL = "Select Top 1 * From tlbFormula_BMR_E Where Age = @Age"
        OleDBParam.Add("@Age", OleDbType.Integer, valAge, ParameterDirection.Input)
        Return LoadBySQLQuery(strSQL, OleDBParam)
    End Function
    Public Function LoadFirst() As Boolean
        Dim strSQL As String = "Select Top 1 * From tlbFormula_BMR_E"
        Return LoadBySQLQuery(strSQL)
    End Function
    ''' <summary>
    ''' Deletes by the current intAge, whether that value came from a load or from the Age setter.
    ''' </summary>
    Public Sub DeleteMe()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()
        OleDBParam.Add("@PrimaryKey_Age", OleDbType.Integer, intAge, ParameterDirection.Input)
        strSQL = "Delete From tlbFormula_BMR_E Where Age = @PrimaryKey_Age"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    ''' <summary>
    ''' Copies the reader's current row; a column that DBConnect.CheckValueIntact does not accept
    ''' keeps the 0 that Reset gave it.
    ''' </summary>
    Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
        Reset()
        With objReader
            If DBConnect.CheckValueIntact(objReader, "Age", False) = True Then intAge = .Item("Age")
            If DBConnect.CheckValueIntact(objReader, "Female", False) = True Then dblFemale = .Item("Female")
            If DBConnect.CheckValueIntact(objReader, "Male", False) = True Then dblMale = .Item("Male")
        End With
    End Sub
    ''' <summary>
    ''' Reads only the first row the query returns, then closes the reader; with no rows, Reset
    ''' ensures no values from an earlier load remain.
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
    ''' Same as the overload above, but the query runs with the caller's parameter collection as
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
        If blnAge = True Then
            ' The separator goes in only when a column is already listed, so the first column gets
            ' no leading comma.
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Age"
            strValues = strValues & "@Age"
            OleDBParam.Add("@Age", OleDbType.Integer, intAge, ParameterDirection.Input)
        End If
        If blnFemale = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Female"
            strValues = strValues & "@Female"
            OleDBParam.Add("@Female", OleDbType.Double, dblFemale, ParameterDirection.Input)
        End If
        If blnMale = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
                strValues = strValues & " , "
            End If
            strFields = strFields & "Male"
            strValues = strValues & "@Male"
            OleDBParam.Add("@Male", OleDbType.Double, dblMale, ParameterDirection.Input)
        End If
        strSQL = "INSERT INTO tlbFormula_BMR_E" & vbNewLine & "(" & strFields & ")" & vbNewLine & "Values" & vbNewLine & "(" & strValues & ")"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    Public Sub Update()
        Dim strSQL As String
        Dim strFields As String = String.Empty
        Dim OleDBParam As clsOLEDBParamCOL
        OleDBParam = New clsOLEDBParamCOL()
        If blnAge = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Age = @Age"
            OleDBParam.Add("@Age", OleDbType.Integer, intAge, ParameterDirection.Input)
        End If
        If blnFemale = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Female = @Female"
            OleDBParam.Add("@Female", OleDbType.Double, dblFemale, ParameterDirection.Input)
        End If
        If blnMale = True Then
            If strFields.Length > 0 Then
                strFields = strFields & " , "
            End If
            strFields = strFields & "Male = @Male"
            OleDBParam.Add("@Male", OleDbType.Double, dblMale, ParameterDirection.Input)
        End If
        ' With no flagged field there is nothing to SET, so no command runs.
        If strFields.Length = 0 Then Exit Sub
        ' The key takes the current intAge, so if the Age property was set, the row matched is the
        ' one with the new Age.
        OleDBParam.Add("@PrimaryKey_Age", OleDbType.Integer, intAge, ParameterDirection.Input)
        strSQL = "Update tlbFormula_BMR_E Set " & strFields & " Where Age = @PrimaryKey_Age"
        DBConnect.ExecuteNonQuery(strSQL, OleDBParam)
    End Sub
    Public Property Age() As Integer
        Get
            Return intAge
        End Get
        Set(ByVal Value As Integer)
            intAge = Value
            blnAge = True
        End Set
    End Property
    Public Property Female() As Double
        Get
            Return dblFemale
        End Get
        Set(ByVal Value As Double)
            dblFemale = Value
            blnFemale = True
        End Set
    End Property
    Public Property Male() As Double
        Get
            Return dblMale
        End Get
        Set(ByVal Value As Double)
            dblMale = Value
            blnMale = True
        End Set
    End Property
End Class

''' <summary>
''' Typed list of clsFormula_BMR_E_DB rows built from a query; every row object shares this
''' collection's DBConnect.
''' </summary>
Public Class clsFormula_BMR_E_DBCOL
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
    Public Overloads Sub Add(ByRef NewClass As clsFormula_BMR_E_DB)
        List.Add(NewClass)
    End Sub
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim objReader As OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery)
        Return LoadByReader(objReader)
    End Function
    Public Function LoadALL() As Integer
        Dim strSQL As String = "Select * From tlbFormula_BMR_E"
        Return LoadBySQLQuery(strSQL)
    End Function
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim objReader As OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        Return LoadByReader(objReader)
    End Function
    ''' <summary>
    ''' Overridable, so a derived collection can supply its own row subclass for LoadByReader to
    ''' fill.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsFormula_BMR_E_DB
        Return New clsFormula_BMR_E_DB(DBConnect)
    End Function
    ''' <summary>
    ''' Clears the list first, so a load replaces rather than appends. It adds one row object per
    ''' record, closes the reader and returns the count: 0 when the query is empty.
    ''' </summary>
    Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
        Dim obj As clsFormula_BMR_E_DB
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
    Public Default Property Item(ByVal Index As Integer) As clsFormula_BMR_E_DB
        Get
            Return List.Item(Index)
        End Get
        Set(ByVal Value As clsFormula_BMR_E_DB)
            List.Item(Index) = Value
        End Set
    End Property
End Class
