' Scales an exercise's stored calorie figure to a body weight and multiplies it by a factor. The
' collection's factory ensures it builds objects of this type.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsExerciseCalories
    Inherits clsExerciseCaloriesDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    Public Function CaloriesCalc(ByVal Weight As Double, ByVal Factor As Integer) As Double
        ' Scales Calories linearly with Weight relative to 68, then multiplies by Factor. For
        ' example, Weight 34, Calories 200 and Factor 3 gives 0.5 * 200 * 3 = 300.
        Dim tmpReturn As Double = (Weight / 68) * Me.Calories * Factor
        Return tmpReturn
    End Function
End Class
Public Class clsExerciseCaloriesCOL
    Inherits clsExerciseCaloriesDBCOL
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    Public Overrides Function GetNewObject() As Direct.clsExerciseCaloriesDB
        Return New clsExerciseCalories(DBConnect)
    End Function
End Class
