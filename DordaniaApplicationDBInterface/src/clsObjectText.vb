' Stores longer text under the same four-part key as the object-data helpers, object type, object
' ID, group and key, but in the TextData field of its own record type. GetText loads a throwaway
' clsObjectText and returns its TextData. SetText updates the matching row or inserts a new one.
' The collection class makes its base produce clsObjectText elements and can delete them all.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Public Class clsObjectText
    Inherits clsObjectTextDB
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
#End Region
#Region "Properties"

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

    Public Shared Function GetText(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String) As String
        Dim objObjectText As New clsObjectText(DBConnect)
        objObjectText.LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key)

        ' TextData is returned whether or not the lookup found a row.
        Return objObjectText.TextData
    End Function

    Public Shared Sub SetText(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Integer, ByVal Group As Integer, ByVal Key As String, ByVal Text As String)
        Dim objObjectText As New clsObjectText(DBConnect)
        With objObjectText
            ' A found row keeps its key and only TextData changes; a missing one gets all four key
            ' fields set before Insert, so a second SetText with the same key updates that row
            ' instead of adding another.
            If .LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key) = True Then
                .TextData = Text
                .Update()
            Else
                .ObjectType = ObjectType
                .ObjectID = ObjectID
                .GroupData = Group
                .KeyData = Key
                .TextData = Text
                .Insert()
            End If
        End With
    End Sub
#End Region
End Class

Public Class clsObjectTextCOL
    Inherits clsObjectTextDBCOL
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
#End Region
#Region "Properties"
    Public Shadows Property Item(ByVal Index As Integer) As clsObjectText
        Get
            Return CType(MyBase.Item(Index), clsObjectText)
        End Get
        Set(ByVal Value As clsObjectText)
            MyBase.Item(Index) = Value
        End Set
    End Property


#End Region
#Region "Functions"
    Public Sub DeleteAll()
        Dim objObjectText As clsObjectText
        For Each objObjectText In Me
            objObjectText.DeleteMe()
        Next objObjectText
    End Sub

    ''' <summary>
    ''' Overrides the base factory so new elements are clsObjectText, matching the cast in the
    ''' shadowed Item getter.
    ''' </summary>
    Public Overrides Function GetNewObject() As clsObjectTextDB
        Return New clsObjectText(DBConnect)
    End Function
#End Region
End Class
