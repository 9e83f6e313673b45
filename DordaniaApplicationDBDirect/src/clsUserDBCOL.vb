Imports System.Data.OleDb

Public Class clsUserDBCOL : Inherits CollectionBase

    'Public Variables
    Public DBConnect As Dordania.Application.DB.Direct.clsDBConnect

    'Private Variables
    Private Conn As OleDbConnection


    ' SetDBConnect: Sets a valid DBConnect                
    Public Sub SetDBConnect(ByRef tmpDBConnect As Dordania.Application.DB.Direct.clsDBConnect)
        ' Calling this again replaces both DBConnect and Conn. Records already loaded keep the
        ' connection they were created with.
        DBConnect = tmpDBConnect
        Conn = DBConnect.Conn
    End Sub
    ' Constructor
    Public Sub New(ByRef tmpDBConnect As Dordania.Application.DB.Direct.clsDBConnect)
        ' Set Conn connection
        SetDBConnect(tmpDBConnect)
    End Sub
    ' Reset: Reset the Instance of the Records
    Public Sub Reset()
        List.Clear()
    End Sub
    ' LoadByGroupName : 
    Public Function LoadByGroupName(ByVal valGroupName As String) As Integer
        Dim SQLQuery As String
        Dim objParOLEDBParamCOL As New clsOLEDBParamCOL

        ' Load Add the WHERE parameters
        SQLQuery = "Select * From tblUsers Where GroupName = @GroupName"
        objParOLEDBParamCOL.Add("@GroupName", OleDbType.VarWChar, valGroupName, ParameterDirection.Input)

        ' Load the class based on a SQLQuery
        LoadByGroupName = LoadBySQLQuery(SQLQuery, objParOLEDBParamCOL)
    End Function
    ' LoadByStatus : 
    Public Function LoadByStatus(ByVal valStatus As Int64) As Integer
        Dim SQLQuery As String
        Dim objParOLEDBParamCOL As New clsOLEDBParamCOL

        ' Load Add the WHERE parameters
        SQLQuery = "Select * From tblUsers Where Status = @Status"
        objParOLEDBParamCOL.Add("@Status", OleDbType.BigInt, valStatus, ParameterDirection.Input)

        ' Load the class based on a SQLQuery
        LoadByStatus = LoadBySQLQuery(SQLQuery, objParOLEDBParamCOL)
    End Function

    Public Function LoadActivesByName() As Integer
        ' Only Status 1 is loaded here, whatever LoadByStatus would accept.
        Return LoadBySQLQuery("Select * From tblUsers WHERE Status=1 ORDER BY LastName, FirstName")
    End Function

    ' Add: Adds a new clsUserDB to the Instance
    Public Sub Add(ByRef NewClass As clsUserDB)
        List.Add(NewClass)
    End Sub
    ' LoadBySQLQuery: Load the class based on a SQL query
    Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
        Dim DBReader As OleDbDataReader
        ' Select the recordset
        DBReader = DBConnect.SelectSQL(SQLQuery)

        ' Load the data from the database
        LoadBySQLQuery = LoadByReader(DBReader)
    End Function
    ' Load: Load the Instance based on all the records in the table
    Public Function LoadALL() As Integer
        LoadALL = LoadBySQLQuery("Select * From tblUsers")
    End Function
    ' LoadBySQLQuery: Load the class
    Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
        Dim DBReader As OleDbDataReader
        ' Select the recordset
        DBReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)

        ' Load the data from the database
        LoadBySQLQuery = LoadByReader(DBReader)
    End Function
    ''' <summary>
    ''' Derived collections can override this to fill the list with a subclass of clsUserDB.
    ''' Every object shares this collection's DBConnect.
    ''' </summary>
    Public Overridable Function GetNewObject() As clsUserDB
        Return New clsUserDB(DBConnect)
    End Function
    ' LoadByReader: Load the instance based on the Reader
    Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
        'Declare variables
        Dim DBL As clsUserDB
        Dim NumRecords As Integer
        'Reset the class
        Reset()
        NumRecords = 0
        ' Get the records from the DB
        Try
            Do While objReader.Read
                ' Get a new instance of the class
                DBL = GetNewObject()

                'Add the record to the instance
                DBL.LoadByReader(objReader)

                ' Add the class to the Instance
                Add(DBL)

                ' Increment the counter
                NumRecords = NumRecords + 1
            Loop
        Finally
            ' Close and clean the objects
            objReader.Close()
        End Try

        ' Returns the number of records
        LoadByReader = NumRecords
    End Function
    ' Item : 
    Default Public Property Item(ByVal Index As Integer) As clsUserDB
        Get
            ' An Index outside 0 to Count - 1 throws.
            Return CType(List.Item(Index), clsUserDB)
        End Get
        Set(ByVal Value As clsUserDB)
            List.Item(Index) = Value
        End Set
    End Property

End Class
