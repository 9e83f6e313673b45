' Computes exercise calories from a loaded row's Calories, scaled by weight relative to 68 and by
' a factor, so weight 136 with factor 2 gives four times Calories.
Imports Dordania.Application.DB.Direct

Public Class clsExerciseCalories
  Inherits clsExerciseCaloriesDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Function CaloriesCalc(ByVal Weight As Double, ByVal Factor As Integer) As Double
    Return Weight / 68 * Calories * Factor
  End Function
End Class
