' Limits the age to a fixed range before running the inherited age lookup.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsFormula_BMR_E
    Inherits clsFormula_BMR_E_DB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    Public Overloads Function LoadByAge(ByVal valAge As Integer) As Boolean
        ' Ages are clamped to 3..75, so 80 loads the row for age 75 and 1 loads the row for age 3.
        ' The caller's variable is unchanged because it is passed ByVal.
        If valAge > 75 Then
            valAge = 75
        End If
        If valAge < 3 Then
            valAge = 3
        End If
        Return MyBase.LoadByAge(valAge)
    End Function
End Class
