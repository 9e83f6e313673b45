' Loads the reserve body fat row for a gender and height; the default BodyFat property then picks
' one of that row's age-band columns for a given age.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global

Public Class clsBodyFatReserve
  Inherits clsBodyFatReserveDB

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public Function LoadByGenderHeight(ByVal valGender As Types.enmGender, ByVal Height As Integer) As Boolean
    Dim strSQL As String
    Dim PC As New clsOLEDBParamCOL

    strSQL = "Select * From tblBodyFatReserve Where StartHeight <= @Height And EndHeight >= @Height And Gender = @Gender"

    PC.Add("@Height", OleDb.OleDbType.Integer, Height, ParameterDirection.Input)
    PC.Add("@Gender", OleDb.OleDbType.Integer, CInt(valGender), ParameterDirection.Input)

    Return LoadBySQLQuery(strSQL, PC)
  End Function

  Default Public ReadOnly Property BodyFat(ByVal Age As Integer) As Double
    Get
      ' The bands are inclusive and cover every integer, so 30 or less reads Age0_30, 45 reads
      ' Age41_50, and 61 or more reads Age61_Over.
      Select Case Age
        Case Is <= 30
          Return Age0_30
        Case 31 To 40
          Return Age31_40
        Case 41 To 50
          Return Age41_50
        Case 51 To 60
          Return Age51_60
        Case Is >= 61
          Return Age61_Over

      End Select
    End Get
  End Property
End Class
