''' <summary>
''' Drives a form that measures weight on a scale at Port1 and fat, blood pressure and pulse on a
''' cuff at Port2. Both devices share the one Rs232 object, which SetPort closes and reopens
''' whenever it switches between them. On first activation both devices are probed. After that,
''' Button1's caption acts as a state machine: read the weight, poll it through Timer1 until the
''' user accepts it, then run a blocking cuff measurement. CuffMeasure keeps the cuff's reply from
''' "OEM" onward in CuffOutput, the CuffGet functions parse numbered fields of it, and the caller
''' reads the public x fields once btnMeasure closes the form with OK.
''' </summary>
Public Class MultiNurseMsr

    Private Text2Send As String
    Private GotReady As Boolean = False
    Private WaitForReady As Integer = 10
    Private FirstRun As Boolean = True

    ''' <summary>
    ''' xHeight, xWeight, xAge and xGender are inputs to xCuffMeasure, and xGender is expected as 1
    ''' or 2 because one is subtracted from it. xFat, xSystolic, xDiastolic and xPulse hold the
    ''' results, and xAthlet scales the fat value in CuffGetFat.
    ''' </summary>
    Public xWeight, xFat, xSystolic, xDiastolic, xPulse, xHeight, xAge, xGender As Double, xAthlet As Boolean
    ''' <summary>
    ''' The four biases are read from the registry through GetSetting when the form is constructed,
    ''' default to 0, and are added to every value the matching CuffGet function returns.
    ''' </summary>
    Public BIAS_FAT As Double = GetSetting("Nurse", "Config", "BIAS_FAT", 0)
    Public BIAS_SYS As Double = GetSetting("Nurse", "Config", "BIAS_SYS", 0)
    Public BIAS_DIA As Double = GetSetting("Nurse", "Config", "BIAS_DIA", 0)
    Public BIAS_PUL As Double = GetSetting("Nurse", "Config", "BIAS_PUL", 0)
    ''' <summary>
    ''' RunOnce is cleared only when both device probes in the Activated handler pass, so a failed
    ''' probe is retried on the next activation.
    ''' </summary>
    Private RunOnce As Boolean = True


    Public Enum CuffReply
        BUSY = -2
        NOT_CONNECTED = -1
        OK = 0
        TIME_OUT = 1
        PORT_NO_SERIAL = 2
        PORT_ERROR = 3
        MEASURE_ABORT = 4
        MEASURE_BAD_DATA = 5
        MEASURE_OVERSIZE = 6
        MEASURE_FAIL_TM = 7
        MEASURE_FAIL_BP = 8
        MEASURE_ERRCODE = 9
        MEASURE_NO_FAT = 99
        ZERO_FAIL_DARK = 10
        ZERO_FAIL_LIGHT = 11
    End Enum

    Public Enum CuffGenders
        MALE = 0
        FEMALE = 1
    End Enum

    Private s As Boolean = True
    Private rs As New Rs232
    Private LogText As String
    Private Port1 As Integer = GetSetting("BioFat", "MultiNurse", "Port1", "0")
    Private Port2 As Integer = GetSetting("BioFat", "MultiNurse", "Port2", "0")
    Private CuffOutput As String
    Private CuffMeasuring As Boolean = False

    ''' <summary>
    ''' Maps only the codes -2 through 9 to names; any other value, including 10, 11 and 99, gives
    ''' "UNKNOWN".
    ''' </summary>
    Public Function CuffReplyName(Reply As Integer) As String
        Select Case Reply
            Case -2
                Return "BUSY"
            Case -1
                Return "NOT_CONNECTED"
            Case 0
                Return "OK"
            Case 1
                Return "TIME_OUT"
            Case 2
                Return "PORT_NO_SERIAL"
            Case 3
                Return "PORT_ERROR"
            Case 4
                Return "MEASURE_ABORT"
            Case 5
                Return "MEASURE_BAD_DATA"
            Case 6
                Return "MEASURE_OVERSIZE"
            Case 7
                Return "MEASURE_FAIL_TM"
            Case 8
                Return "MEASURE_FAIL_BP"
            Case 9
                Return "MEASURE_ERRCODE"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' Closes the shared port before reconfiguring it, so any earlier device connection is dropped;
    ''' an unavailable port number or an error on open returns False.
    ''' </summary>
    Private Function SetPort(Optional ByVal PortNum As Integer = 1,
                             Optional ByVal Baud As Integer = 9600,
                             Optional ByVal DataBits As Integer = 8,
                             Optional ByVal StopBits As Rs232.DataStopBit = Rs232.DataStopBit.StopBit_1,
                             Optional ByVal Parity As Rs232.DataParity = Rs232.DataParity.Parity_None) As Boolean
        rs.Close()
        With rs
            .Port = PortNum
            .BaudRate = Baud
            .DataBit = DataBits
            .StopBit = StopBits
            .Parity = Parity
            ' This 500 ms timeout governs how long each rs.Read call in ReadAll can wait.
            .Timeout = 500
        End With
        If Not Rs232.IsPortAvailable(PortNum) Then
            Return False
        End If
        On Error GoTo L0
        rs.Close()
        rs.Open()
        Return True
L0:
        Return False
    End Function

    ''' <summary>
    ''' Left-pads with zeros, so Hex(5) = "5" becomes "05"; a string already at or beyond the width
    ''' is returned unchanged.
    ''' </summary>
    Private Function Fill(ByVal st As String, ByVal Places As Integer) As String
        If Len(st) >= Places Then Return st
        Return Replace(Space(Places - Len(st)), " ", "0") & st
    End Function

    Private Function OpenPort() As Boolean
        On Error GoTo L0
        rs.Open()
        rs.Dtr = True
        rs.Rts = True
        Return True
L0:
        Return False
    End Function

    Private Function ClosePort() As Boolean
        On Error GoTo L0
        rs.Close()
        Return True
L0:
        Return False
    End Function

    Private Function getValue(ByVal cmbText As String) As Integer
        If Len(cmbText) < 5 Then
            getValue = 0
        Else
            getValue = "0" & Mid(cmbText, 5)
        End If
    End Function


    ''' <summary>
    ''' Reads one byte at a time until rs.Read(1) returns -1, returning early once more than 200
    ''' characters have gathered; an error returns whatever was read so far.
    ''' </summary>
    Private Function ReadAll() As String
        On Error GoTo L0
        Dim ret
        ret = ""
        While rs.Read(1) <> -1
            ret = ret & Chr(rs.InputStream(0))
            If Len(ret) > 200 Then
                Return (ret)
            End If
        End While
L0:
        Return (ret)
    End Function

    ''' <summary>
    ''' Sends a backslash and two carriage returns to the open device, with two busy loops of 100000
    ''' DoEvents calls between the writes as delays.
    ''' </summary>
    Private Sub Clear13()
        rs.Write("\" & vbCr)
        Dim i As Double
        For i = 1 To 100000
            Application.DoEvents()
        Next
        rs.Write(vbCr)
        For i = 1 To 100000
            Application.DoEvents()
        Next
        rs.Write(vbCr)
    End Sub

    ''' <summary>
    ''' Probes the scale by sending "W" and passes only if the reply contains "W" anywhere.
    ''' </summary>
    Private Function Test_Port1() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Not SetPort(Port1) Then
        Else
            rs.ClearInputBuffer()
            Clear13()
            rs.Write("W")
            If (InStr(ReadAll(), "W") > 0) Then
                Me.Cursor = Cursors.Default
                Return (True)
            End If
        End If
        Me.Cursor = Cursors.Default
        Return (False)
    End Function


    ''' <summary>
    ''' Returns the weight on success and also enables Timer1, whose Tick handler calls this
    ''' function again, so the weight keeps being polled. For example, a reply of "W\rW070.5" is cut
    ''' after the last "W" to "070.5" and returns 70.5.
    ''' </summary>
    Private Function GetWeight() As Double
        If Not SetPort(Port1) Then
        Else
            rs.ClearInputBuffer()
            Clear13()
            rs.Write("W")
            Dim ret As String = ReadAll()
            If (InStr(ret, "W") > 0) Then
                Dim index As Integer = InStrRev(ret, "W")
                ' The five characters after the last "W" are converted to Double. Empty or
                ' non-numeric text returns 0 and counts as a failed read.
                ret = Mid(ret, index + 1)
                If Not IsNumeric(Mid(ret, 1, 5)) Then Return (0)
                Timer1.Enabled = True
                Return (Mid(ret, 1, 5))
            End If
        End If
        Return (0)
    End Function


    ''' <summary>
    ''' Probes the cuff by sending "S" and a carriage return; "READY" must appear after the first
    ''' character of the reply, so a reply that begins with it fails.
    ''' </summary>
    Private Function Test_Port2() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        If Not SetPort(Port2) Then
        Else
            rs.ClearInputBuffer()
            rs.Write("S" & vbCr)

            If (InStr(ReadAll(), "READY") > 1) Then
                Me.Cursor = Cursors.Default
                Return (True)
            End If
        End If
        Me.Cursor = Cursors.Default
        Return (False)
    End Function


    ''' <summary>
    ''' Maps xGender 1 to MALE (0) and 2 to FEMALE (1); xHeight and xAge are converted to Integer on
    ''' the call.
    ''' </summary>
    Private Function xCuffMeasure() As CuffReply
        If Not SetPort(Port2) Then
            Return (CuffReply.PORT_ERROR)
        Else
            rs.ClearInputBuffer()
            Clear13()
            Return (CuffMeasure(xHeight, xWeight, xGender - 1, xAge))
        End If
    End Function


    Public Function CuffMeasure(ByVal mHeight As Integer, ByVal mWeight As Double, ByVal mGender As CuffGenders, ByVal mAge As Integer) As CuffReply
        ' RUN CUFF MEASSURE ==============================================================
        Dim CuffSaid As String = ""
        CuffOutput = ""
        CuffMeasuring = True
        ' Each field is sent as zero-padded hex, with the weight in tenths; for example, 170 cm,
        ' 70.0 kg and age 40 give "AA", "02BC" and "28".
        Dim re As String = Fill(Hex(mHeight), 2)
        Dim we As String = Fill(Hex(CLng(mWeight * 10)), 4)
        Dim ag As String = Fill(Hex(mAge), 2)
        Dim ge As String = Fill(Hex(mGender), 2)
        ' Calculate and send CRC
        Dim SUM As Integer = mHeight + mAge + mGender + 2
        SUM = SUM + ((mWeight * 10) And &HFF00) / 256
        SUM = SUM + ((mWeight * 10) And &HFF)
        Dim CRC As Integer = -SUM
        CRC = CRC And 255
        Dim mcrc As String = Fill(Hex(CRC), 2)
        rs.Write("M0001" & re & we & ag & "00" & ge & "01" & mcrc & vbCrLf)
        ' Wait for m message - correct CRC received. From now on we wait for d message
        ' A minute with nothing heard from the cuff (silent, unplugged or its port closed) is a time-out.
        Dim Heard As String, LastHeard As Date = Now
        ' Runs on the UI thread. DoEvents at the end of each pass lets Button1 be clicked again
        ' while a measurement is running, and that is how the cancel caption clears CuffMeasuring.
        While (True)
            Heard = ReadAll
            If Heard <> "" Then LastHeard = Now
            If Now > LastHeard.AddMinutes(1) Then Return (CuffReply.TIME_OUT)
            CuffSaid = CuffSaid & Heard
            ' Check error responses
            If InStr(CuffSaid, "ABORT") Then Return (CuffReply.MEASURE_ABORT)
            If InStr(CuffSaid, "BAD_DATA") Then Return (CuffReply.MEASURE_BAD_DATA)
            If InStr(CuffSaid, "OVERSIZE") Then Return (CuffReply.MEASURE_OVERSIZE)
            If InStr(CuffSaid, "FAIL_TM") Then Return (CuffReply.MEASURE_FAIL_TM)
            If InStr(CuffSaid, "FAIL_BP") Then Return (CuffReply.MEASURE_FAIL_BP)

            If InStr(CuffSaid, "ERRCODE = 01") Then
            End If
            If InStr(CuffSaid, "MEASERR = 81") Then Return (CuffReply.MEASURE_OVERSIZE)

            ' Check final response
            If (InStr(CuffSaid, "d-")) Then If InStrRev(CuffSaid, vbCr) > InStrRev(CuffSaid, "d-") Then Exit While

            ' Clear buffer when new command received back
            If (InStr(CuffSaid, "m-START")) Then CuffSaid = ""
            ' Cuff auto responds to data. We shall give permission to accept it ONCE.
            If CuffMeasuring = False Then
                rs.Write("A" & vbCrLf)
                CuffMeasuring = True
            End If
            Application.DoEvents()
        End While
        ' We arrive here when we get the last message from the cuff

        Dim TextAll As String
        TextAll = CuffSaid
        ' Clear unread data from buffer
        CuffSaid = ReadAll()
        ' Drains anything the cuff sends after the final line, so that the port buffer is empty
        ' and the whole tail is kept in TextAll.
        While (CuffSaid <> "")
            Application.DoEvents()
            CuffSaid = ReadAll()
            TextAll = TextAll + CuffSaid
        End While
        CuffOutput = Mid(TextAll, InStr(TextAll, "OEM"))
        ' A fat reading of 3.5 or less counts as no fat. CuffOutput is emptied so that every
        ' getter returns only its bias.
        If (CuffGetFat() <= 3.5) Then CuffOutput = "" : Return CuffReply.MEASURE_NO_FAT
        Return CuffReply.OK
    End Function

    Public Function CuffGetSystolic() As Double
        ' GetOutputValue returns a Double, so prefixing "0" produces text such as "0120", which
        ' converts back to 120 before the bias is added.
        Return ("0" & GetOutputValue(8)) + BIAS_SYS
    End Function
    Public Function CuffGetSystolicRest() As Double
        Return ("0" & GetOutputValue(10)) + BIAS_SYS
    End Function

    Public Function CuffGetDiastolic() As Double
        Return ("0" & GetOutputValue(12)) + BIAS_DIA
    End Function
    Public Function CuffGetDiastolicRest() As Double
        Return ("0" & GetOutputValue(14)) + BIAS_DIA
    End Function
    Public Function CuffGetPulse() As Double
        Return ("0" & GetOutputValue(16)) + BIAS_PUL
    End Function

    Public Function CuffGetPulseRest() As Double
        Return ("0" & GetOutputValue(18)) + BIAS_PUL
    End Function

    ''' <summary>
    ''' Field 20 holds fat in tenths of a percent. For example, 253 gives 25.3 plus the bias; for an
    ''' athlete, a bias of 0 gives 25.3 × 0.8 = 20.24, rounded to 20.2.
    ''' </summary>
    Public Function CuffGetFat() As Double
        If xAthlet Then
            Return Math.Round(((CDbl("0" & GetOutputValue(20)) / 10) + BIAS_FAT) * 0.8, 1)
        Else
            Return (CDbl("0" & GetOutputValue(20)) / 10) + BIAS_FAT
        End If
    End Function

    ''' <summary>
    ''' Turns spaces, "&lt;&lt;", commas and carriage returns into "=" separators and then splits on
    ''' them. For example, "x = 1, 2" plus a carriage return becomes "x=1=2=", and index 1 gives 1.
    ''' A missing or non-numeric field returns 0.
    ''' </summary>
    Private Function GetOutputValue(ByVal Num As Integer) As Double
        If CuffOutput = "" Then Return (0)
        Dim ret As String
        ' Clean output for comma delimited output with space after each value
        ret = CuffOutput
        ret = Replace(ret, " ", "")
        ret = Replace(ret, "<<", "=")
        ret = Replace(ret, ",", "=")
        ret = Replace(ret, vbCr, "=")
        ret = Replace(ret, "==", "=")
        Dim A() As String
        A = Split(ret, "=")
        ' Return value
        On Error GoTo L0
        Return CDbl(A(Num))
L0:
        Return (0)
    End Function
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close
        Me.Close()
    End Sub


    ''' <summary>
    ''' The caption holds the state. "המשך" reads the weight and starts polling, and Timer1 then
    ''' sets the caption to "בחר משקל זה". Clicking that caption moves the form to "מדידה", which
    ''' runs the measurement with the caption showing "בטל". When the measurement returns, the
    ''' caption goes back to "מדידה".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case Button1.Text
            Case "המשך"
                Button1.Enabled = False
                xWeight = GetWeight()
            Case "בטל"
                CuffMeasuring = False
            Case "מדידה"
                Label1.Text = "מבצע מדידת אחוז שומן"
                Button1.Text = "בטל"
                ' This call blocks until the cuff finishes, fails or times out. The time-out and
                ' port codes change only the caption, so the previous status text stays on screen.
                Select Case xCuffMeasure()
                    Case CuffReply.MEASURE_ABORT
                        Label1.Text = "המדידה בוטלה"
                    Case CuffReply.MEASURE_BAD_DATA
                        Label1.Text = "נתונים לא תקינים"
                    Case CuffReply.MEASURE_FAIL_BP
                        Label1.Text = "לא נמצא לחץ דם"
                    Case CuffReply.MEASURE_FAIL_TM
                        Label1.Text = "לא נמצא לחץ דם"
                    Case CuffReply.MEASURE_OVERSIZE
                        Label1.Text = "היד אינה במקום"
                    Case CuffReply.MEASURE_NO_FAT
                        Label1.Text = "לא נקלט אחוז שומן"
                    Case CuffReply.OK
                        xFat = CuffGetFat()
                        xSystolic = CuffGetSystolic()
                        xDiastolic = CuffGetDiastolic()
                        xPulse = CuffGetPulse()
                        Label1.Text = "משקל: " & xWeight & ", אחוז שומן: " & xFat & "%"
                        Label2.Text = "לחץ דם: " & xSystolic & "/" & xDiastolic & ", דופק: " & xPulse
                        ' A successful measurement hides Button1 and enables btnMeasure, which
                        ' becomes the only way forward.
                        Button1.Visible = False
                        Label2.Visible = True
                        btnMeasure.Enabled = True
                        Button1.Enabled = False
                    Case CuffReply.TIME_OUT
                    Case CuffReply.PORT_NO_SERIAL
                    Case CuffReply.PORT_ERROR
                End Select
                Button1.Text = "מדידה"
            Case "בחר משקל זה"
                btnZero.Visible = False
                Label1.Text = "הפשל שרוול והכנס יד לחפת"
                Button1.Text = "מדידה"
        End Select
    End Sub


    ''' <summary>
    ''' Each tick shows the weight read on the previous tick, then reads again, and a successful
    ''' read re-enables the timer. Once the caption reaches the measure or cancel state, the tick
    ''' exits without re-enabling, which ends the polling.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If Button1.Text = "מדידה" Or Button1.Text = "בטל" Then Exit Sub
        Label1.Text = "משקל: " & xWeight
        Button1.Enabled = True
        Button1.Text = "בחר משקל זה"
        xWeight = GetWeight()
    End Sub

    Private Sub MultiNurseMsr_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The timer is stopped first, so that a pending tick cannot reopen the port after it is
    ''' closed.
    ''' </summary>
    Private Sub MultiNurseMsr_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        rs.Close()
    End Sub

    Private Sub MultiNurseMsr_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If RunOnce = False Then Exit Sub
        btnZero.Visible = False
        Label1.Text = "מבצע בדיקת מאזני משקל"
        If Test_Port1() = False Then
            Label1.Text = "שגיאה בהגדרת מאזני משקל"
        Else
            Label1.Text = "מבצע בדיקת חפת"
            If Test_Port2() = False Then
                Label1.Text = "שגיאה בהגדרת חפת"
            Else
                Beep()
                Label1.Text = "הנח רגליים על מסילות הכסא"
                btnZero.Visible = True
                Button1.Enabled = True
                RunOnce = False
            End If
        End If

    End Sub

    Private Sub btnMeasure_Click(sender As Object, e As EventArgs) Handles btnMeasure.Click
        ' Setting DialogResult OK signals the caller that the public x fields hold a completed
        ' measurement.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends "Z" to whichever device the shared port was last opened on, after the same clearing
    ''' sequence used before each scale read.
    ''' </summary>
    Private Sub btnZero_Click(sender As Object, e As EventArgs) Handles btnZero.Click
        rs.ClearInputBuffer()
        Clear13()
        rs.Write("Z")
        Label1.Text = "משקל: מאופס"
    End Sub
End Class
