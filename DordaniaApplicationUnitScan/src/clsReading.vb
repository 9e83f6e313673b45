''' <summary>
''' Takes a reading of the subject with the unit: the scans the measurement type needs, their mean
''' counts, the optical densities log10(zero / sample) against the zero data, then CalcBF into
''' subjectData.sampleBF.
''' </summary>
Public Class clsReading

    Public Event eventDoEvents()
    Public Event ShowScanMessage(ByVal ScanNumber As Integer, ByVal MeasurementType As Global.Dordania.Global.Types.enmMeasurementType)
    Public Event HideScanMessage()

    Public subjectData As SUBJ_DATA_100
    Public UnitInfo As clsUnitInfo
    Public zeroData() As SUBJ_DATA_100
    ''' <summary>Set to False (the message's Cancel) to stop the scans.</summary>
    Public [Continue] As Boolean
    Private Unit As Rs232
    ' The athletic type of three scans (stored as 3, "Athletic 3"); every other type takes one.
    Private Const ThreeScanType As Integer = 3

    ''' <summary>False when the unit does not answer, a scan is cancelled or fails.</summary>
    Public Function Read(ByVal Port As Integer) As Boolean
        Dim Scans As Integer = 1
        Dim Scan As Integer
        Dim Raw As RAW_RDG
        Dim Sum As RAW_RDG
        [Continue] = True
        If subjectData.MeasurementType = ThreeScanType Then Scans = 3
        Try
            If InitCom(Unit, Port) = False Then Return False
            For Scan = 1 To Scans
                RaiseEvent ShowScanMessage(Scan, subjectData.MeasurementType)
                If GetScanData(Raw, Unit, AddressOf DoEvents, AddressOf DoContinue) = False Then Return False
                Sum.IRed1 += Raw.IRed1
                Sum.IRed2 += Raw.IRed2
            Next
            With subjectData
                .sampleADs.IRed1 = Sum.IRed1 / Scans
                .sampleADs.IRed2 = Sum.IRed2 / Scans
                .sampleODs.filter1 = log10(zeroData(0).sampleADs.IRed1 / .sampleADs.IRed1)
                .sampleODs.filter2 = log10(zeroData(0).sampleADs.IRed2 / .sampleADs.IRed2)
            End With
            CalcBF(subjectData, UnitInfo, True, zeroData)
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent HideScanMessage()
            If Unit IsNot Nothing Then Unit.Close()
        End Try
    End Function

    Private Sub DoEvents()
        RaiseEvent eventDoEvents()
    End Sub

    Private Function DoContinue() As Boolean
        Return [Continue]
    End Function

End Class
