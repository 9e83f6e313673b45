' Wraps clsFoodTypeAmountDB with only a constructor that forwards the connection.
Imports Dordania.Application.DB.Direct

Public Class clsFoodTypeAmount
  Inherits clsFoodTypeAmountDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

End Class
