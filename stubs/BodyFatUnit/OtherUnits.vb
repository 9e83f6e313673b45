' Stand-ins for two more devices (devices, not the program's code), in the same program as the
' body-fat unit, each on its standard input and output under socat:
'   BodyFatUnit.exe 6100        the 6100 unit, which prompts for the subject and sends the result line;
'   BodyFatUnit.exe MultiNurse  the Multi-Nurse scale ("W") and blood pressure and fat cuff ("S", "M...").
' Each works out the body fat from what it was sent with the adult BMI formula,
' 1.2 BMI + 0.23 age - 10.8 (men) - 5.4; the weight on the scale and the blood pressure and pulse are
' plain readings.
Imports System.IO
Imports System.Threading

Module OtherUnits

    Private Const ScaleWeight As Double = 78.5

    Private Function BodyFat(ByVal Man As Boolean, ByVal Age As Integer, ByVal Height As Double, ByVal Weight As Double) As Double
        Return Math.Round(1.2 * Weight / (Height / 100) ^ 2 + 0.23 * Age - If(Man, 10.8, 0) - 5.4, 1)
    End Function

    ''' <summary>The text up to the next CR, the line feeds left out.</summary>
    Private Function Field(ByVal Input As Stream) As String
        Field = ""
        Do
            Dim Ch As Integer = Input.ReadByte()
            If Ch < 0 OrElse Ch = 13 Then Exit Do
            If Ch <> 10 Then Field &= ChrW(Ch)
        Loop
    End Function

    ''' <summary>
    ''' The 6100: ESC (or SOH) starts it; it asks for the zero ("Z"), then the subject, one prompt for
    ''' each of the program's answers, and after the reading sends the result line, the percentage in
    ''' its field 12. The pauses keep each prompt apart from the next.
    ''' </summary>
    Sub Unit6100(ByVal Input As Stream)
        Do
            Dim Ch As Integer = Input.ReadByte()
            If Ch < 0 Then Exit Sub
            If Ch <> 27 AndAlso Ch <> 1 Then Continue Do
            Send("ZERO ADJUST" & vbCrLf)
            Do : Ch = Input.ReadByte() : Loop Until Ch < 0 OrElse Ch = AscW("Z")
            Send("READY" & vbCrLf)
            Field(Input)
            Send("ID #" & vbCrLf)
            Field(Input)
            Send("SEX?" & vbCrLf)
            Dim Man As Boolean = (Input.ReadByte() = AscW("M"))
            Send("BORN?" & vbCrLf)
            Dim Day As Integer = Val(Field(Input)), Month As Integer = Val(Field(Input)), Year As Integer = Val(Field(Input))
            Send("HEIGHT?" & vbCrLf)
            Dim Height As Double = Val(Field(Input))
            Send("WEIGHT?" & vbCrLf)
            Dim Weight As Double = Val(Field(Input))
            For Each Status As String In {"Ready to read", "Reading", "Remove"}
                Send(Status & vbCrLf)
                Thread.Sleep(800)
            Next
            Dim Born As New Date(Year, Month, Day)
            Dim Age As Integer = Today.Year - Born.Year - If(Today < Born.AddYears(Today.Year - Born.Year), 1, 0)
            Send(String.Format("*|1|{0}|{1}|{2}|{3}|{4}|{5}|0|0|0|0|{6}%|" & vbCrLf, If(Man, "M", "F"), Day, Month, Year, Height, Weight,
                               BodyFat(Man, Age, Height, Weight).ToString(Globalization.CultureInfo.InvariantCulture)))
        Loop
    End Sub

    ''' <summary>
    ''' The Multi-Nurse: the scale answers "W" with its weight; the cuff answers "S" with READY, and a
    ''' measuring frame "M0001" + height, weight in tenths, age, 00, gender (00 a man), 01 and a check
    ''' byte that brings the sum of its bytes to 0 (hex pairs), with m-START, then its readings after
    ''' the "OEM" mark, the fat in tenths last, and d-END; BAD_DATA for a wrong frame, ABORT for "A".
    ''' </summary>
    Sub MultiNurse(ByVal Input As Stream)
        Dim Measuring As Integer
        Do
            Dim Ch As Integer = Input.ReadByte()
            If Ch < 0 Then Exit Sub
            Select Case ChrW(Ch)
                Case "W"c
                    Send("W" & ScaleWeight.ToString("000.0", Globalization.CultureInfo.InvariantCulture) & vbCrLf)
                Case "S"c
                    Field(Input)
                    Send("S" & vbCr & vbLf & "READY" & vbCrLf)
                Case "A"c
                    Field(Input)
                    If Interlocked.Exchange(Measuring, 0) = 1 Then Send("ABORT" & vbCr)
                Case "M"c
                    Dim Frame As String = Field(Input)
                    Dim Bytes As New List(Of Integer)
                    For i As Integer = 0 To Frame.Length - 2 Step 2
                        Bytes.Add(Convert.ToInt32(Frame.Substring(i, 2), 16))
                    Next
                    If Bytes.Count <> 10 OrElse Bytes.Sum() Mod 256 <> 0 Then
                        Send("BAD_DATA" & vbCr)
                        Continue Do
                    End If
                    Dim Fat As Double = BodyFat(Bytes(7) = 0, Bytes(5), Bytes(2), (Bytes(3) * 256 + Bytes(4)) / 10)
                    Measuring = 1
                    Send("m-START" & vbCr)
                    Dim Cuff As New Thread(Sub()
                                               Thread.Sleep(1000)
                                               If Interlocked.Exchange(Measuring, 0) = 1 Then
                                                   Send("OEM,A=1,B=2,C=3,SYS=120,SYR=118,DIA=80,DIR=78,PUL=72,PUR=70,FAT=" & Math.Round(Fat * 10) & vbCr & "d-END" & vbCr)
                                               End If
                                           End Sub)
                    Cuff.Start()
            End Select
        Loop
    End Sub

End Module
