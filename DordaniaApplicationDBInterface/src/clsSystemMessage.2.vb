''' <summary>
''' Update becomes an upsert: a separate instance probes for a record with this MessageKey, then the
''' base Update runs if one exists, otherwise the base Insert.
''' </summary>
Public Class clsSystemMessage
    Inherits DB.Direct.clsSystemMessageDB


    Public Sub New(ByRef tmpDBConnect As DB.Direct.clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Public Shadows Sub Update()

        Dim SystemMessage As clsSystemMessage

        SystemMessage = New clsSystemMessage(DBConnect)

        If SystemMessage.LoadByMessageKey(MessageKey) Then
            MyBase.Update()
        Else
            MyBase.Insert()
        End If

    End Sub

End Class
