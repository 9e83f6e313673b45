''' <summary>
''' Holds a list of clsDynamicTextDB rows loaded from tblDynamicText through the shared
''' clsDBConnect. LoadALL and both LoadBySQLQuery overloads get a reader from SelectSQL and pass it
''' to LoadByReader. LoadByReader clears the list, creates one row object per record through
''' GetNewObject and lets that object map its own columns. It appends the object, closes the reader
''' and returns the number of rows added. GetNewObject is overridable, so a derived collection can
''' fill itself with a subclass of clsDynamicTextDB. The default Item property casts entries back to
''' clsDynamicTextDB.
''' </summary>
Public Class clsDynamicTextDBCOL
    Inherits CollectionBase

    'Verknüpfung auf ConnectionClass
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
    Public Sub Add(ByRef NewClass As clsDynamicTextDB)
        List.Add(NewClass)
    End Sub
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim tmpReader As OleDb.OleDbDataReader
        tmpReader = DBConnect.SelectSQL(SQLQuery)
        Return Me.LoadByReader(tmpReader)
    End Function

    Public Function LoadALL() As Integer
        Dim tmpSQL As String
        tmpSQL = "Select * From tblDynamicText"
        Return LoadBySQLQuery(tmpSQL)
    End Function

    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim tmpReader As OleDb.OleDbDataReader

        tmpReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam)

        Return Me.LoadByReader(tmpReader)
    End Function

    Public Overridable Function GetNewObject() As clsDynamicTextDB
        Dim tmpClass As New clsDynamicTextDB(DBConnect)
        Return tmpClass
    End Function

    Public Function LoadByReader(ByRef objReader As OleDb.OleDbDataReader) As Integer
        Dim objOleDbDataReader As OleDb.OleDbDataReader
        Dim objNewDynamicTextDB As clsDynamicTextDB
        Dim intCounter As Integer
        'ESt aktuell löchen
        Me.Reset()

        objOleDbDataReader = objReader
        intCounter = 0
        ' Each Read advances the reader before the new object maps that row, so objects are added
        ' in reader order.
        While objOleDbDataReader.Read()
            objNewDynamicTextDB = GetNewObject()
            objNewDynamicTextDB.LoadByReader(objOleDbDataReader)
            Me.Add(objNewDynamicTextDB)
            intCounter = intCounter + 1
        End While

        objOleDbDataReader.Close()

        Return intCounter
    End Function

    Default Public Property Item(ByVal Index As Integer) As clsDynamicTextDB
        Get
            Return CType(List.Item(Index), clsDynamicTextDB)
        End Get
        Set(ByVal Value As clsDynamicTextDB)
            List.Item(Index) = Value
        End Set
    End Property

End Class
