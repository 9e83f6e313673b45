' Holds a list of clsBodyFatEssentialDB objects loaded from tblBodyFatEssential, all sharing one
' clsDBConnect. LoadALL and both LoadBySQLQuery overloads run a query and hand the reader to
' LoadByReader. LoadByReader empties the list, builds one object per row through GetNewObject, and
' returns the row count.
Imports System.Data.OleDb

Public Class clsBodyFatEssentialDBCOL : Inherits CollectionBase

    '-> Object to Open DBConnect
    Public DBConnect As clsDBConnect
    Private Conn As OleDbConnection

    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        SetDBConnect(tmpDBConnect)
    End Sub

    Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
        Me.DBConnect = tmpDBConnect
        Me.Conn = Me.DBConnect.Conn
    End Sub

    Public Sub Reset()
        List.Clear()
    End Sub

    Public Sub Add(ByRef NewClass As clsBodyFatEssentialDB)
        List.Add(NewClass)
    End Sub

    Public Default Property Item(ByVal Index As Int32) As clsBodyFatEssentialDB
        Get
            ' Casts the entry back from CollectionBase's untyped list; an index outside 0 to Count
            ' - 1 throws.
            Item = CType(List(Index), clsBodyFatEssentialDB)
        End Get
        Set(ByVal value As clsBodyFatEssentialDB)
            List(Index) = value
        End Set
    End Property

    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Int32
        Dim objReader As OleDbDataReader
        objReader = Me.DBConnect.SelectSQL(SQLQuery)
        Return LoadByReader(objReader)
    End Function

    Public Function LoadALL() As Int32
        Dim strSQL As String

        '-> Load Class
        strSQL = "Select * From tblBodyFatEssential"
        Return LoadBySQLQuery(strSQL)
    End Function

    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Int32
        Dim objReader As OleDbDataReader
        '-> Run SQL Query - Return OLEDBDataReader
        objReader = Me.DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
        Return LoadByReader(objReader)
    End Function

    ''' <summary>
    ''' Overridable so a derived collection can fill itself with a derived row type. Each new object
    ''' receives this collection's DBConnect.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsBodyFatEssentialDB
        Return New clsBodyFatEssentialDB(DBConnect)
    End Function

    ''' <summary>
    ''' This loop advances the reader and each object reads only its current row, so there is one
    ''' Read per row. The reader is closed after the last row, and an empty result leaves the list
    ''' empty and returns 0.
    ''' </summary>
    Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Int32
        Dim intRecords As Int32 = 0, newClass As clsBodyFatEssentialDB
        Call Me.Reset()
        Do Until objReader.Read = False
            newClass = GetNewObject
            newClass.LoadByReader(objReader)
            Call Me.Add(newClass)
            intRecords += 1
        Loop
        objReader.Close()
        Return intRecords
    End Function

End Class
