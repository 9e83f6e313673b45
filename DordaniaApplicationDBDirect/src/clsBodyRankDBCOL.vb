''' <summary>
''' Holds a list of clsBodyRankDB objects, one per row a query returns, and passes its own
''' clsDBConnect to every query and every new item. Each load clears the list; LoadByReader then
''' creates an item through GetNewObject for each row, fills it from the reader, and returns how
''' many rows it added.
''' </summary>
Public Class clsBodyRankDBCOL
    Inherits CollectionBase
    Public DBConnect As clsDBConnect
    Private Conn As OleDb.OleDbConnection
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub


    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub
    Public Sub Reset()
            List.Clear()
    End Sub
    Public Sub Add(ByRef NewClass As clsBodyRankDB)
            List.Add(NewClass)
    End Sub
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim objReader As OleDb.OleDbDataReader
        objReader = DBConnect.SelectSQL(SQLQuery)
        LoadBySQLQuery = LoadByReader(objReader)
    End Function
    Public Function LoadALL() As Integer
        LoadALL = LoadBySQLQuery("Select * From tblBodyRank")
    End Function

    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim objReader As OleDb.OleDbDataReader

        objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        LoadBySQLQuery = LoadByReader(objReader)
    End Function
    ''' <summary>
    ''' Overridable so a derived collection can supply a subclass of clsBodyRankDB; each item gets
    ''' this collection's DBConnect.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsBodyRankDB
        GetNewObject = New clsBodyRankDB(DBConnect)
    End Function

    Public Function LoadByReader(ByRef objReader As OleDb.OleDbDataReader) As Integer

        Dim NewClass As clsBodyRankDB
        LoadByReader = 0
        ' Each load replaces the list rather than appending; an empty result leaves it empty and
        ' returns 0.
        Reset()
        While objReader.Read
            NewClass = GetNewObject()
            NewClass.LoadByReader(objReader)
            Add(NewClass)
            LoadByReader = LoadByReader + 1
        End While
        ' Closed here after the last row, so a reader passed in by the caller cannot be reused
        ' afterwards.
        objReader.Close()
    End Function
    Default Public Property Item(ByVal Index As Integer) As clsBodyRankDB
        Get
            Item = CType(List(Index), clsBodyRankDB)
        End Get
        Set(ByVal Value As clsBodyRankDB)
            List(Index) = Value
        End Set
    End Property
End Class
