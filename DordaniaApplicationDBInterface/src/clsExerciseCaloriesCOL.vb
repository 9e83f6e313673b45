' GetNewObject makes the base collection create clsExerciseCalories items, so each loaded entry
' has CaloriesCalc.
Imports Dordania.Application.DB.Direct

Public Class clsExerciseCaloriesCOL
  Inherits clsExerciseCaloriesDBCOL

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Overloads Overrides Function GetNewObject() As Direct.clsExerciseCaloriesDB
    Return New clsExerciseCalories(DBConnect)
  End Function
End Class
