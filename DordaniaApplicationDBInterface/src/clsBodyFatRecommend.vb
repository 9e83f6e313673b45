' Loads the recommended body fat row for an age and gender, and derives FE from that row's S1 and
' S2 values.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class clsBodyFatRecommend
  Inherits clsBodyFatRecommendDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public ReadOnly Property FE() As Double
    Get
      ' FE is half the gap between S2 and S1, so S1 = 10 and S2 = 20 give 5.
      Return (S2 - S1) / 2
    End Get
  End Property

  Public Function LoadByAgeGender(ByVal Age As Integer, ByVal valGender As enmGender) As Boolean
    Dim strSQL As String
    Dim PC As New clsOLEDBParamCOL

    strSQL = "Select * From tblBodyFatRecommend Where @Age>=AgeStart And @Age<=AgeEnd And Gender = @Gender"

    PC.Add("@Age", OleDb.OleDbType.Integer, Age, ParameterDirection.Input)
    PC.Add("@Gender", OleDb.OleDbType.Integer, CInt(valGender), ParameterDirection.Input)

    Return LoadBySQLQuery(strSQL, PC)
  End Function

End Class
