''' <summary>
''' Wraps one OleDbConnection and runs SQL text or stored procedures against it, returning DataSets,
''' open data readers, affected-row counts or single values. Every query method builds its command
''' on the shared Conn and applies QueriesTimeout, so the connection must be opened, through the
''' string constructor or OpenConn, before any reader-based query runs. The value helpers build on
''' SelectSQL: GetValueByQuery reads the first column of the first row and closes the reader, and
''' the typed variants turn a database null or an empty result into 0. Parameters come either singly
''' or as a clsOLEDBParamCOL, whose entries are copied into each new command in order.
''' </summary>
Public Class clsDBConnect

#Region " Connection "
    ''' <summary>
    ''' Every command and data adapter this class builds runs on this connection; it is public, so
    ''' outside code can also open, close or replace it.
    ''' </summary>
    Public Conn As OleDb.OleDbConnection
    Private prvConnString As String
    ''' <summary>
    ''' Applied as CommandTimeout, in seconds, to each command and data adapter created after it is
    ''' set.
    ''' </summary>
    Public QueriesTimeout As Integer = 30

    Public Sub New()
        Conn = New OleDb.OleDbConnection
    End Sub 'New

    ''' <summary>
    ''' Opens immediately; a failed open still leaves the object constructed, with a closed
    ''' connection, because OpenConn reports failure only through its return value.
    ''' </summary>
    Public Sub New(ByVal ConnString As String)
        Conn = New OleDb.OleDbConnection
        OpenConn(ConnString)
    End Sub 'New

    ''' <summary>
    ''' Adopts the caller's connection as it is, open or not, without recording its connection
    ''' string, so ConnectionString stays unset for objects built this way.
    ''' </summary>
    Public Sub New(ByRef OLEDbConn As OleDb.OleDbConnection)
        Conn = OLEDbConn

    End Sub 'New

    ''' <summary>
    ''' Returns True only when Open succeeds; any exception is caught after pausing an attached
    ''' debugger, so callers must check the result. Setting ConnectionString on a connection that is
    ''' already open throws outside the Try, so call CloseConn first when switching databases.
    ''' </summary>
    Public Function OpenConn(ByVal NewConnString As String) As Boolean
        Dim RetVal As Boolean = False
        Conn.ConnectionString = NewConnString
        Try
            Conn.Open()
            RetVal = True
        Catch ex As Exception
            Debugger.Break()
        End Try
        ' Recorded even when the open failed, so ConnectionString reflects the last attempt rather
        ' than a working connection.
        prvConnString = NewConnString
        Return RetVal
    End Function 'Open

    ''' <summary>
    ''' Acts only on an open connection; calling it on a closed or missing connection does nothing.
    ''' </summary>
    Public Sub CloseConn()
        If Not Conn Is Nothing Then
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End If
    End Sub 'Close

    ''' <summary>
    ''' Declared without a type, so it returns an Object holding the string last passed to OpenConn.
    ''' </summary>
    Public ReadOnly Property ConnectionString()
        Get
            Return prvConnString
        End Get
    End Property

#End Region ' Connection

#Region " Create Parametres "
    ''' <summary>
    ''' Shared so clsOLEDBParamCOL can build parameters without a connection. OLE DB binds
    ''' text-command parameters by position, not by name, so the order in which they are added must
    ''' match the placeholders in the SQL.
    ''' </summary>
    Public Shared Function GetOLEDBParam(ByVal valParameterName As String, ByVal valOLEDBType As OleDb.OleDbType, ByVal valValue As Object, ByVal valDirection As ParameterDirection) As OleDb.OleDbParameter
        Dim tmpOLEDBParam As OleDb.OleDbParameter
        tmpOLEDBParam = New OleDb.OleDbParameter(valParameterName, valOLEDBType)
        tmpOLEDBParam.Value = valValue
        tmpOLEDBParam.Direction = valDirection
        Return tmpOLEDBParam
    End Function
#End Region ' Create Parametres

#Region " Functions "

#Region " Select "

    ''' <summary>
    ''' Fills a new DataSet with every result set of the query, using one parameter and an optional
    ''' stored-procedure mode; Fill opens and closes Conn itself if it is closed, unlike the reader
    ''' methods.
    ''' </summary>
    Public Function SelectDataSet(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal SQLCommandType As CommandType = CommandType.Text) As DataSet
        Dim DA As OleDb.OleDbDataAdapter
        Dim DSDataSet As DataSet
        DA = New OleDb.OleDbDataAdapter(strSelect, Conn)
        DSDataSet = New DataSet
        DA.SelectCommand.CommandTimeout = Me.QueriesTimeout
        DA.SelectCommand.CommandType = SQLCommandType
        DA.SelectCommand.Parameters.Add(OLEDBParam)
        DA.Fill(DSDataSet)
        DA = Nothing
        Return DSDataSet
    End Function


    ''' <summary>
    ''' Same as the parameterised overload, but always plain text with no parameters.
    ''' </summary>
    Public Function SelectDataSet(ByVal strSelect As String) As DataSet
        Dim DA As OleDb.OleDbDataAdapter
        Dim DSDataSet As DataSet
        DA = New OleDb.OleDbDataAdapter(strSelect, Conn)
        DSDataSet = New DataSet
        DA.SelectCommand.CommandTimeout = Me.QueriesTimeout
        DA.Fill(DSDataSet)
        DA = Nothing
        Return DSDataSet
    End Function

    ''' <summary>
    ''' Returns a reader still open on Conn; the caller must close it, as GetValueByQuery does,
    ''' before another command can use the connection. Errors pause an attached debugger and are
    ''' rethrown unchanged.
    ''' </summary>
    Public Function SelectSQL(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal SQLCommandType As CommandType = CommandType.Text) As OleDb.OleDbDataReader
        Dim OLEDBComm As OleDb.OleDbCommand
        OLEDBComm = New OleDb.OleDbCommand(strSelect, Conn)
        OLEDBComm.CommandTimeout = Me.QueriesTimeout
        Dim i As Integer
        ' Added in collection order, which must match the order of the placeholders; an empty
        ' collection runs the query with no parameters.
        For i = 0 To OLEDBParamCOL.Count - 1
            OLEDBComm.Parameters.Add(OLEDBParamCOL.Item(i))
        Next
        OLEDBComm.CommandType = SQLCommandType
        Dim DrSelect As OleDb.OleDbDataReader
        Try
            DrSelect = OLEDBComm.ExecuteReader
        Catch ex As Exception
            Debugger.Break()
            Throw
        End Try
        OLEDBComm.Dispose()
        OLEDBComm = Nothing
        Return DrSelect
    End Function

    ''' <summary>
    ''' No-parameter text query; unlike the collection overload, exceptions propagate without the
    ''' debugger pause.
    ''' </summary>
    Public Function SelectSQL(ByVal strSelect As String) As OleDb.OleDbDataReader
        Dim OLEDBComm As OleDb.OleDbCommand
        OLEDBComm = New OleDb.OleDbCommand(strSelect, Conn)
        OLEDBComm.CommandTimeout = Me.QueriesTimeout
        Dim DrSelect As OleDb.OleDbDataReader
        DrSelect = OLEDBComm.ExecuteReader
        OLEDBComm.Dispose()
        OLEDBComm = Nothing
        Return DrSelect
    End Function

    ' ####################################################
    ' @@@ Single Param Parametrised Query @@@
    ' ####################################################
    Public Function SelectSQL(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As OleDb.OleDbDataReader
        ' Used by GetValueByQuery and the typed single-parameter helpers; the reader is left open
        ' for the caller.
        Dim OLEDBComm As OleDb.OleDbCommand
        OLEDBComm = New OleDb.OleDbCommand(strSelect, Conn)
        OLEDBComm.CommandTimeout = Me.QueriesTimeout
        OLEDBComm.CommandType = OLEDBCommandType
        OLEDBComm.Parameters.Add(OLEDBParam)
        Dim DrSelect As OleDb.OleDbDataReader
        DrSelect = OLEDBComm.ExecuteReader
        OLEDBComm.Dispose()
        OLEDBComm = Nothing
        Return DrSelect
    End Function


#End Region ' Select

#Region " Execute "

    ' ####################################################
    ' @@@ Execute query @@@
    ' ####################################################
    Public Function ExecuteNonQuery(ByVal SQLCommand As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL) As Integer
        ' Returns the rows affected, or -1 for statements that report none. CommandType stays at
        ' its default of Text, so the string must be SQL, not a procedure name.
        Dim OLEDBComm As OleDb.OleDbCommand
        OLEDBComm = New OleDb.OleDbCommand(SQLCommand, Conn)
        OLEDBComm.CommandTimeout = Me.QueriesTimeout
        Dim i As Integer
        For i = 0 To OLEDBParamCOL.Count - 1
            OLEDBComm.Parameters.Add(OLEDBParamCOL.Item(i))
        Next
        Dim RetVal As Integer
        Try
            RetVal = OLEDBComm.ExecuteNonQuery
        Catch ex As Exception
            Debugger.Break()
            Throw
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Plain text statement with no parameters; exceptions propagate to the caller unchanged.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal SQLCommand As String) As Integer
        Dim OLEDBComm As OleDb.OleDbCommand
        OLEDBComm = New OleDb.OleDbCommand(SQLCommand, Conn)
        OLEDBComm.CommandTimeout = Me.QueriesTimeout
        OLEDBComm.CommandType = CommandType.Text
        Return OLEDBComm.ExecuteNonQuery
    End Function

#End Region ' Execute

#Region " Get Values "

#Region " Value Integer "
    ' ####################################################
    ' @@@ Integer (one param parametrised query) @@@
    ' ####################################################
    Public Function GetValueByQueryInteger(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Integer
        ' Goes through GetValueByQuery, which returns Nothing when there are no rows; Nothing also
        ' passes the DBNull test and CType turns it into 0, so an empty result and a null both
        ' give 0, while a stored 42 gives 42.
        Dim TempValue As Object
        TempValue = GetValueByQuery(strSelect, OLEDBParam, OLEDBCommandType)
        If TempValue IsNot DBNull.Value Then
            Return CType(TempValue, Integer)
        Else
            Return 0
        End If
    End Function

#End Region 'Value Integer

#Region " Value Double "
    ' ####################################################
    ' @@@ Double @@@
    ' ####################################################
    Public Function GetValueByQueryDouble(ByVal strSelect As String) As Double
        ' For example, an aggregate over an empty table yields DBNull and returns 0, the same as a
        ' query with no rows at all; a non-numeric string in the field makes CType throw.
        Dim TempValue As Object
        TempValue = GetValueByQuery(strSelect)
        If TempValue IsNot DBNull.Value Then
            Return CType(TempValue, Double)
        Else
            Return 0
        End If
    End Function

    ' ####################################################
    ' @@@ Double @@@
    ' ####################################################
    Public Function GetValueByQueryDouble(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Double
        Dim TempValue As Object
        TempValue = GetValueByQuery(strSelect, OLEDBParam, OLEDBCommandType)
        If TempValue IsNot DBNull.Value Then
            Return CType(TempValue, Double)
        Else
            Return 0
        End If
    End Function

#End Region 'Value double

    ''' <summary>
    ''' Collection form of the integer helper; CType rounds fractional values to even, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Function GetValueByQueryInteger(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Integer
        Dim TempValue As Object
        TempValue = GetValueByQuery(strSelect, OLEDBParamCOL, OLEDBCommandType)
        If TempValue IsNot DBNull.Value Then
            Return CType(TempValue, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reads only the first field of the first row and closes the reader, so extra rows and columns
    ''' are ignored. Returns Nothing for an empty result and DBNull.Value for a null field, which
    ''' callers must tell apart.
    ''' </summary>
    Public Function GetValueByQuery(ByVal strSelect As String, ByRef OLEDBParamCOL As clsOLEDBParamCOL, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Object
        Dim dr As OleDb.OleDbDataReader
        Dim RetVal As Object
        dr = SelectSQL(strSelect, OLEDBParamCOL, OLEDBCommandType)
        If dr.Read Then
            RetVal = dr.Item(0)
        Else
            RetVal = Nothing
        End If
        dr.Close()
        Return RetVal
    End Function

    ' ####################################################
    ' @@@ Single Param Parametrised Query @@@
    ' ####################################################
    Public Function GetValueByQuery(ByVal strSelect As String, ByRef OLEDBParam As OleDb.OleDbParameter, Optional ByVal OLEDBCommandType As CommandType = CommandType.Text) As Object
        Dim dr As OleDb.OleDbDataReader
        Dim RetVal As Object
        dr = SelectSQL(strSelect, OLEDBParam, OLEDBCommandType)
        If dr.Read Then
            RetVal = dr.Item(0)
        Else
            RetVal = Nothing
        End If
        dr.Close()
        Return RetVal

    End Function

    Public Function GetValueByQuery(ByVal SQLQuery As String) As Object
        Dim dr As OleDb.OleDbDataReader
        Dim RetVal As Object
        dr = SelectSQL(SQLQuery)
        If dr.Read Then
            RetVal = dr.Item(0)
        Else
            RetVal = Nothing
        End If
        dr.Close()
        Return RetVal
    End Function

    ''' <summary>
    ''' Collects the first column of every row as strings, in row order; a null field adds Nothing
    ''' so the list keeps one entry per row, for example three rows with a null in the middle give a
    ''' value, Nothing, a value.
    ''' </summary>
    Public Function GetCOLByQueryString(ByVal SQLQuery As String) As System.Collections.Specialized.StringCollection
        Dim RetVal As New System.Collections.Specialized.StringCollection
        Dim dr As OleDb.OleDbDataReader
        dr = SelectSQL(SQLQuery)
        While dr.Read
            If dr.IsDBNull(0) Then
                RetVal.Add(Nothing)
            Else
                RetVal.Add(CType(dr.Item(0), String))
            End If
        End While
        dr.Close()
        Return RetVal
    End Function

    Public Function GetValueByQueryInteger(ByVal SQLQuery As String) As Integer
        Dim TempValue As Object
        TempValue = GetValueByQuery(SQLQuery)
        If TempValue IsNot DBNull.Value Then
            Return CType(TempValue, Integer)
        Else
            Return 0
        End If
    End Function

#End Region ' Get Values

#Region " Validation "

    ''' <summary>
    ''' Declared without a return type, so the Boolean comes back boxed as an Object; only
    ''' DBNull.Value counts, and Nothing returns False.
    ''' </summary>
    Public Shared Function IsNull(ByVal tmpObject As Object)
        Return (tmpObject Is DBNull.Value)
    End Function

    ''' <summary>
    ''' The reader must already be on a row. With CheckInTableSchema False, a field name the reader
    ''' lacks makes Item throw; passing True checks the schema first and returns False instead.
    ''' </summary>
    Public Function CheckValueIntact(ByRef objReader As OleDb.OleDbDataReader, ByVal FieldName As String, Optional ByVal CheckInTableSchema As Boolean = False) As Boolean
        Dim RetVal As Boolean = False
        If CheckInTableSchema Then
            If Me.CheckShemaForField(objReader.GetSchemaTable(), FieldName) Then
                If Not objReader.Item(FieldName) Is DBNull.Value Then
                    RetVal = True
                End If
            End If
        Else
            If Not objReader.Item(FieldName) Is DBNull.Value Then
                RetVal = True
            End If
        End If
        Return RetVal
    End Function

    ''' <summary>
    ''' Scans the reader's schema table, whose first column holds each column name, comparing in
    ''' lower case, so "OrderID" matches "orderid". It stops at the first match, and an empty schema
    ''' gives False.
    ''' </summary>
    Public Function CheckShemaForField(ByRef SchemeTable As DataTable, ByVal stFieldName As String) As Boolean
        Dim RetVal As Boolean = False
        Dim Rindex As Integer
        stFieldName = stFieldName.ToLower
        For Rindex = 0 To SchemeTable.Rows.Count - 1
            If SchemeTable.Rows(Rindex)(0).ToString.ToLower = stFieldName Then
                RetVal = True
                Exit For
            End If
        Next
        Return RetVal
    End Function
#End Region ' Validation

#End Region ' Functions

End Class
