' Shared helpers read and write one text value addressed by object type, object ID, group and key.
' GetText loads the matching record into a fresh instance and returns its TextData. SetText loads
' the same way, then either updates the found record's text or fills all four key fields and the
' text and inserts a new record.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class clsObjectText
    Inherits DB.Direct.clsObjectTextDB

    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub


    Public Shadows Property ObjectType() As enmObjectDataType
        Get
            Return MyBase.ObjectType
        End Get
        Set(ByVal value As enmObjectDataType)
            MyBase.ObjectType = value
        End Set
    End Property

    Public Overloads Shared Function GetText(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Int32, ByVal Group As Int32, ByVal Key As String) As String
        Dim ObjectText As clsObjectText

        ObjectText = New clsObjectText(DBConnect)

        ' The load result is ignored, so with no matching record the caller gets whatever TextData
        ' a fresh instance holds.
        ObjectText.LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key)

        Return ObjectText.TextData

    End Function

    Public Overloads Shared Sub SetText(ByVal DBConnect As clsDBConnect, ByVal ObjectType As enmObjectDataType, ByVal ObjectID As Int32, ByVal Group As Int32, ByVal Key As String, ByVal Text As String)
        Dim ObjectText As clsObjectText

        ObjectText = New clsObjectText(DBConnect)

        With ObjectText
            If .LoadByObjectTypeObjectIDGroupDataKeyData(ObjectType, ObjectID, Group, Key) Then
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

End Class
