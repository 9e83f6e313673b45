''' <summary>
''' Holds one subject's readings, optical densities and body measures, plus sampleBF, which CalcBF
''' writes. Sex maps Gender to a formula term: 0.01 for Male, -0.01 for Female, and otherwise the
''' Double default of 0.
''' </summary>
Public Class SUBJ_DATA_100
    Public sampleADs As RAW_RDG    ' - RAW_RDG
    Public sampleODs As OPT_DEN    ' - OPT_DEN
    Public sampleBF As Double
    Public MeasurementType As Global.Dordania.Global.Types.enmMeasurementType
    Public Age As Integer
    Public Weight As Double
    Public Height As Double
    Public ExLevel As Double
    Public Gender As Global.Dordania.Global.Types.enmGender

    ReadOnly Property Sex() As Double
        Get
            If Gender = Global.Dordania.Global.Types.enmGender.Male Then
                Sex = 0.01
            ElseIf Gender = Global.Dordania.Global.Types.enmGender.Female Then
                Sex = -0.01
            End If
        End Get

    End Property



End Class
