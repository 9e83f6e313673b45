' Loads the formula row for an age after clamping the age to 3 to 75, so 80 loads the row for 75
' and 1 loads the row for 3.
Imports Dordania.Application.DB.Direct

Public Class clsFormula_BMR_E
  Inherits clsFormula_BMR_E_DB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Overloads Function LoadByAge(ByVal valAge As Integer) As Boolean
    If valAge > 75 Then valAge = 75
    If valAge < 3 Then valAge = 3

    Return MyBase.LoadByAge(valAge)
  End Function

End Class
