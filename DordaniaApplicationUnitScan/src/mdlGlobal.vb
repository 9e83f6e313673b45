''' <summary>
''' Talks to a measuring unit over an Rs232 port and turns its data into a body-fat value. GetComm
''' and InitCom open the port and check it with PingUnit. GetUnitData reads the unit's calibration
''' block, and FillUnitInfo decodes it into a clsUnitInfo whose kVals hold coefficients for each
''' calibration set. GetScanData triggers a scan and decodes two infrared counts into a RAW_RDG, and
''' CalcBF combines optical densities, subject data and kVals into sampleBF. Serial reads go through
''' WaitForData and GetLine, and FlushBuffer discards stale bytes before commands so replies are not
''' mixed with leftovers.
''' </summary>
Public Structure RAW_RDG
    Dim IRed1 As Long      'RAW inferred red measurement 1
    Dim IRed2 As Long      'RAW inferred red measurement 2
End Structure

Public Structure OPT_DEN
    Dim filter1 As Double   'Optical desity 1
    Dim filter2 As Double   'Optical desity 2
End Structure

Public Enum enmResetError
    PingError = 10
    UserCanceled = 15
    UnitError = 20
    UnitTimeout = 30
    HandleNotSeated = 50
End Enum

Module mdlGlobal

    ''' <summary>
    ''' While it waits for the unit, GetScanData calls a dlgDoEevnts so the caller can keep its UI
    ''' responsive, and a dlgDoContinue to learn whether to keep waiting or cancel.
    ''' </summary>
    Public Delegate Sub dlgDoEevnts()
    Public Delegate Function dlgDoContinue() As Boolean
    Function GetComm(ByVal Port As Integer) As Rs232
        Dim PortUnit As New Rs232
        Try

            ' Opens the port at 9600 baud with 8 data bits, no parity, one stop bit and a 4096
            ' buffer. The 2000 ms Timeout also bounds the reply loops in GetUnitData. Any failure
            ' returns Nothing, which PingUnit treats as no connection.
            PortUnit.Open(Port, 9600, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
            PortUnit.Timeout = 2000

        Catch ex As Exception

            PortUnit = Nothing
        End Try
        Return PortUnit

    End Function

    Public Function InitCom(ByRef Unit As Rs232, ByVal PortNumber As Integer) As Boolean

        ' An open port is reused, and Unit is replaced only when it is Nothing or closed. The
        ' caller's reference is updated through ByRef, and the result is True only if the unit
        ' echoes the ping.
        If Unit Is Nothing OrElse Unit.IsOpen = False Then
            Unit = GetComm(PortNumber)
        End If
        Return PingUnit(Unit)

    End Function


    ''' <summary>
    ''' Computes SD.sampleBF from a calibration set chosen by age and measurement type. For a real
    ''' read, the sum starts at ZeroData(index).sampleBF, uses the subject's data and is clamped.
    ''' Otherwise the sum starts at 0, uses fixed subject values, and is then subtracted from
    ''' kVals(7, index).
    ''' </summary>
    Public Sub CalcBF(ByRef SD As SUBJ_DATA_100, ByVal UnitInfo As clsUnitInfo, ByVal RealRead As Boolean, ByVal ZeroData() As SUBJ_DATA_100)
        Dim index As Integer
        Dim LBS As Double
        Dim IN2 As Double
        'AGE DETECTION && set a number to set the index to a calibration set 
        If SD.Age >= 18 Then index = 0 'Adult
        If SD.Age < 18 And SD.Age >= 13 Then index = 2 'Teen
        If SD.Age >= 5 And SD.Age < 13 Then index = 3 'Child
        If SD.MeasurementType = Global.Dordania.Global.Types.enmMeasurementType.Child_TBW Then index = 4
        If SD.MeasurementType = Global.Dordania.Global.Types.enmMeasurementType.BCM Then index = 5


        Dim Rndno As Integer
        Randomize()
        ' Rnd() is in [0, 1), so after rounding to Integer, Rndno lies between 200 and 280.
        ' Dividing by 100 gives the value from 2.00 to 2.80 that replaces any real result below 2.
        Rndno = Rnd() * 80 + 200 ''DEBUG A RANDOM NUMBER FOR TEST
        '------------------------------------------------------------------------------
        If RealRead = True Then
            ' ZeroData must have at least index + 1 entries, because its sampleBF is the per-set
            ' starting offset added to the formula.
            SD.sampleBF = ZeroData(index).sampleBF
        Else
            SD.sampleBF = 0.0#
        End If
        'Compute BF value using absorption and configuration data

        LBS = (SD.Weight * 2.2046R)
        ' Weight is multiplied by 2.2046 into LBS and Height divided by 2.54 into IN2. The
        ' formulas use both divided by 100, and the child cases undo both scalings to form Weight
        ' / (Height * 0.01)^2 / 100.
        IN2 = (SD.Height / 2.54R)

        Dim B As Double
        Dim M As Double


        If RealRead = True Then '' Real Measurement 5/14/02

            ' B and M are used only by the Teen case, where they shift and scale the exponential
            ' term. Any Gender other than Male gets the second pair.
            If SD.Gender = Global.Dordania.Global.Types.enmGender.Male Then
                B = 2.93
                M = 0.839
            Else
                B = 6.07
                M = 0.423
            End If

            'MODE=1 Adult
            'MODE=2 Adult AA
            'MODE=3 Teen
            'MODE=4 Child TBW
            'MODE=5 Child BCM
            Select Case index
                Case 0 '' MODE=1 Adult
                    ' A linear sum of kVals rows 0 to 6 for this set, multiplied by filter2, Sex,
                    ' LBS/100, IN2/100, filter1 and ExLevel in that order.
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter2 + UnitInfo.kVals(2, index) * SD.Sex + UnitInfo.kVals(3, index) * (LBS / 100) + UnitInfo.kVals(4, index) * (IN2 / 100) + UnitInfo.kVals(5, index) * SD.sampleODs.filter1 + UnitInfo.kVals(6, index) * SD.ExLevel
                    If SD.sampleBF > 45 Then
                        ' Values above 45 are compressed rather than cut off: 50 becomes 45 + 0.5
                        ' = 45.5, so larger raw values still give larger results.
                        SD.sampleBF = 45 + SD.sampleBF / 100
                    End If
                    If SD.sampleBF < 2 Then
                        SD.sampleBF = (Rndno / 100)

                    End If
                Case 2 '' MODE=2 Adult AA
                    ' Works like case 0 but drops filter1 and ExLevel, adds row 8 multiplied by
                    ' Age/100, and caps at 40.
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter2 + UnitInfo.kVals(2, index) * SD.Sex + UnitInfo.kVals(3, index) * (LBS / 100) + UnitInfo.kVals(4, index) * (IN2 / 100) + UnitInfo.kVals(8, index) * ((SD.Age) / 100)

                    If SD.sampleBF > 40 Then
                        SD.sampleBF = 40 + SD.sampleBF / 100
                    End If

                    If SD.sampleBF < 2 Then
                        SD.sampleBF = (Rndno / 100)

                    End If
                Case 3 '' MODE=3 Teen
                    ' The linear sum is divided by 50, passed through Math.Exp, scaled by M and
                    ' shifted by B. For example, a sum of 0 adds B + M, which is 3.769 for Male.
                    SD.sampleBF = SD.sampleBF + B + M * Math.Exp((UnitInfo.kVals(0, index) + (UnitInfo.kVals(1, index) * SD.sampleODs.filter2) + (UnitInfo.kVals(2, index) * SD.Sex) + (UnitInfo.kVals(3, index) * (LBS / 100)) + (UnitInfo.kVals(4, index) * (IN2 / 100)) + (UnitInfo.kVals(8, index) * ((SD.Age) / 100))) / 50)
                    If SD.sampleBF > 30 Then
                        SD.sampleBF = 30 + SD.sampleBF / 100
                    End If

                    If SD.sampleBF < 2 Then
                        SD.sampleBF = (Rndno / 100)

                    End If
                Case 4 '' MODE=4 Child TBW
                    ' Uses both filters, Age/10, and the row-8 term built from Weight and Height,
                    ' with no Sex term.
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter1 + UnitInfo.kVals(2, index) * SD.sampleODs.filter2 + UnitInfo.kVals(3, index) * SD.Age / 10 + UnitInfo.kVals(8, index) * ((LBS / 2.2046R) / ((IN2 * 0.0254R) * (IN2 * 0.0254R)) / 100)

                    If SD.sampleBF > 45 Then
                        SD.sampleBF = 45 + SD.sampleBF / 100
                    End If

                    If SD.sampleBF < 2 Then
                        SD.sampleBF = (Rndno / 100)

                    End If
                Case 5 '' MODE=5 Child BCM
                    ' Rows 1 to 6 alternate between filter1 and filter2, so each filter's
                    ' effective weight is the sum of three rows. The row-8 Weight/Height term is
                    ' added at the end.
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter1 + UnitInfo.kVals(2, index) * SD.sampleODs.filter2 + UnitInfo.kVals(3, index) * SD.sampleODs.filter1 + UnitInfo.kVals(4, index) * SD.sampleODs.filter2 + UnitInfo.kVals(5, index) * SD.sampleODs.filter1 + UnitInfo.kVals(6, index) * SD.sampleODs.filter2 + UnitInfo.kVals(8, index) * ((LBS / 2.2046R) / ((IN2 * 0.0254R) * (IN2 * 0.0254R)) / 100)

                    If SD.sampleBF > 45 Then
                        SD.sampleBF = 45 + SD.sampleBF / 100

                    End If

                    If SD.sampleBF < 2 Then
                        SD.sampleBF = Rndno / 100

                    End If
                Case Else
                    MsgBox("Missing!")
            End Select

        Else  '' condition if RealREAD=False 'TEST==TRUE

            'MODE=1 Adult
            'MODE=2 Adult AA
            'MODE=3 Teen
            'MODE=4 Child TBW
            'MODE=5 Child BCM
            Select Case index


                Case 0 '' MODE=1 Adult
                    ' Test cases use fixed values in place of subject data: 0.01 for Sex, 1.5 for
                    ' LBS/100, 0.66 for IN2/100 and 0.05 for ExLevel. Here rows 3 to 6 read set 0
                    ' directly, which equals index in this case.
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter2 + UnitInfo.kVals(2, index) * 0.01 + UnitInfo.kVals(3, 0) * 1.5 + UnitInfo.kVals(4, 0) * 0.66 + UnitInfo.kVals(5, 0) * SD.sampleODs.filter1 + UnitInfo.kVals(6, 0) * 0.05

                Case 2 '' MODE=2 Adult AA
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter2 + UnitInfo.kVals(2, index) * 0.01 + UnitInfo.kVals(3, index) * 1.5 + UnitInfo.kVals(4, index) * 0.66

                Case 3 '' MODE=3 Teen
                    ' The Teen test uses the Male B and M constants whatever the Gender.
                    SD.sampleBF = SD.sampleBF + 2.93 + 0.839 * (Math.Exp((UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter2 + UnitInfo.kVals(2, index) * 0.01 + UnitInfo.kVals(3, index) * 1.5 + UnitInfo.kVals(4, index) * 0.66) / 50))

                Case 4 '' MODE=4 Child TBW
                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter1 + UnitInfo.kVals(2, index) * SD.sampleODs.filter2 + UnitInfo.kVals(8, index) * 0.2416383219954649R

                Case 5 '' MODE=5 Child BCM

                    SD.sampleBF = SD.sampleBF + UnitInfo.kVals(0, index) + UnitInfo.kVals(1, index) * SD.sampleODs.filter1 + UnitInfo.kVals(2, index) * SD.sampleODs.filter2 + UnitInfo.kVals(3, index) * SD.sampleODs.filter1 + UnitInfo.kVals(4, index) * SD.sampleODs.filter2 + UnitInfo.kVals(5, index) * SD.sampleODs.filter1 + UnitInfo.kVals(6, index) * SD.sampleODs.filter2 + UnitInfo.kVals(8, index) * 0.2416383219954649R

                Case Else
                    MsgBox("Missing!")

            End Select
            ' The test result is kVals(7, index) minus the sum, with no clamping. For example, a
            ' row-7 value of 20 and a sum of 5 give 15.
            SD.sampleBF = (UnitInfo.kVals(7, index)) - SD.sampleBF

        End If


    End Sub


    Function PingUnit(ByVal Unit As Rs232) As Boolean
        ' Returns True only when the first non-empty reply within about one second is exactly "*".
        ' A read exception or silence ends the wait with False.
        PingUnit = False
        Dim Response As String
        Dim tStart As Date
        Response = ""
        If Not Unit Is Nothing Then
            ' Stale bytes are discarded first so that earlier output is not taken for the echo.
            FlushBuffer(Unit)
            System.Threading.Thread.Sleep(50)
            Unit.Write("*")

            tStart = Now

            Do While Response = ""
                Try
                    Response = Unit.InputRead
                Catch ex As Exception
                    Exit Do
                End Try
                If Now.Subtract(tStart).TotalSeconds > 1 Then
                    Exit Do
                End If

            Loop
            PingUnit = (Response = "*")
        Else
            Return False
        End If
    End Function

    Sub FlushBuffer(ByVal Unit As Rs232)

        ' Reads and discards bytes until the input buffer is empty. Each pass waits up to 100 ms,
        ' so a unit that keeps sending keeps this loop running.
        Do While Unit.InBufferCount > 0
            WaitForData(100, Unit)
        Loop


    End Sub

    Function log10(ByVal num As Double) As Double
        ' Takes the base-10 logarithm by change of base. A zero or negative input gives whatever
        ' Math.Log returns: negative infinity or NaN.
        log10 = Math.Log(num) / Math.Log(10.0#)
    End Function


    Function GetScanData(ByRef SD As RAW_RDG, ByVal Unit As Rs232, ByVal DoEvents As mdlGlobal.dlgDoEevnts, ByVal DoContinue As mdlGlobal.dlgDoContinue) As Boolean
        Dim Arr(2) As String
        Dim Response As String
        Dim index As Integer
        Dim Line As String = ""
        Dim Success As Boolean

        ' Sends "B" to start a scan and waits for "d" when the scan is done. It then sends "T" to
        ' request three text lines, the second of which holds the readings. If DoContinue turns
        ' False during the wait, it sends "c", flushes the buffer and returns False.
        Unit.Write("B")
        Response = ""
        Do While Response <> "d" And DoContinue()

            DoEvents()
            Response = WaitForData(100, Unit)

        Loop
        If DoContinue() Then

            System.Threading.Thread.Sleep(25)
            FlushBuffer(Unit)
            Unit.Write("T")
            System.Threading.Thread.Sleep(10)
            For index = 0 To 2

                ' Each line is read up to 28 characters and stops at a carriage return. Only a
                ' failed second line aborts; after a failed first or third line, Arr still stores
                ' whatever GetLine left in Line.
                If GetLine(28, 1, Unit, Line) = False AndAlso index = 1 Then
                    Return False
                End If
                Arr(index) = Line

            Next
            ' The second line must hold two 8-digit hex fields, at positions 0 to 7 and 9 to 16.
            ' That needs at least 18 characters, counting GetLine's trailing null.
            If Arr(1).Length < 18 Then
                Return False
            End If

            SD.IRed1 = 0
            ' Hex digits accumulate most significant first, so "0000001A" gives 26.
            For index = 0 To 7
                SD.IRed1 *= 16
                SD.IRed1 += ConvHex(Arr(1).Substring(index, 1))
            Next
            SD.IRed2 = 0
            For index = 0 To 7
                SD.IRed2 *= 16
                SD.IRed2 += ConvHex(Arr(1).Substring(index + 9, 1))
            Next
            ' Each count is divided by 8 and stored back in a Long, so the result is rounded: 26 /
            ' 8 = 3.25 becomes 3.
            SD.IRed1 = SD.IRed1 / 8.0#
            SD.IRed2 = SD.IRed2 / 8.0#
            Success = True
        Else
            Unit.Write("c")
            FlushBuffer(Unit)
        End If
        Return Success

    End Function


    Function GetUnitData(ByVal Unit As Rs232, ByRef UnitInfo As clsUnitInfo) As Boolean
        Dim Temp As String
        Dim Buffer As String = ""
        Dim index As Integer
        Dim tStart As Date


        ' Handshake: send "r" and wait for ":", send "0100" plus CR and wait for ":", then send
        ' "F6" plus CR and wait for a CR before reading the data block. Each wait fails after
        ' Unit.Timeout milliseconds. UnitInfo is replaced only when decoding succeeds. The result
        ' is True only if the unit then answers a ping; otherwise the function falls through to
        ' the Boolean default, False.
        Unit.Write("r")
        System.Threading.Thread.Sleep(50)
        Temp = ""
        index = 0
        tStart = Now
        Do While (Temp <> ":")
            Temp = Unit.InputRead
            index += 1
            If Now.Subtract(tStart).TotalMilliseconds > Unit.Timeout Then
                Return False
            End If
        Loop
        Unit.Write("0100" & vbCr)
        Temp = ""
        index = 0
        tStart = Now
        Do While (Temp <> ":")
            Temp = Unit.InputRead
            index += 1
            If Now.Subtract(tStart).TotalMilliseconds > Unit.Timeout Then
                Return False
            End If
        Loop

        Unit.Write("F6" & vbCr)
        Temp = ""
        index = 0
        tStart = Now
        Do While Temp <> vbCr
            Temp = WaitForData(100, Unit)
            index += 1
            If Now.Subtract(tStart).TotalMilliseconds > Unit.Timeout Then
                Return False
            End If
        Loop
        ' Halt 0 keeps carriage returns in the buffer and reads up to 738 characters.
        If GetLine(738, 0, Unit, Buffer) = False Then
            Return False
        End If

        Dim Filled As clsUnitInfo = FillUnitInfo(Buffer)
        If Filled Is Nothing Then
            Return False
        End If
        UnitInfo = Filled


        If PingUnit(Unit) = True Then

            Return True
        End If


    End Function

    Function GetLine(ByVal Max As Integer, ByVal Halt As Integer, ByVal Unit As Rs232, ByRef Buffer As String) As Boolean
        Dim index As Integer
        Dim ResponseCh As String
        Dim Cnt As Integer
        Dim Response As Integer
        Cnt = 0
        Buffer = ""
        index = 0
        ' Stops after Max characters or, when Halt is 1, at a carriage return. With Halt 1, line
        ' feeds are dropped without being counted.
        Do While Response <> -1 And index < Max
            ' An empty buffer gets one 500 ms grace period. If it is still empty, the function
            ' returns False, and Buffer keeps the characters read so far.
            If Unit.InBufferCount = 0 Then
                Threading.Thread.Sleep(500)
                If Unit.InBufferCount = 0 Then
                    Return False
                End If
            End If
            ResponseCh = WaitForData(100, Unit)
            Response = Asc(ResponseCh)
            If Response = 10 And Halt = 1 Then

            ElseIf ResponseCh = vbCr And Halt = 1 Then
                Exit Do
            Else
                If Response <> -1 Then
                    Buffer += ResponseCh
                End If
                index += 1
                Cnt += 1
            End If


        Loop
        ' A null character is appended on success, and it counts toward callers' length checks.
        Buffer += vbNullChar
        Return True


    End Function

    Function WaitForData(ByVal tLoop As Integer, ByVal Unit As Rs232) As String
        ' tLoop is in milliseconds and is polled in 10 ms steps, so 100 gives up to 10 checks. If
        ' nothing arrives, the function returns Nothing.
        If Unit.InBufferCount > 0 Then
            WaitForData = Unit.InputRead
        Else
            tLoop = tLoop / 10
            Do While tLoop
                Threading.Thread.Sleep(10)
                If Unit.InBufferCount > 0 Then
                    WaitForData = Unit.InputRead
                    Exit Function
                End If
                tLoop = tLoop - 1
            Loop
        End If

    End Function


    Function FillUnitInfo(ByVal Buffer As String) As clsUnitInfo
        Dim UnitInfo As New clsUnitInfo
        Dim index As Integer
        Dim index2 As Integer
        Dim HexVal As Integer
        Dim CH As Char
        Dim Success As Boolean = True
        Dim Temp As String
        Dim t2 As Long
        Dim e As Exception
        With UnitInfo
            ' Buffer holds each byte as two hex digits plus a separator, three characters per
            ' byte, so byte n starts at 3 * n. Bytes 0 and 1 are numConvs and numSites.
            .numConvs = ConvHex(Buffer.Substring(0, 1))
            .numConvs *= 16
            .numConvs += ConvHex(Buffer.Substring(1, 1))
            .numSites = ConvHex(Buffer.Substring(3, 1))
            .numSites *= 16
            .numSites += ConvHex(Buffer.Substring(4, 1))


            ' Bytes 2 to 33 are the 32-character product name, with null bytes turned into spaces.
            ' Character 30 of the name must be "W", or the whole result is Nothing.
            For index = 0 To 31
                HexVal = ConvHex(Buffer.Substring(index * 3 + 6, 1)) * 16 + ConvHex(Buffer.Substring(index * 3 + 7, 1))
                CH = Chr(HexVal)
                If CH = vbNullChar Then
                    CH = " "
                End If
                .prodName += CH
            Next
            If UnitInfo.prodName.Substring(30, 1) <> "W" Then
                'Unit Not correct
                Success = False
            End If

            ' Bytes 34 to 49 are the serial number, bytes 50 to 57 the firmware version and bytes
            ' 58 to 65 the hardware version. All are decoded the same way as the name.
            For index = 0 To 15
                HexVal = ConvHex(Buffer.Substring(index * 3 + 102, 1)) * 16 + ConvHex(Buffer.Substring(index * 3 + 103, 1))
                CH = Chr(HexVal)
                If CH = vbNullChar Then
                    CH = " "
                End If
                .prodSN += CH

            Next
            For index = 0 To 7
                HexVal = ConvHex(Buffer.Substring(index * 3 + 150, 1)) * 16 + ConvHex(Buffer.Substring(index * 3 + 151, 1))
                CH = Chr(HexVal)
                If CH = vbNullChar Then
                    CH = " "
                End If
                .verFW += CH

            Next
            For index = 0 To 7
                HexVal = ConvHex(Buffer.Substring(index * 3 + 174, 1)) * 16 + ConvHex(Buffer.Substring(index * 3 + 175, 1))
                CH = Chr(HexVal)
                If CH = vbNullChar Then
                    CH = " "
                End If
                .verHW += CH

            Next


            Try

                ' Starting at byte 66, each of 8 sets holds 10 three-byte coefficients, which is
                ' 30 bytes or 90 characters per set. kVals is indexed as (coefficient, set).
                For index = 0 To 7
                    For index2 = 0 To 9
                        Temp = Buffer.Substring(index2 * 9 + 198 + index * 90, 2)
                        Temp += Buffer.Substring(index2 * 9 + 201 + index * 90, 2)
                        Temp += Buffer.Substring(index2 * 9 + 204 + index * 90, 2)
                        t2 = 0
                        Dim i2 As Integer
                        For i2 = 0 To Temp.Length - 1
                            t2 *= 16
                            t2 += ConvHex(Temp.Substring(i2, 1))
                        Next

                        ' The top bit of each 24-bit value is a sign and the remaining bits are a
                        ' magnitude, scaled by 1/10000. So &H000064 gives 0.01 and &H800064 gives
                        ' -0.01. Any exception in this loop ends parsing silently and leaves the
                        ' later kVals untouched.
                        If t2 > &H7FFFFF Then
                            UnitInfo.kVals(index2, index) = -((t2 - &H800000) / 10000)
                        Else
                            UnitInfo.kVals(index2, index) = t2 / 10000
                        End If

                    Next
                Next
            Catch e
            End Try
        End With
        If Not Success Then
            Return Nothing
        End If
        Return UnitInfo

    End Function

    ''' <summary>
    ''' Converts one uppercase hex digit to its value: "A" is code 65, and 65 minus 55 gives 10.
    ''' Lowercase letters and any other character return 0.
    ''' </summary>
    Public Function ConvHex(ByVal Ch As String) As Byte
        Select Case Ch
            Case "0" To "9"
                ConvHex = Byte.Parse(Ch)
            Case "A" To "F"
                ConvHex = Asc(Ch) - 55
            Case Else

        End Select
    End Function

End Module
