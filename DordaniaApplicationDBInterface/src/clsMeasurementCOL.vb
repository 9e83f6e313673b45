' Holds a list of measurements from tblMeasurements, building each item as a clsMeasurement that
' carries both connections, so every item can use the key/value and derived members.
Imports Dordania.Application.DB.Direct
Public Class clsMeasurementCOL
	Inherits clsMeasurementDBCOL

#Region " Public properties "

#Region " subclass property   "
	Default Public Shadows Property Item(ByVal Index As Integer) As clsMeasurement
		Get
			Return CType(MyBase.Item(Index), clsMeasurement)
		End Get
		Set(ByVal Value As clsMeasurement)
			MyBase.Item(Index) = Value
		End Set
	End Property
#End Region

#End Region

#Region " Public methods      "
	Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, ByVal tmpDBConnectStat As clsDBConnect)
		MyBase.New(tmpDBConnectUser)
		Me.DBConnectStat = tmpDBConnectStat
	End Sub
	''' <summary>
	''' Ascending AddDate puts the oldest measurement first, the opposite of
	''' clsMeasurement.LoadByUserIDLastAddDate.
	''' </summary>
	Public Function LoadByUserIDOrderByAddDate(ByVal valUserID As Long) As Integer
		Dim prmCOL As New clsOLEDBParamCOL, strSQL As String
		strSQL = "Select * From tblMeasurements Where UserID = @UserID Order By AddDate"
		prmCOL.Add("@UserID", OleDb.OleDbType.BigInt, valUserID, ParameterDirection.Input)
		Return Me.LoadBySQLQuery(strSQL, prmCOL)
	End Function

#End Region

#Region " Overrides           "
	''' <summary>
	''' Each new item gets DBConnectStat, which the derived members need for their lookup tables.
	''' </summary>
	Public Overrides Function GetNewObject() As clsMeasurementDB
		Return New clsMeasurement(Me.DBConnect, Me.DBConnectStat)
	End Function
#End Region

End Class
