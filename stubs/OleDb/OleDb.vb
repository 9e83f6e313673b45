' Stand-in for Jet OLE DB (System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider), which Mono
' does not implement and which exists only on Windows. It holds the classes and members the program
' calls and hands the work on to SQLite through Mono.Data.Sqlite: "Data Source=X.mdb" opens the SQLite
' file X.mdb (relative to the current folder, as with Jet); the other keys are ignored. It accepts the
' Jet SQL the program uses: Select Top n, DELETE * FROM, an unbracketed .Group. Parameters bind by
' position: one value for each ? and for each distinct @name, in order of first appearance, whatever
' names the collection gives. NULL reads back as DBNull.Value, Yes/No as Boolean, Date/Time as Date.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Enum OleDbType
        BigInt
        [Boolean]
        [Date]
        [Double]
        [Integer]
        [Single]
        TinyInt
        VarChar
        VarWChar
    End Enum

    Public Class OleDbConnection
        Implements IDisposable
        Private prvConnectionString As String = ""
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            prvConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return prvConnectionString
            End Get
            Set(ByVal value As String)
                prvConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>
        ''' Opens the file named by Data Source. Like Jet, it never creates a missing file.
        ''' </summary>
        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim file As String = ""
            For Each part As String In prvConnectionString.Split(";"c)
                Dim pair() As String = part.Split("="c)
                If pair.Length = 2 AndAlso String.Equals(pair(0).Trim, "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    file = Path.GetFullPath(pair(1).Trim.Replace("\"c, Path.DirectorySeparatorChar))
                End If
            Next
            If Not IO.File.Exists(file) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Private prvOleDbType As OleDbType
        Friend TypeGiven As Boolean
        Public Property Value As Object
        Public Property Direction As ParameterDirection = ParameterDirection.Input

        ''' <summary>
        ''' The name is not kept: as with Jet, values bind by position.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            OleDbType = dataType
        End Sub

        Friend Sub New(ByVal name As String, ByVal value As Object)
            Me.Value = value
        End Sub

        ''' <summary>
        ''' When given, the value is converted to this type before it is sent, as the provider does.
        ''' </summary>
        Public Property OleDbType As OleDbType
            Get
                Return prvOleDbType
            End Get
            Set(ByVal value As OleDbType)
                prvOleDbType = value
                TypeGiven = True
            End Set
        End Property

        ''' <summary>
        ''' The value as SQLite stores it: dates as sortable text, Yes/No as -1/0, enums as numbers.
        ''' </summary>
        Friend Function SqliteValue() As Object
            Dim v As Object = Value
            If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
            If TypeGiven Then
                Select Case prvOleDbType
                    Case OleDbType.BigInt, OleDbType.Integer, OleDbType.TinyInt : v = Convert.ToInt64(v)
                    Case OleDbType.Double, OleDbType.Single : v = Convert.ToDouble(v)
                    Case OleDbType.Date : v = Convert.ToDateTime(v)
                    Case OleDbType.Boolean : v = Convert.ToBoolean(v)
                    Case Else : v = Convert.ToString(v)
                End Select
            End If
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Single Then Return CDbl(v)
            Return v
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits Collection(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter(parameterName, value)
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Using command As SqliteCommand = ToSqlite(), reader As SqliteDataReader = command.ExecuteReader()
                Return New OleDbDataReader(reader)
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Rewrites the Jet SQL for SQLite and binds the values by position: each ? and each
        ''' distinct @name (outside quotes and brackets) becomes @p0, @p1, ... in order.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim sql As New StringBuilder
            Dim names As New List(Of String)
            Dim closing As Char = Nothing
            Dim i As Integer = 0
            Dim text As String = CommandText
            While i < text.Length
                Dim c As Char = text(i)
                If closing <> Nothing Then
                    If c = closing Then closing = Nothing
                ElseIf c = "'"c OrElse c = """"c Then
                    closing = c
                ElseIf c = "["c Then
                    closing = "]"c
                ElseIf c = "?"c Then
                    names.Add("?" & names.Count)
                    sql.Append("@p" & (names.Count - 1))
                    i += 1 : Continue While
                ElseIf c = "@"c AndAlso i + 1 < text.Length AndAlso (Char.IsLetterOrDigit(text(i + 1)) OrElse text(i + 1) = "_"c) Then
                    Dim name As String = Regex.Match(text.Substring(i), "^@\w+").Value.ToLowerInvariant
                    If Not names.Contains(name) Then names.Add(name)
                    sql.Append("@p" & names.IndexOf(name))
                    i += name.Length : Continue While
                End If
                sql.Append(c)
                i += 1
            End While
            If Parameters.Count < names.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")

            Dim statement As String = sql.ToString.Trim.TrimEnd(";"c)
            Dim top As Match = Regex.Match(statement, "^SELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If top.Success Then statement = "SELECT " & statement.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
            statement = Regex.Replace(statement, "^DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            statement = Regex.Replace(statement, "\.Group\b", ".[Group]", RegexOptions.IgnoreCase)

            Dim command As New SqliteCommand(statement, Connection.Sqlite)
            command.CommandTimeout = CommandTimeout
            For n As Integer = 0 To names.Count - 1
                command.Parameters.AddWithValue("@p" & n, Parameters(n).SqliteValue())
            Next
            Return command
        End Function
    End Class

    ''' <summary>
    ''' Holds the whole result, read when the command runs, so no SQLite statement (and no lock on
    ''' the file) outlives ExecuteReader, even where the program leaves a reader open.
    ''' </summary>
    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly prvNames As New List(Of String)
        Private ReadOnly prvTypes As New List(Of Type)
        Private ReadOnly prvRows As New List(Of Object())
        Private prvRow As Integer = -1

        Friend Sub New(ByVal reader As SqliteDataReader)
            For i As Integer = 0 To reader.FieldCount - 1
                prvNames.Add(reader.GetName(i))
                prvTypes.Add(ClrType(reader.GetDataTypeName(i)))
            Next
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                For i As Integer = 0 To values.Length - 1
                    values(i) = reader.GetValue(i)
                    If values(i) Is Nothing Then values(i) = DBNull.Value
                    If values(i) IsNot DBNull.Value AndAlso prvTypes(i) IsNot Nothing Then values(i) = Convert.ChangeType(values(i), prvTypes(i), CultureInfo.InvariantCulture)
                Next
                prvRows.Add(values)
            End While
        End Sub

        ''' <summary>
        ''' The CLR type of a column by its declared (Access) type; Nothing for an expression.
        ''' </summary>
        Private Shared Function ClrType(ByVal declaredType As String) As Type
            Select Case Regex.Replace(If(declaredType, ""), "\(.*", "").Trim.ToUpperInvariant
                Case "BYTE" : Return GetType(Byte)
                Case "SHORT", "SMALLINT" : Return GetType(Short)
                Case "LONG", "INTEGER", "INT", "COUNTER" : Return GetType(Integer)
                Case "SINGLE", "REAL" : Return GetType(Single)
                Case "DOUBLE", "FLOAT" : Return GetType(Double)
                Case "DATETIME", "DATE" : Return GetType(Date)
                Case "YESNO", "BIT" : Return GetType(Boolean)
                Case "TEXT", "MEMO", "VARCHAR" : Return GetType(String)
            End Select
            Return Nothing
        End Function

        Public Function Read() As Boolean
            prvRow = Math.Min(prvRow + 1, prvRows.Count)
            Return prvRow < prvRows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                If prvRow < 0 OrElse prvRow >= prvRows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return prvRows(prvRow)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim ordinal As Integer = prvNames.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
                If ordinal < 0 Then Throw New IndexOutOfRangeException(name)
                Return Item(ordinal)
            End Get
        End Property

        Public Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Item(ordinal) Is DBNull.Value
        End Function

        Public Sub Close()
            prvRows.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' One row per column: ColumnName (first), ColumnOrdinal and DataType.
        ''' </summary>
        Public Function GetSchemaTable() As DataTable
            Dim schema As New DataTable("SchemaTable")
            schema.Columns.Add("ColumnName", GetType(String))
            schema.Columns.Add("ColumnOrdinal", GetType(Integer))
            schema.Columns.Add("DataType", GetType(Type))
            For i As Integer = 0 To prvNames.Count - 1
                schema.Rows.Add(prvNames(i), i, If(prvTypes(i), GetType(Object)))
            Next
            Return schema
        End Function

        Friend Function FillTable(ByVal table As DataTable) As Integer
            For i As Integer = 0 To prvNames.Count - 1
                If Not table.Columns.Contains(prvNames(i)) Then table.Columns.Add(prvNames(i), If(prvTypes(i), GetType(Object)))
            Next
            For Each values As Object() In prvRows
                Dim row As DataRow = table.NewRow()
                For i As Integer = 0 To values.Length - 1
                    row(prvNames(i)) = values(i)
                Next
                table.Rows.Add(row)
            Next
            Return prvRows.Count
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Opens a closed connection for the query and closes it again afterwards.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim wasClosed As Boolean = SelectCommand.Connection.State <> ConnectionState.Open
            If wasClosed Then SelectCommand.Connection.Open()
            Try
                Return SelectCommand.ExecuteReader().FillTable(dataTable)
            Finally
                If wasClosed Then SelectCommand.Connection.Close()
            End Try
        End Function

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            If Not dataSet.Tables.Contains("Table") Then dataSet.Tables.Add("Table")
            Return Fill(dataSet.Tables("Table"))
        End Function
    End Class

End Namespace
