''' <summary>
''' Holds a list of row objects filled from any query over tblBodyFatReserve. Each load clears the
''' list, builds one object per reader row through GetNewObject, and returns the row count.
''' </summary>
Public Class clsBodyFatReserveDBCOL
    Inherits CollectionBase

    Public DBConnect As clsDBConnect
    Private Conn As OleDb.OleDbConnection

    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)

    End Sub

    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Me.Conn = DBConnect.Conn

    End Sub

    Public Sub Reset()
        List.Clear()
    End Sub

    Public Sub Add(ByRef NewClass As clsBodyFatReserveDB)
        List.Add(NewClass)
    End Sub

    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim objReader As OleDb.OleDbDataReader

        objReader = DBConnect.SelectSQL(SQLQuery)


        Return LoadByReader(objReader)
    End Function

    Public Function LoadALL() As Integer
        Return LoadBySQLQuery("Select * From tblBodyFatReserve")
    End Function

    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim objReader As OleDb.OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)

        Return LoadByReader(objReader)
    End Function


    ''' <summary>
    ''' This is overridable, so a derived collection can return a subclass that is filled the same
    ''' way.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsBodyFatReserveDB
        Return New clsBodyFatReserveDB(DBConnect)
    End Function

    ''' <summary>
    ''' The list is cleared before reading, so the result reflects only this query. For example,
    ''' three rows give a count of 3 and indexes 0 to 2. The reader is closed after the last row.
    ''' </summary>
    Public Function LoadByReader(ByRef objReader As OleDb.OleDbDataReader) As Integer
        Dim objClass As clsBodyFatReserveDB
        Dim intCount As Integer = 0

        Reset()

        While (objReader.Read())
            objClass = GetNewObject()
            objClass.LoadByReader(objReader)
            Add(objClass)
            intCount = intCount + 1
        End While

        objReader.Close()

        Return intCount
    End Function

    ''' <summary>
    ''' Reads and replaces entries by zero-based position in the underlying CollectionBase list.
    ''' </summary>
    Default Public Property Item(ByVal Index As Integer) As clsBodyFatReserveDB
        Get
            Return List.Item(Index)
        End Get
        Set(ByVal value As clsBodyFatReserveDB)
            List.Item(Index) = value
        End Set
    End Property
End Class
