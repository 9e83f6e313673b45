' Loads the ideal weight row for a height and gender, then derives weights for the body frame held
' in Frame. Low and High turn the row's per-frame pound values into kilograms; W2 and W3 are those
' bounds, WE is their midpoint, and W1, W4 and W5 are fixed multiples of that midpoint. Frame must
' be set before any W property is read.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global

Public Class clsIdleWeight
  Inherits clsIdleWeightDB
  Public Frame As Types.enmBodyFrame

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Public ReadOnly Property W1() As Single
    Get
      ' Low 60 kg and high 70 kg give WE 65, so W1 is 42.25, W4 is 81.25 and W5 is 94.25.
      Return (W3 + W2) / 2 * 0.65
    End Get
  End Property

  Public ReadOnly Property W2() As Single
    Get
      Return Low(Frame)
    End Get
  End Property

  Public ReadOnly Property WE() As Single
    Get
      Return (W3 + W2) / 2
    End Get
  End Property

  Public ReadOnly Property W3() As Single
    Get
      Return High(Frame)
    End Get
  End Property

  Public ReadOnly Property W4() As Single
    Get
      Return (W3 + W2) / 2 * 1.25
    End Get
  End Property

  Public ReadOnly Property W5() As Single
    Get
      Return (W3 + W2) / 2 * 1.45
    End Get
  End Property

  Public Shared Function PoundsToKilograms(ByVal Pounds As Single) As Single
    Return Pounds * 0.45359237
  End Function

  ''' <summary>
  ''' For a Frame other than Small, Medium or Large, no case matches and the getter returns 0.
  ''' </summary>
  Default Public ReadOnly Property Low(ByVal Frame As Types.enmBodyFrame) As Single
    Get
      Select Case Frame
        Case Types.enmBodyFrame.Small
          Return PoundsToKilograms(SmallLow)
        Case Types.enmBodyFrame.Medium
          Return PoundsToKilograms(MediumLow)
        Case Types.enmBodyFrame.Large
          Return PoundsToKilograms(LargeLow)
      End Select
    End Get
  End Property

  Public ReadOnly Property High(ByVal Frame As Types.enmBodyFrame) As Single
    Get
      Select Case Frame
        Case Types.enmBodyFrame.Small
          Return PoundsToKilograms(SmallHigh)
        Case Types.enmBodyFrame.Medium
          Return PoundsToKilograms(MediumHigh)
        Case Types.enmBodyFrame.Large
          Return PoundsToKilograms(LargeHigh)
      End Select
    End Get
  End Property

  Public Overloads Function LoadByHeightGender(ByVal valHeight As Integer, ByVal valGender As Types.enmGender) As Boolean
    Dim PC As New clsOLEDBParamCOL
    Dim strSQL As String

    ' Top 1 keeps a single row when height bands overlap.
    strSQL = "Select Top 1 * From tblIdleWeight Where StartHeight <= @Height AND EndHeight >= @Height AND Gender = @Gender"

    PC.Add("@Height", OleDb.OleDbType.Integer, valHeight, ParameterDirection.Input)
    PC.Add("@Gender", OleDb.OleDbType.TinyInt, CInt(valGender), ParameterDirection.Input)

    Return LoadBySQLQuery(strSQL, PC)
  End Function

End Class
