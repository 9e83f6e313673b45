' Stand-in for the body-fat unit (a device, not the program's code): a plain program that answers as the
' unit does on its serial line, talking on its standard input and output. socat gives it the
' pseudo-terminal that the program's COM port is pointed at (see the README):
'   socat PTY,link=/tmp/renlalix-unit,raw,echo=0 EXEC:"mono BodyFatUnit.exe"
' It understands: "*" ping, answered "*"; "r", then an address and a byte count in hex, each ending in
' CR: that many bytes of its memory from the address (the unit info is at 0100), each as two hex digits
' and a space; "B" scan, answered "d" when done; "c" cancels the scan; "T" three lines, the second with
' the scan's two raw counts. The first scan after "r" (a reset) is of the wand's reference; later ones
' are of the subject, which sends back less light.
' Run with the argument 6100 or MultiNurse, it stands in for that device instead (OtherUnits.vb).
Imports System.IO
Imports System.Threading

Module BodyFatUnit

    ' Counts of the two wavelengths, as the unit sends them (eight times what the program keeps).
    Private ReadOnly ReferenceCounts() As Integer = {64000, 48000}
    Private ReadOnly SubjectCounts() As Integer = {32000, 16000}
    Private Const ScanTime As Integer = 300 ' ms

    ' Calibration constants 0..9 of the sets 0..5 (adult, adult AA, teen, child, child TBW, child BCM).
    Private ReadOnly Constants(,) As Double = {
        {5, 10, -100, 8, -20, -5, -10, 20, 0.1, 0},
        {5, 10, -100, 8, -20, -5, -10, 20, 0.1, 0},
        {4, 9, -90, 7, -18, -4, 0, 18, 5, 0},
        {1, 2, -10, 3, -4, 0, 0, 15, 2, 0},
        {3, 6, 7, 2, 0, 0, 0, 16, 10, 0},
        {2, 5, 6, 1, 1, 1, 1, 17, 8, 0}}

    Private Output As Stream
    Private ReadOnly Memory(&H1FF) As Byte
    Private Counts() As Integer = ReferenceCounts
    Private OnReference As Boolean
    Private Scan As Integer

    Sub Main(ByVal Args() As String)
        Dim Input As Stream = Console.OpenStandardInput()
        Dim Entry As String = ""
        Dim Stage As Integer ' 0 commands, 1 address, 2 count
        Dim Address As Integer
        Dim Ch As Integer
        Output = Console.OpenStandardOutput()
        If Args.Length > 0 AndAlso Args(0) = "6100" Then Unit6100(Input) : Return
        If Args.Length > 0 AndAlso Args(0) = "MultiNurse" Then MultiNurse(Input) : Return
        FillInfo(&H100)
        Do
            Ch = Input.ReadByte()
            If Ch < 0 Then Exit Do
            If Stage > 0 Then
                If Ch <> 13 Then
                    Entry &= ChrW(Ch)
                ElseIf Stage = 1 Then
                    Address = Convert.ToInt32(Entry, 16)
                    Send(Entry & vbCrLf & ":")
                    Stage = 2
                Else
                    Dim Dump As New Text.StringBuilder(Entry & vbCr)
                    For i As Integer = Address To Address + Convert.ToInt32(Entry, 16) - 1
                        Dump.AppendFormat("{0:X2} ", Memory(i And &H1FF))
                    Next
                    Send(Dump.ToString())
                    Stage = 0
                End If
                If Ch = 13 Then Entry = ""
                Continue Do
            End If
            Select Case ChrW(Ch)
                Case "*"c
                    Send("*")
                Case "r"c
                    Send("r" & vbCrLf & ":")
                    Stage = 1
                    OnReference = True
                Case "B"c
                    Counts = If(OnReference, ReferenceCounts, SubjectCounts)
                    OnReference = False
                    Dim ThisScan As Integer = Interlocked.Increment(Scan)
                    Dim Scanner As New Thread(Sub()
                                                  Thread.Sleep(ScanTime)
                                                  If Scan = ThisScan Then Send("d")
                                              End Sub)
                    Scanner.Start()
                Case "c"c
                    Interlocked.Increment(Scan)
                Case "T"c
                    Send(String.Format("SCAN {0}" & vbCrLf & "{1:X8} {2:X8}" & vbCrLf & "OK" & vbCrLf, Scan, Counts(0), Counts(1)))
            End Select
        Loop
    End Sub

    ''' <summary>Counts, names, versions, then each constant as 24 bits: a sign bit and |k| * 10000.</summary>
    Private Sub FillInfo(ByVal At As Integer)
        Memory(At) = 2
        Memory(At + 1) = 1
        Text.Encoding.ASCII.GetBytes("BODY FAT UNIT STAND-IN".PadRight(30) & "W").CopyTo(Memory, At + 2)
        Text.Encoding.ASCII.GetBytes("SI-0001").CopyTo(Memory, At + 34)
        Text.Encoding.ASCII.GetBytes("1.00").CopyTo(Memory, At + 50)
        Text.Encoding.ASCII.GetBytes("A").CopyTo(Memory, At + 58)
        For SetNo As Integer = 0 To 5
            For k As Integer = 0 To 9
                Dim Value As Integer = CInt(Math.Abs(Constants(SetNo, k)) * 10000)
                If Constants(SetNo, k) < 0 Then Value = Value Or &H800000
                Dim Place As Integer = At + 66 + SetNo * 30 + k * 3
                Memory(Place) = Value >> 16
                Memory(Place + 1) = (Value >> 8) And 255
                Memory(Place + 2) = Value And 255
            Next
        Next
    End Sub

    Friend Sub Send(ByVal Text As String)
        Dim Data() As Byte = System.Text.Encoding.ASCII.GetBytes(Text)
        SyncLock Memory
            Output.Write(Data, 0, Data.Length)
            Output.Flush()
        End SyncLock
    End Sub

End Module
