''' <summary>
''' The unit's description and calibration constants, as FillUnitInfo decodes them from the unit's
''' memory: kVals(constant 0..9, calibration set 0..7).
''' </summary>
Public Class clsUnitInfo
    Public numConvs As Integer
    Public numSites As Integer
    Public prodName As String
    Public prodSN As String
    Public verFW As String
    Public verHW As String
    Public kVals(9, 7) As Double
End Class
