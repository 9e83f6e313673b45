' Stores and reads string values keyed by object type, object ID, group and key, with shared
' helpers that build a fresh record on each call. SetData is an upsert: it tries to load the entry
' and updates it on success, or fills in all four key fields and inserts otherwise. The typed
' helpers convert to and from text, so numbers are stored as strings in the current culture.
Imports Dordania.Application.DB.Direct
Imports Dordania.[Global].Types

Public Class clsObjectData
	Inherits clsObjectDataDB

#Region " Public properties "

#Region " enum properties     "
	Public Shadows Property ObjectType() As enmObjectDataType
		Get
			Return MyBase.ObjectType
		End Get
		Set(ByVal Value As enmObjectDataType)
			MyBase.ObjectType = Value
		End Set
	End Property
#End Region

#End Region

#Region " Public methods      "
	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		MyBase.New(tmpDBConnect)
	End Sub
	''' <summary>
	''' CInt and CDbl throw when the stored text is not numeric, unlike clsMeasurement's
	''' GetDataDefaultINT and GetDataDefaultDBL, which return 0.
	''' </summary>
	Public Overloads Shared Function GetDataINT(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As Integer
		Return CInt(GetData(DBConnect, ObjectType, ObjectID, Group, Key))
	End Function
	Public Overloads Shared Function GetDataDBL(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As Double
		Return CDbl(GetData(DBConnect, ObjectType, ObjectID, Group, Key))
	End Function
	''' <summary>
	''' Returns the Data of the freshly built record after the load attempt, whether or not a match
	''' was found.
	''' </summary>
	Public Overloads Shared Function GetData(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As String
		Dim tmpObjectData As New clsObjectData(DBConnect)
		tmpObjectData.LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key)
		Return tmpObjectData.Data
	End Function
	''' <summary>
	''' Data.ToString follows the current culture, so readers must parse it under the same culture.
	''' </summary>
	Public Overloads Shared Sub SetDataINT(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As Integer)
		SetData(DBConnect, ObjectType, ObjectID, Group, Key, Data.ToString)
	End Sub
	Public Overloads Shared Sub SetDataDBL(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As Double)
		SetData(DBConnect, ObjectType, ObjectID, Group, Key, Data.ToString)
	End Sub
	''' <summary>
	''' When the load succeeds, only Data changes and the key fields stay as loaded. On the insert
	''' path all four key fields must be set, because the record starts empty.
	''' </summary>
	Public Overloads Shared Sub SetData(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As String)
		Dim tmpObjectData As New clsObjectData(DBConnect)
		With tmpObjectData
			If .LoadByObjectTypeObjectIDGroupDataKeyData(CInt(ObjectType), ObjectID, Group, Key) = True Then
				.Data = Data
				.Update()
			Else
				.ObjectType = ObjectType
				.ObjectID = ObjectID
				.GroupData = Group
				.KeyData = Key
				.Data = Data
				.Insert()
			End If
		End With
	End Sub
#End Region

#Region " misk methods        "
#End Region

End Class
