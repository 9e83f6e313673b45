' Loads the essential-body-fat row for one gender whose height band contains a given height. It
' builds a parameterized query and passes it to the inherited LoadBySQLQuery.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsBodyFatEssential
    Inherits clsBodyFatEssentialDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    Public Function LoadByGenderHeight(ByVal valGender As enmGender, ByVal Height As Integer) As Boolean
        Dim PrmCol As New clsOLEDBParamCOL()
        Dim SQL As String
        ' Both band bounds are inclusive, so a height equal to StartHeight or EndHeight still
        ' matches; the gender enum is sent as its Integer value.
        SQL = "Select * From tblBodyFatEssential Where StartHeight <= @Height And EndHeight >= @Height And Gender = @Gender"
        PrmCol.Add("@Height", OleDbType.Integer, Height, ParameterDirection.Input)
        PrmCol.Add("@Gender", OleDbType.Integer, CInt(valGender), ParameterDirection.Input)
        Return LoadBySQLQuery(SQL, PrmCol)
    End Function
End Class
