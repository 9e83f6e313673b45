''' <summary>
''' Wraps one OleDb connection and runs every query of the data classes on it. The constructors open
''' a new connection from a string, adopt a connection object the caller already holds, or leave a
''' fresh unopened one for a later OpenConn. The query methods build a command or data adapter on
''' Conn and apply QueriesTimeout. They add parameters from a single OleDbParameter or a
''' clsOLEDBParamCOL, then return a filled DataSet, an open OleDbDataReader or an affected-row
''' count. The GetValueByQuery and GetCOLByQueryString helpers read through SelectSQL and close the
''' reader themselves, but a reader returned directly by SelectSQL stays open until its caller
''' closes it. CheckValueIntact and CheckShemaForField let row-mapping code test a column before
''' reading it.
''' </summary>
Public Class clsDBConnect
    ''' <summary>
    ''' Public so the table classes can copy this same connection object in their SetDBConnect;
    ''' every command and adapter built here is bound to it.
    ''' </summary>
    Public Conn As OleDb.OleDbConnection
    Private prvConnString As String
    ''' <summary>
    ''' Timeout in seconds, copied into each command's CommandTimeout when the command is built, so
    ''' a change affects only queries started afterwards.
    ''' </summary>
    Public QueriesTimeout As Integer = 60

    Public Sub New()
        Conn = New OleDb.OleDbConnection
    End Sub

    ''' <summary>
    ''' Opens at once; if opening fails the object still exists with a closed Conn, and only the
    ''' message box reports it.
    ''' </summary>
    Public Sub New(ByVal ConnString As String)
        Conn = New OleDb.OleDbConnection
        OpenConn(ConnString)
    End Sub
    ''' <summary>
    ''' Shares the caller's connection object instead of creating one, so opening or closing it here
    ''' affects the caller too; ConnectionString stays Nothing until OpenConn is called.
    ''' </summary>
    Public Sub New(ByRef OLEDbConn As OleDb.OleDbConnection)
        Conn = OLEDbConn
    End Sub

    ''' <summary>
    ''' Conn must be closed when this is called, because setting ConnectionString on an open
    ''' connection throws before the Try is reached. Returns True only when Open succeeded;
    ''' otherwise the exception message is shown, and the string is still stored, so
    ''' ConnectionString reports the last string tried.
    ''' </summary>
    Public Function OpenConn(ByVal NewConnString As String) As Boolean
        Dim blnConnected As Boolean = False
        Conn.ConnectionString = NewConnString
        Try
            Conn.Open()
            blnConnected = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Stop
        End Try
        prvConnString = NewConnString
        Return blnConnected
    End Function

    Public Sub CloseConn()
        ' The guard makes repeated calls, and calls on a connection that never opened, do nothing.
        If Conn IsNot Nothing AndAlso Conn.State = ConnectionState.Open Then
            Conn.Close()
        End If
    End Sub

    Public ReadOnly Property ConnectionString()
        Get
            Return prvConnString
        End Get
    End Property

    Public Shared Function GetOLEDBParam(ByVal valParameterName As String, ByVal valOLEDBType As OleDb.OleDbType, ByVal valValue As Object, ByVal valDirection As ParameterDirection) As OleDb.OleDbParameter
        Dim tmpOleDBParameter As New OleDb.OleDbParameter(valParameterName, valOLEDBType)
        tmpOleDBParameter.Value = valValue
        tmpOleDBParameter.Direction = valDirection
        Return tmpOleDBParameter
    End Function

    ''' <summary>
    ''' Fill opens Conn itself when it is closed and closes it again afterwards, so both
    ''' SelectDataSet overloads, unlike the reader methods, also work before OpenConn.
    ''' </summary>
    Public Function SelectDataSet(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal SQLCommandType As CommandType = CommandType.Text) As DataSet
        Dim SQLA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSelect, Conn)
        Dim temDS As DataSet = New DataSet
        SQLA.SelectCommand.CommandTimeout = Me.QueriesTimeout
        SQLA.SelectCommand.CommandType = SQLCommandType
        SQLA.SelectCommand.Parameters.Add(OLEDBParam)
        Try : SQLA.Fill(temDS)
        Catch ex As Exception : Stop : Throw
        End Try
        SQLA = Nothing
        Return temDS
    End Function

    Public Function SelectDataSet(ByVal strSelect As String) As DataSet
        Dim SQLA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSelect, Conn)
        Dim temDS As DataSet = New DataSet
        SQLA.SelectCommand.CommandTimeout = Me.QueriesTimeout
        Try : SQLA.Fill(temDS)
        Catch ex As Exception : Stop : Throw
        End Try
        SQLA = Nothing
        Return temDS
    End Function

    Public Function SelectSQL(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal SQLCommandType As CommandType = CommandType.Text) As OleDb.OleDbDataReader
        Dim MyCmd As New OleDb.OleDbCommand(strSelect, Me.Conn)
        Dim MyDtR As OleDb.OleDbDataReader
        Dim intX As Integer
        MyCmd.CommandTimeout = Me.QueriesTimeout
        'add parameter
        For intX = 0 To OLEDBParamCOL.Count - 1
            ' OLE DB binds parameters by position, not by name, so the collection's order must
            ' match the order of the placeholders in strSelect.
            MyCmd.Parameters.Add(OLEDBParamCOL.Item(intX))
        Next
        MyCmd.CommandType = SQLCommandType
        ' ExecuteReader needs Conn open; the returned reader is left open and belongs to the
        ' caller, who must close it.
        Try : MyDtR = MyCmd.ExecuteReader
        Catch ex As Exception : Stop : Throw
        End Try

        MyCmd.Dispose()
        MyCmd = Nothing
        Return MyDtR
    End Function

    Public Function SelectSQL(ByVal strSelect As String) As OleDb.OleDbDataReader
        Dim MyCmd As New OleDb.OleDbCommand(strSelect, Me.Conn)
        Dim MyDtR As OleDb.OleDbDataReader
        MyCmd.CommandTimeout = Me.QueriesTimeout
        Try
            MyDtR = MyCmd.ExecuteReader
            Return MyDtR
        Catch ex As Exception
            Stop
            Throw
        End Try

        MyCmd = Nothing
        MyDtR = Nothing
        Return MyDtR
    End Function

    Public Function SelectSQL(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As OleDb.OleDbDataReader
        Dim MyCmd As New OleDb.OleDbCommand(strSelect, Me.Conn)
        Dim MyDtR As OleDb.OleDbDataReader
        MyCmd.CommandTimeout = Me.QueriesTimeout
        MyCmd.CommandType = OLEDBCommandType
        MyCmd.Parameters.Add(OLEDBParam)
        Try : MyDtR = MyCmd.ExecuteReader
        Catch ex As Exception : Stop : Throw
        End Try
        MyCmd = Nothing
        Return MyDtR
    End Function

    Public Function ExecuteNonQuery(ByVal SQLCommand As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL) As Integer
        Dim AffectedRows As Integer
        Dim MyCmd As New OleDb.OleDbCommand(SQLCommand, Me.Conn)
        Dim intX As Integer
        MyCmd.CommandTimeout = Me.QueriesTimeout
        'add parameter
        For intX = 0 To OLEDBParamCOL.Count - 1
            MyCmd.Parameters.Add(OLEDBParamCOL.Item(intX))
        Next
        Try : AffectedRows = MyCmd.ExecuteNonQuery
        Catch ex As Exception : Stop : Throw
        End Try
        Return AffectedRows
    End Function
    Public Function ExecuteNonQuery(ByVal SQLCommand As String) As Integer
        Dim AffectedRows As Integer
        Dim MyCmd As New OleDb.OleDbCommand(SQLCommand, Me.Conn)
        MyCmd.CommandTimeout = Me.QueriesTimeout
        MyCmd.CommandType = CommandType.Text
        Try : AffectedRows = MyCmd.ExecuteNonQuery
        Catch ex As Exception : Stop : Throw
        End Try
        Return AffectedRows
    End Function

    ''' <summary>
    ''' A missing row yields Nothing from GetValueByQuery, which is not DBNull and so reaches CType,
    ''' giving 0; a NULL value takes the Else branch, also 0; a value 42 gives 42. Callers cannot
    ''' tell an absent or NULL result from a real 0.
    ''' </summary>
    Public Function GetValueByQueryInteger(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Integer
        Dim tmp As Object = Me.GetValueByQuery(strSelect, OLEDBParam, OLEDBCommandType)
        If tmp IsNot DBNull.Value Then
            Return CType(tmp, Integer)
        Else
            Return 0
        End If
    End Function

    Public Function GetValueByQueryDouble(ByVal strSelect As String) As Double
        Dim tmp As Object = Me.GetValueByQuery(strSelect)
        If tmp IsNot DBNull.Value Then
            Return CType(tmp, Double)
        Else
            Return 0
        End If
    End Function

    Public Function GetValueByQueryDouble(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Double
        Dim tmp As Object = Me.GetValueByQuery(strSelect, OLEDBParam, OLEDBCommandType)
        If tmp IsNot DBNull.Value Then
            Return CType(tmp, Double)
        Else
            Return 0
        End If
    End Function

    Public Function GetValueByQueryInteger(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Integer
        Dim tmp As Object = Me.GetValueByQuery(strSelect, OLEDBParamCOL, OLEDBCommandType)
        If tmp IsNot DBNull.Value Then
            Return CType(tmp, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reads only the first column of the first row and closes the reader; returns Nothing when
    ''' there is no row and DBNull.Value when that column is NULL, so a caller of this untyped form
    ''' can tell the two apart.
    ''' </summary>
    Public Function GetValueByQuery(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Object
        Dim tmpR As OleDb.OleDbDataReader = Me.SelectSQL(strSelect, OLEDBParamCOL, OLEDBCommandType)
        Dim tmpValue As Object
        If tmpR.Read Then
            tmpValue = tmpR(0)
        Else
            tmpValue = Nothing
        End If
        tmpR.Close()
        Return tmpValue
    End Function
    Public Function GetValueByQuery(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Object
        Dim tmpR As OleDb.OleDbDataReader = Me.SelectSQL(strSelect, OLEDBParam, OLEDBCommandType)
        Dim tmpValue As Object
        If tmpR.Read Then
            tmpValue = tmpR(0)
        Else
            tmpValue = Nothing
        End If
        tmpR.Close()
        Return tmpValue
    End Function
    Public Function GetValueByQuery(ByVal SQLQuery As String) As Object
        Dim tmpR As OleDb.OleDbDataReader = Me.SelectSQL(SQLQuery)
        Dim tmpValue As Object
        If tmpR.Read Then
            tmpValue = tmpR(0)
        Else
            tmpValue = Nothing
        End If
        tmpR.Close()
        Return tmpValue
    End Function

    ''' <summary>
    ''' One entry per row from the first column, in reader order; a NULL becomes a Nothing entry, so
    ''' Count equals the number of rows read.
    ''' </summary>
    Public Function GetCOLByQueryString(ByVal SQLQuery As String) As Collections.Specialized.StringCollection
        Dim tmp As New Collections.Specialized.StringCollection
        Dim tmpR As OleDb.OleDbDataReader = Me.SelectSQL(SQLQuery)
        While tmpR.Read
            If tmpR.IsDBNull(0) Then tmp.Add(Nothing) Else tmp.Add(tmpR(0))
        End While
        tmpR.Close()
        Return tmp
    End Function


    Public Function GetValueByQueryInteger(ByVal SQLQuery As String) As Integer
        Dim tmp As Object = CType(Me.GetValueByQuery(SQLQuery), Object)
        If tmp IsNot DBNull.Value Then
            Return CType(tmp, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' True only for DBNull.Value; Nothing gives False, so it does not catch the no-row result of
    ''' GetValueByQuery.
    ''' </summary>
    Public Shared Function IsNull(ByVal tmpObject As Object) As Boolean
        Return tmpObject Is DBNull.Value
    End Function


    ''' <summary>
    ''' Reading a column name the reader lacks throws, so CheckInTableSchema = True is needed when
    ''' FieldName may be absent; a missing column then gives False instead. Without the check, True
    ''' means only that the value is not DBNull.
    ''' </summary>
    Public Function CheckValueIntact(ByRef objReader As OleDb.OleDbDataReader, ByVal FieldName As String, Optional ByVal CheckInTableSchema As Boolean = False) As Boolean
        Dim blnReturnValue As Boolean = False
        If CheckInTableSchema Then ' check in tableschema
            Dim objTableSchema As DataTable = objReader.GetSchemaTable
            If CheckShemaForField(objTableSchema, FieldName) Then
                If objReader.Item(FieldName) IsNot DBNull.Value Then
                    blnReturnValue = True
                End If
            End If
        Else ' don't check in tableschema
            If objReader.Item(FieldName) IsNot DBNull.Value Then
                blnReturnValue = True
            End If
        End If
        Return blnReturnValue
    End Function

    ''' <summary>
    ''' Compares against the first column of the schema table, which holds the column names,
    ''' ignoring case; for example "bodyfatstatus" matches BodyFatStatus. Stops at the first match
    ''' and returns False for an empty schema.
    ''' </summary>
    Public Function CheckShemaForField(ByRef SchemeTable As DataTable, ByVal stFieldName As String) As Boolean
        Dim blnReturnValue As Boolean = False
        stFieldName = stFieldName.ToLower
        For intZ As Integer = 0 To SchemeTable.Rows.Count - 1
            If SchemeTable.Rows(intZ).Item(0).ToString.ToLower = stFieldName Then
                blnReturnValue = True : Exit For
            End If
        Next
        Return blnReturnValue
    End Function
End Class
