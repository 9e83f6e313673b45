' Loads any number of tblObjectText rows into a list of clsObjectTextDB objects that share one
' clsDBConnect. Each filtered Load method prepares SQL and parameters for LoadBySQLQuery, which
' opens a reader and passes it to LoadByReader. That method empties the list, creates one item per
' row through GetNewObject, lets the item fill itself from the row, and returns the count. A new
' load always replaces what the list held before.
Imports System.Data
Imports System.Data.OleDb

Public Class clsObjectTextDBCOL
	Inherits CollectionBase
	Public DBConnect As clsDBConnect
	Dim Conn As OleDbConnection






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

	'Custom Load cases for the Collection Class
	Public Function LoadByKeyData(ByVal valKeyData As String) As Integer

		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                strSQL = "Select * From tblObjectText Where KeyData = @KeyData"
                objOLEDBParamCOL.Add("@KeyData", OleDbType.VarWChar, valKeyData, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function
	Public Function LoadByObjectID(ByVal valObjectID As Long) As Integer

		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                strSQL = "Select * From tblObjectText Where ObjectID = @ObjectID"
                objOLEDBParamCOL.Add("@ObjectID", OleDbType.BigInt, valObjectID, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function
	Public Function LoadByObjectIDObjectType(ByVal valObjectID As Long, ByVal valObjectType As Integer) As Integer

		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                strSQL = "Select * From tblObjectText Where ObjectID = @ObjectID AND ObjectType = @ObjectType"
                objOLEDBParamCOL.Add("@ObjectID", OleDbType.BigInt, valObjectID, ParameterDirection.Input)
		objOLEDBParamCOL.Add("@ObjectType", OleDbType.Integer, valObjectType, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function
	Public Function LoadByObjectType(ByVal valObjectType As Integer) As Integer

		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                strSQL = "Select * From tblObjectText Where ObjectType = @ObjectType"
                objOLEDBParamCOL.Add("@ObjectType", OleDbType.Integer, valObjectType, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function


	Public Sub Add(ByRef NewClass As clsObjectTextDB)
		Call List.Add(NewClass)
	End Sub

	'Custom Auto Generated Default Load cases for the Collection Class
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer

		Dim objreader As OleDbDataReader
		objreader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(objreader)
	End Function

	''' <summary>
	''' Returns the row count, which is 0 when the table is empty.
	''' </summary>
	Public Function LoadALL() As Integer

		Return LoadBySQLQuery("Select * From tblObjectText")
	End Function
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer

		Dim objreader As OleDbDataReader
		objreader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(objreader)
	End Function
        ''' <summary>
        ''' Overridable so a derived collection can supply a derived item type. Every row passes
        ''' through here before it is added.
        ''' </summary>
        Public Overridable Function GetNewObject() As clsObjectTextDB
            Return New clsObjectTextDB(DBConnect)
        End Function
	''' <summary>
	''' The returned count always equals the number of items held afterwards, because Reset empties
	''' the list before the loop.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer

		Dim cntLoad As Integer = 0
		Dim tmpObject As clsObjectTextDB

		Call Reset()
		While objReader.Read
			tmpObject = GetNewObject()
			Call tmpObject.LoadByReader(objReader)
			Call Add(tmpObject)
			cntLoad = cntLoad + 1
		End While
		' The reader is closed after the loop has consumed every row.
		objReader.Close()
		Return cntLoad
	End Function
	''' <summary>
	''' Casts the stored object back to clsObjectTextDB. An index outside 0 to Count minus 1 throws
	''' from the underlying list.
	''' </summary>
	Default Public Property Item(ByVal Index As Integer) As clsObjectTextDB
		Get
			Return CType(List(Index), clsObjectTextDB)
		End Get
		Set(ByVal Value As clsObjectTextDB)
			List(Index) = Value
		End Set
	End Property

End Class
