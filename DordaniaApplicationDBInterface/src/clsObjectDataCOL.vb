''' <summary>
''' Typed wrapper over the direct object-data collection. GetNewObject makes the base build
''' clsObjectData items on the collection's connection, Item casts them back, and DeleteAll calls
''' DeleteMe on each loaded item in turn.
''' </summary>
Public Class clsObjectDataCOL
    Inherits DB.Direct.clsObjectDataDBCOL

    Public Sub New(ByRef tmpDBConnect As DB.Direct.clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Default Public Shadows Property Item(ByVal Index As Int32) As DB.Interface.clsObjectData
        Get
            Return DirectCast(MyBase.Item(Index), DB.Interface.clsObjectData)
        End Get
        Set(ByVal Value As DB.Interface.clsObjectData)
            MyBase.Item(Index) = Value
        End Set
    End Property

    Public Sub DeleteAll()

        For Each ObjectData As clsObjectData In Me
            ObjectData.DeleteMe()
        Next

    End Sub

    Public Overrides Function GetNewObject() As DB.Direct.clsObjectDataDB
        Return New clsObjectData(DBConnect)
    End Function

End Class
