''' <summary>
''' Prepares the unit for readings: opens the port and pings the unit, reads its unit info, then takes
''' the zero scan with the wand seated on its reference. The zero data keep that scan's counts and, for
''' each calibration set, the offset CalcBF's test mode gives for them.
''' </summary>
Public Class clsReset

    Public Event eventDoEvents()
    Public Event ShowResetMessage()
    Public Event HideResetMessage()

    Public UnitInfo As clsUnitInfo
    Public zeroData(5) As SUBJ_DATA_100
    Public LastError As enmResetError
    ''' <summary>Set to False (the message's Cancel) to stop the zero scan.</summary>
    Public [Continue] As Boolean
    Private Unit As Rs232

    ''' <summary>True when the unit answers the ping on Port. The port is closed again.</summary>
    Public Function InitOnly(ByVal Port As Integer) As Boolean
        InitOnly = InitCom(Unit, Port)
        If Unit IsNot Nothing Then Unit.Close()
    End Function

    Public Function Reset(ByVal Port As Integer) As Boolean
        Dim Zero As RAW_RDG
        Dim Index As Integer
        [Continue] = True
        Try
            If InitCom(Unit, Port) = False Then
                LastError = enmResetError.PingError
                Return False
            End If
            If GetUnitData(Unit, UnitInfo) = False Then
                LastError = enmResetError.UnitError
                Return False
            End If
            RaiseEvent ShowResetMessage()
            Try
                If GetScanData(Zero, Unit, AddressOf DoEvents, AddressOf DoContinue) = False Then
                    LastError = enmResetError.UserCanceled
                    Return False
                End If
            Finally
                RaiseEvent HideResetMessage()
            End Try
            ' No light comes back to the wand when it is not on its reference.
            If Zero.IRed1 <= 0 Or Zero.IRed2 <= 0 Then
                LastError = enmResetError.HandleNotSeated
                Return False
            End If
            For Index = 0 To 5
                zeroData(Index) = New SUBJ_DATA_100
                zeroData(Index).sampleADs = Zero
                ' The reference against itself has zero optical densities; CalcBF picks the set by age
                ' and type. No age or type picks set 1, which keeps a zero offset.
                Select Case Index
                    Case 1 : Continue For
                    Case 2 : zeroData(Index).Age = 15
                    Case 3 : zeroData(Index).Age = 8
                    Case 4 : zeroData(Index).MeasurementType = Global.Dordania.Global.Types.enmMeasurementType.Child_TBW
                    Case 5 : zeroData(Index).MeasurementType = Global.Dordania.Global.Types.enmMeasurementType.BCM
                End Select
                CalcBF(zeroData(Index), UnitInfo, False, Nothing)
            Next
            Return True
        Catch ex As TimeoutException
            LastError = enmResetError.UnitTimeout
            Return False
        Catch ex As Exception
            LastError = enmResetError.UnitError
            Return False
        Finally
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
