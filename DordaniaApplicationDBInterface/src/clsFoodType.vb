' Wraps clsFoodTypeDB with only a constructor that forwards the connection.
Imports Dordania.Application.DB.Direct

Public Class clsFoodType
  Inherits clsFoodTypeDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub
End Class
