' Stand-in for the outside serial-port class Rs232, which DordaniaApplicationUnitScan's mdlGlobal and RenlaLix's Device6100 and
' MultiNurseMsr use unqualified. A replacement over System.IO.Ports with the members those callers use.
' Port n opens the device that the environment variable COM<n> names (e.g. COM1=/tmp/renlalix-unit),
' else /dev/ttyS<n-1> (COM<n> on Windows); port 0 names a device only through COM0. Mono cannot open a pseudo-terminal as a SerialPort (it fails
' setting DTR there), so a pseudo-terminal is read and written as a plain file instead.
Imports System.Collections.Generic
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Public Class Rs232

    Public Enum DataParity
        Parity_None = 0
    End Enum

    Public Enum DataStopBit
        StopBit_1 = 1
    End Enum

    Public Port As Integer = 1
    Public BaudRate As Integer = 9600
    Public DataBit As Integer = 8
    Public Parity As DataParity = DataParity.Parity_None
    Public StopBit As DataStopBit = DataStopBit.StopBit_1
    ''' <summary>How long, in ms, Read and InputRead wait for data.</summary>
    Public Timeout As Integer = 500

    Private BufferSize As Integer = 4096
    Private Serial As SerialPort
    Private Line As Receiver
    Private LastRead As Byte() = New Byte() {}
    Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
    ' A pseudo-terminal stays open once opened: a read still blocked on a closed file would take the
    ' next bytes from the one opened after it.
    Private Shared ReadOnly Ptys As New Dictionary(Of String, Receiver)

    Private Shared Function DevicePath(ByVal Port As Integer) As String
        Dim Path As String = Environment.GetEnvironmentVariable("COM" & Port)
        If Path <> "" Then Return Path
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return "COM" & Port
        Return "/dev/ttyS" & (Port - 1)
    End Function

    Public Shared Function IsPortAvailable(ByVal Port As Integer) As Boolean
        Dim Path As String = DevicePath(Port)
        Return File.Exists(Path) OrElse Array.IndexOf(SerialPort.GetPortNames(), Path) >= 0
    End Function

    Public Sub Open(ByVal Port As Integer, ByVal BaudRate As Integer, ByVal DataBit As Integer, ByVal Parity As DataParity, ByVal StopBit As DataStopBit, ByVal BufferSize As Integer)
        Me.Port = Port
        Me.BaudRate = BaudRate
        Me.DataBit = DataBit
        Me.Parity = Parity
        Me.StopBit = StopBit
        Me.BufferSize = BufferSize
        Open()
    End Sub

    ''' <summary>Opens Port with the settings above; throws if it cannot be opened.</summary>
    Public Sub Open()
        Close()
        Dim Path As String = DevicePath(Port)
        Dim Sp As New SerialPort(Path, BaudRate, CType(Parity, IO.Ports.Parity), DataBit, CType(StopBit, StopBits))
        Sp.ReadBufferSize = BufferSize
        Sp.ReadTimeout = 100
        Try
            Sp.Open()
            Serial = Sp
            Line = New Receiver(Sp.BaseStream, Sp.BaseStream)
        Catch ex As IOException When File.Exists(Path)
            SyncLock Ptys
                If Not Ptys.TryGetValue(Path, Line) OrElse Not Line.Alive Then
                    Line = New Receiver(New FileStream(Path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
                                        New FileStream(Path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1))
                    Ptys(Path) = Line
                End If
            End SyncLock
            Line.Clear()
        End Try
    End Sub

    Public Sub Close()
        If Serial IsNot Nothing Then Serial.Close()
        Serial = Nothing
        Line = Nothing
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return Line IsNot Nothing AndAlso Line.Alive
        End Get
    End Property

    Public WriteOnly Property Dtr As Boolean
        Set(ByVal value As Boolean)
            ' A pseudo-terminal has no modem lines.
            If Serial IsNot Nothing Then Serial.DtrEnable = value
        End Set
    End Property

    Public WriteOnly Property Rts As Boolean
        Set(ByVal value As Boolean)
            If Serial IsNot Nothing Then Serial.RtsEnable = value
        End Set
    End Property

    Public Sub Write(ByVal Text As String)
        Line.Send(Latin1.GetBytes(Text))
    End Sub

    ''' <summary>
    ''' Waits up to Timeout ms for Bytes2Read bytes and keeps those that came in InputStream. Returns
    ''' their count, or -1 when none came.
    ''' </summary>
    Public Function Read(ByVal Bytes2Read As Integer) As Integer
        LastRead = Line.Take(Bytes2Read, Timeout)
        If LastRead.Length = 0 Then Return -1
        Return LastRead.Length
    End Function

    Public ReadOnly Property InputStream As Byte()
        Get
            Return LastRead
        End Get
    End Property

    ''' <summary>One received character; throws when none comes within Timeout.</summary>
    Public ReadOnly Property InputRead As String
        Get
            If Read(1) = -1 Then Throw New TimeoutException("Nothing came on port " & Port & " within " & Timeout & " ms.")
            Return Latin1.GetString(LastRead)
        End Get
    End Property

    Public ReadOnly Property InBufferCount As Integer
        Get
            Return Line.Count
        End Get
    End Property

    Public Sub ClearInputBuffer()
        Line.Clear()
    End Sub

    ''' <summary>Reads the device on its own thread into a queue, which the members above take from.</summary>
    Private Class Receiver
        Private ReadOnly Input As Stream
        Private ReadOnly Output As Stream
        Private ReadOnly Bytes As New Queue(Of Byte)
        Public Alive As Boolean = True

        Sub New(ByVal Input As Stream, ByVal Output As Stream)
            Me.Input = Input
            Me.Output = Output
            Dim Pump As New Thread(AddressOf Receive)
            Pump.IsBackground = True
            Pump.Start()
        End Sub

        Private Sub Receive()
            Dim Buffer(255) As Byte
            Dim Count As Integer
            Do
                Try
                    Count = Input.Read(Buffer, 0, Buffer.Length)
                Catch ex As TimeoutException
                    Continue Do
                Catch ex As Exception
                    Count = 0
                End Try
                SyncLock Bytes
                    For i As Integer = 0 To Count - 1
                        Bytes.Enqueue(Buffer(i))
                    Next
                    ' A closed port or a pseudo-terminal whose other end has gone reads nothing.
                    If Count <= 0 Then Alive = False
                    Monitor.PulseAll(Bytes)
                End SyncLock
            Loop While Alive
        End Sub

        Sub Send(ByVal Data As Byte())
            Output.Write(Data, 0, Data.Length)
            Output.Flush()
        End Sub

        Function Take(ByVal Wanted As Integer, ByVal Timeout As Integer) As Byte()
            Dim Clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            SyncLock Bytes
                Do While Bytes.Count < Wanted AndAlso Alive
                    Dim Left As Long = Timeout - Clock.ElapsedMilliseconds
                    If Left <= 0 OrElse Not Monitor.Wait(Bytes, CInt(Left)) Then Exit Do
                Loop
                Dim Got(Math.Min(Wanted, Bytes.Count) - 1) As Byte
                For i As Integer = 0 To Got.Length - 1
                    Got(i) = Bytes.Dequeue()
                Next
                Return Got
            End SyncLock
        End Function

        ReadOnly Property Count As Integer
            Get
                SyncLock Bytes
                    Return Bytes.Count
                End SyncLock
            End Get
        End Property

        Sub Clear()
            SyncLock Bytes
                Bytes.Clear()
            End SyncLock
        End Sub
    End Class

End Class
