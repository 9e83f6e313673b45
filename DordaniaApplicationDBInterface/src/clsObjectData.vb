' Reads and writes one string value under a four-part key: object type, object ID, group number
' and key name. Each static helper builds a throwaway clsObjectData on the given connection and
' looks up the row by that key. It then returns the row's Data, or updates that row and inserts a
' new one when none exists. Integer and Double helpers convert to and from the stored text. The
' collection class makes its base produce clsObjectData elements and can delete all of them.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Public Class clsObjectData
    Inherits clsObjectDataDB
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
#End Region
#Region "Properties"

    ''' <summary>
    ''' Shadows the base ObjectType so callers read and write it as enmObjectDataType; the getter
    ''' casts whatever the base stores back to the enum.
    ''' </summary>
    Public Shadows Property ObjectType As enmObjectDataType
        Get
            Return CType(MyBase.ObjectType, enmObjectDataType)
        End Get
        Set(ByVal value As enmObjectDataType)
            MyBase.ObjectType = value
        End Set
    End Property

#End Region
#Region "Functions"
    Public Shared Function GetDataINT(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As Integer
        ' Converts the stored text with VB's CType, so "42" gives 42, and text that is not a whole
        ' number makes the conversion throw.
        Return CType(GetData(DBConnect, ObjectType, ObjectID, Group, Key), Integer)
    End Function
    ''' <summary>
    ''' Parses the text as a Double, so "2.5" gives 2.5.
    ''' </summary>
    Public Shared Function GetDataDBL(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As Double
        Return CType(GetData(DBConnect, ObjectType, ObjectID, Group, Key), Double)
    End Function
    Public Shared Function GetData(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As String
        Dim objObjectData As New clsObjectData(DBConnect)
        objObjectData.LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key)

        ' Returns Data after the lookup without checking whether a row was found.
        Return objObjectData.Data
    End Function

    Public Shared Sub SetDataINT(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As Integer)
        ' Integer and Double values are stored as their ToString text, which GetDataINT and
        ' GetDataDBL turn back into numbers.
        SetData(DBConnect, ObjectType, ObjectID, Group, Key, Data.ToString)
    End Sub
    Public Shared Sub SetDataDBL(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As Double)
        SetData(DBConnect, ObjectType, ObjectID, Group, Key, Data.ToString)
    End Sub

    Public Shared Sub SetData(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Data As String)
        Dim objObjectData As New clsObjectData(DBConnect)
        With objObjectData
            ' Upsert: a found row keeps its key and only Data changes; otherwise all four key
            ' fields and Data are set before Insert.
            If .LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key) = True Then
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
End Class

Public Class clsObjectDataCOL
    Inherits clsObjectDataDBCOL
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
#End Region
#Region "Properties"
    Public Shadows Property Item(ByVal Index As Integer) As clsObjectData
        Get
            Return CType(MyBase.Item(Index), clsObjectData)
        End Get
        Set(ByVal Value As clsObjectData)
            MyBase.Item(Index) = Value
        End Set
    End Property


#End Region
#Region "Functions"
    Public Sub DeleteAll()
        Dim objObjectData As clsObjectData
        For Each objObjectData In Me
            objObjectData.DeleteMe()
        Next objObjectData
    End Sub

    ''' <summary>
    ''' Overrides the base factory so new elements are clsObjectData, which is the type the shadowed
    ''' Item getter casts to.
    ''' </summary>
    Public Overrides Function GetNewObject() As clsObjectDataDB
        Return New clsObjectData(DBConnect)
    End Function
#End Region
End Class
