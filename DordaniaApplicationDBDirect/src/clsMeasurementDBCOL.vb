' Loads any number of tblMeasurements rows into a list of clsMeasurementDB records that all share
' one clsDBConnect. Every load path ends in LoadByReader, which clears the list and builds each
' record through GetNewObject. Each record is filled from the current row, and the method returns
' the number of rows read.
Imports System.Data.OleDb

Public Class clsMeasurementDBCOL
	Inherits CollectionBase

	Public DBConnect As clsDBConnect
	Private Conn As OleDbConnection

	Sub New(ByRef tmpDBConnect As clsDBConnect)

		SetDBConnect(tmpDBConnect)

	End Sub
	   Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)

		DBConnect = tmpDBConnect

		Conn = DBConnect.Conn

	End Sub
	Sub Reset()

	List.Clear()

End Sub
Sub Add(ByRef NewClass As clsMeasurementDB)

	List.Add(NewClass)

End Sub
Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer

	Dim objReader As OleDbDataReader = DBConnect.SelectSQL(SQLQuery)
	Return LoadByReader(objReader)

End Function

Function LoadALL() As Integer

	Return LoadBySQLQuery("Select * From tblMeasurements")

End Function

Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer

	Dim objReader As OleDbDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
       Return LoadByReader(objReader)

   End Function

Public Overridable Function GetNewObject() As clsMeasurementDB

	GetNewObject = New clsMeasurementDB(DBConnect)

End Function
Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer

	Dim intCount As Integer = 0

	Dim new_clsMeasurementDB As clsMeasurementDB

	' The list is cleared first, so each load replaces the earlier contents. For example, three
	' rows give a count of 3 and items 0 to 2, and the reader is closed after the last row.
	Reset()
	'loop through the rows of the resultset
	Do While objReader.Read = True

		new_clsMeasurementDB = GetNewObject()
		new_clsMeasurementDB.LoadByReader(objReader)
		Add(new_clsMeasurementDB)

		intCount = intCount + 1

	Loop
	objReader.Close()

	Return intCount

End Function

	Default Public Property Item(ByVal Index As Integer) As clsMeasurementDB
	Get
		Return List(Index)
	End Get
	Set(ByVal Value As clsMeasurementDB)
		List(Index) = Value
	End Set
End Property

End Class
