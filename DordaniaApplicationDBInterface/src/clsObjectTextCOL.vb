''' <summary>
''' Typed wrapper over the direct object-text collection. GetNewObject makes the base build
''' clsObjectText items on the collection's connection, Item casts them back, and DeleteAll calls
''' DeleteMe on each loaded item.
''' </summary>
Public Class clsObjectTextCOL
    Inherits DB.Direct.clsObjectTextDBCOL

    Public Sub New(ByRef tmpDBConnect As DB.Direct.clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Default Public Shadows Property Item(ByVal Index As Int32) As DB.Interface.clsObjectText
        Get
            Return DirectCast(MyBase.Item(Index), DB.Interface.clsObjectText)
        End Get
        Set(ByVal Value As DB.Interface.clsObjectText)
            MyBase.Item(Index) = Value
        End Set
    End Property

    Public Sub DeleteAll()
        For Each ObjectText As clsObjectText In Me
            ObjectText.DeleteMe()
        Next
    End Sub

    Public Overrides Function GetNewObject() As DB.Direct.clsObjectTextDB
        Return New clsObjectText(DBConnect)
    End Function

End Class
