' Turns Update into an upsert keyed by MessageKey.
Imports Dordania.Application.DB.Direct
Public Class clsSystemMessage
    Inherits clsSystemMessageDB
#Region "Constructors"
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
#End Region
#Region "Properties"
#End Region
#Region "Functions"
    Public Overloads Sub Update()
        ' A separate instance does the lookup, so loading it doesn't overwrite this object's
        ' unsaved fields before they are written.
        Dim objSystemMessage As New clsSystemMessage(DBConnect)
        If objSystemMessage.LoadByMessageKey(Me.MessageKey) = True Then
            MyBase.Update()
        Else
            MyBase.Insert()
        End If
    End Sub
#End Region
End Class
