' Exposes the base text record's BodyFatStatus and WeightStatus as typed enums, and loads a record
' by that pair of statuses. The load turns both enums into Integer with CInt before it calls the
' base loader, and it returns that loader's Boolean.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global

Public Class clsDynamicText
  Inherits clsDynamicTextDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Overloads Property BodyFatStatus() As Types.enmDynamicTextBodyFat
    Get
      Return MyBase.BodyFatStatus
    End Get
    Set(ByVal Value As Types.enmDynamicTextBodyFat)
      MyBase.BodyFatStatus = Value
    End Set
  End Property

  Public Overloads Property WeightStatus() As Types.enmDynamicTextWeight
    Get
      Return MyBase.WeightStatus
    End Get
    Set(ByVal Value As Types.enmDynamicTextWeight)
      MyBase.WeightStatus = Value
    End Set
  End Property

  Public Overloads Function LoadByBodyFatStatusWeightStatus(ByVal valBodyFatStatus As Types.enmDynamicTextBodyFat, ByVal valWeightStatus As Types.enmDynamicTextWeight) As Boolean
    Return MyBase.LoadByBodyFatStatusWeightStatus(CInt(valBodyFatStatus), CInt(valWeightStatus))
  End Function

End Class
