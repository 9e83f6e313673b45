' Loads the essential body fat row for a gender and height through the inherited LoadBySQLQuery
' and passes its Boolean result straight back to the caller.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class clsBodyFatEssential
  Inherits clsBodyFatEssentialDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Function LoadByGenderHeight(ByVal valGender As enmGender, ByVal Height As Integer) As Boolean
    Dim strSQL As String
    Dim PC As New clsOLEDBParamCOL

    ' A row matches when Height lies inside its inclusive StartHeight to EndHeight band, so 175
    ' matches a 170 to 179 row.
    strSQL = "Select * From tblBodyFatEssential Where StartHeight <= @Height And EndHeight >= @Height And Gender = @Gender"

    PC.Add("@Height", OleDb.OleDbType.Integer, Height, ParameterDirection.Input)
    PC.Add("@Gender", OleDb.OleDbType.Integer, CInt(valGender), ParameterDirection.Input)

    Return LoadBySQLQuery(strSQL, PC)
  End Function

End Class
