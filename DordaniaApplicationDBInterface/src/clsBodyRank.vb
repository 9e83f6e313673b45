' Wraps clsBodyRankDB with only a constructor that passes the connection to the base.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global

Public Class clsBodyRank
  Inherits clsBodyRankDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

End Class
