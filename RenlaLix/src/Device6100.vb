Public Class Device6100
    Dim Text2Send As String
    Dim GotReady As Boolean = False
    Dim WaitForReady As Int32 = 10
    Public UsePort As String
    Public Sex, DDay, DMonth, DYear As String
    Public UHeight, UWeight As String

    ''' <summary>
    ''' Set only when a "*" result line arrives. If the form closes any other way, it stays 0.
    ''' </summary>
    Public Result As Single

    '/////////////////////////////////////////////////////////////////////////////////
    ' Port Testing
    '/////////////////////////////////////////////////////////////////////////////////
    Private Function TestPort(Optional ByVal PortNum As Int32 = 1, _
                        Optional ByVal Baud As Int32 = 9600, _
                        Optional ByVal DataBits As Int32 = 8, _
                        Optional ByVal StopBits As Rs232.DataStopBit = Rs232.DataStopBit.StopBit_1, _
                        Optional ByVal Parity As Rs232.DataParity = Rs232.DataParity.Parity_None) As Boolean
        With rs
            .Port = PortNum 'use port
            .BaudRate = Baud 'baud rate.
            .DataBit = DataBits 'databit
            .StopBit = StopBits 'stopbit
            .Parity = Parity 'what type of parity
            .Timeout = 500
        End With 'ends the with function.
        Try 'trys this block of code.
            If Rs232.IsPortAvailable(Integer.Parse(CStr(PortNum))) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    '/////////////////////////////////////////////////////////////////////////////////
    ' Port Opening And Closing
    '/////////////////////////////////////////////////////////////////////////////////
    Private Function OpenPort() As Boolean
        Try
            rs.Open() 'open serial port.
            rs.Dtr = True 'sets Dtr signal to true meaning it is ready for communications.
            rs.Rts = True 'sets Rts signal to true meaning it is ready for communications.
            ' Start throws if the thread was already started, so Resume is tried instead.
            Try
                rec.Start()
            Catch ex As Exception
                rec.Resume()
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    '/////////////////////////////////////////////////////////////////////////////////
    ' Port Closing
    '/////////////////////////////////////////////////////////////////////////////////
    Private Function ClosePort() As Boolean
        Try
            ' Clearing s first lets the receive loop end after its current pass.
            s = False
            Try
                rec.Resume()
            Catch ex As Exception 'if there is an error skip it.
            End Try
            rs.Close() 'closes the serial port.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    '/////////////////////////////////////////////////////////////////////////////////
    ' Thread Constructor - Reading
    '/////////////////////////////////////////////////////////////////////////////////
    Dim rec As New Threading.Thread(AddressOf recieve)
    Dim s As Boolean = True
    Dim rs As New Rs232
    ''' <summary>
    ''' Reads one byte at a time until Read returns -1, which happens after the 500 ms timeout set
    ''' in TestPort. The loop keeps going until ClosePort sets s to False.
    ''' </summary>
    Private Sub recieve()
        While s = True 'starts a loop.
            Dim temp As String = "" 'creates a temp string to be displayed.
            Try
                While rs.Read(1) <> -1
                    temp = temp & Chr(rs.InputStream(0)) 'stores each character recieved into string while there are more characters left.
                End While
                Threading.Thread.Sleep(50)
            Catch ex As Exception
            End Try 'if there is an error skip it.
            If temp = "" Then ' makes sure temp is not null or ""
            Else
                Try
                    Me.BeginInvoke(New ReceivedHandler(AddressOf HandleReceived), temp)
                Catch ex As Exception
                End Try
            End If
        End While
    End Sub
    Private Delegate Sub ReceivedHandler(ByVal temp As String)
    Private Sub HandleReceived(ByVal temp As String)
        LogText &= temp
        lstLog.Items.Add(temp)
        lstLog.SelectedIndex = lstLog.Items.Count - 1
        Response() 'sends this function to be processed.
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////
    ' Status Update
    '/////////////////////////////////////////////////////////////////////////////////
    Private Sub SetStatus(ByVal st1 As String)
        lblStatus.Text = st1
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////
    ' Response
    '/////////////////////////////////////////////////////////////////////////////////
    Private LogText As String
    ''' <summary>
    ''' LogText keeps building up over several reads until a prompt matches. The first matching
    ''' branch wins, so the order of the checks matters. Each handled branch clears LogText so the
    ''' same prompt is not answered twice.
    ''' </summary>
    Private Sub Response()
        '/////////////////////////////////////////////////////////////////////////////
        If InStr(LogText, "ZERO ADJUST") Then
            LogText = ""
            SetStatus("איפוס ראשוני")
            rs.Write("Z")
        ElseIf InStr(LogText, "READY") Then
            LogText = ""
            SetStatus("שולח נתונים")
            ' A "READY" prompt also ends the Timer1 countdown, so Chr(1) is not sent.
            GotReady = True
            rs.Write(vbCr)
        ElseIf InStr(LogText, "ID #") Then
            LogText = ""
            rs.Write(vbCr)
        ElseIf InStr(LogText, "SEX") Then
            SetStatus("שולח מין")
            LogText = ""
            rs.Write(Sex)
        ElseIf InStr(LogText, "BORN") Then
            SetStatus("שולח ת.לידה")
            LogText = ""
            WriteDelay(DDay)
            WriteDelay(DMonth)
            WriteDelay(DYear)
        ElseIf InStr(LogText, "HEIGHT") Then
            SetStatus("שולח גובה")
            LogText = ""
            WriteDelay(UHeight)
        ElseIf InStr(LogText, "WEIGHT") Then
            SetStatus("שולח משקל")
            LogText = ""
            WriteDelay(UWeight)
        ElseIf InStr(LogText, "Ready to read") Then
            SetStatus("מוכן למדידה")
            LogText = ""

        ElseIf InStr(LogText, "Reading") Then
            SetStatus("קורא")
            LogText = ""
        ElseIf InStr(LogText, "Remove") Then
            SetStatus("מוכן לבדיקה נוספת")
            LogText = ""
        ElseIf InStr(LogText, "*") Then
            ' The result line is split on "|", and field 12 (the 13th field) holds the percentage.
            ' Val reads the leading number, so "23.4%" gives 23.4, and non-numeric text gives 0.
            Dim Data() As String = Split(LogText, "|")
            If Data.Length > 12 Then
                Result = Val(Data(12).Replace("%", ""))
                LogText = ""
                Me.Close()
            End If
        ElseIf InStr(LogText, "ERROR") Then
            MsgBox("התרחשה שגיאה במהלך המדידה")
            LogText = ""
            Me.Close()
        Else
        End If
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////
    ' Device Loading
    '/////////////////////////////////////////////////////////////////////////////////
#Region "DevLoad"
    ''' <summary>
    ''' Runs on every close, including the error paths in Device_Load, so the port is always
    ''' released.
    ''' </summary>
    Private Sub Device_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Stopping the timer keeps a tick from writing to the closed port.
        Timer1.Enabled = False
        ClosePort() 'closes the port on device close.
    End Sub
    ''' <summary>
    ''' On Shown: under Mono a message box shown in Load keeps the dialog from closing. Closed before
    ''' its message, the dialog's timer has stopped and sends nothing to the port meanwhile.
    ''' </summary>
    Private Sub Device_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown 'does this at device load.
        SetStatus("ניסיון חיבור")
        If TestPort(UsePort, 9600, 8, Rs232.DataStopBit.StopBit_1, Rs232.DataParity.Parity_None) = False Then 'runs a portest to see if the port is ok.
            Me.Close() 'closes the device.
            MsgBox("חלה שגיאה במהלך ניסיון גישה אל הפורט") 'shows an error message.
            Exit Sub
        End If
        If OpenPort() = False Then 'if can't open the port throw a message.
            Me.Close()
            MsgBox("חלה שגיאה במהלך ניסיון גישה אל הפורט")
            Exit Sub
        End If
        SetStatus("ממתין לתגובה")
        ' This is the first byte sent after the port opens. From then on, the device prompts drive
        ' the exchange.
        rs.Write(Chr(27))
    End Sub
#End Region
#Region "RSWRITE"
    ''' <summary>
    ''' Only queues the text with a trailing CR. Timer1_Tick sends it later, so several calls keep
    ''' their order, for example day, month, then year.
    ''' </summary>
    Private Sub WriteDelay(ByVal st1 As String)
        Text2Send &= st1 & vbCr
    End Sub
#End Region
    '/////////////////////////////////////////////////////////////////////////////////
    ' Control Handlers
    '/////////////////////////////////////////////////////////////////////////////////
#Region "Controls Handlers"
    ''' <summary>
    ''' Runs every 250 ms. Until GotReady is set, it counts WaitForReady down from 10, so Chr(1)
    ''' goes out about 2.5 s after loading unless "READY" arrives first. After that, each tick sends
    ''' one queued character: "170" plus CR takes four ticks, about 1 s.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If GotReady = False Then
            WaitForReady -= 1
            If WaitForReady = 0 Then
                SetStatus("מבצע אתחול")
                rs.Write(Chr(1))
                ' Allows about 95 ticks (roughly 24 s) of progress after startup, and the bar
                ' hides once it is full.
                ProgressBar1.Maximum = 95
                GotReady = True
            End If
        Else
            If ProgressBar1.Value >= ProgressBar1.Maximum Then
                ProgressBar1.Visible = False
            Else
                ProgressBar1.Value += 1
            End If
            If Text2Send = "" Then
            Else
                rs.Write(Mid(Text2Send, 1, 1))
                Text2Send = Mid(Text2Send, 2)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sends the raw key code of each key pressed in the log list to the device.
    ''' </summary>
    Private Sub lstLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstLog.KeyDown
        rs.Write(Chr(e.KeyCode))
    End Sub

    Private Sub lstLog_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLog.DoubleClick
        MsgBox(lstLog.Items(lstLog.SelectedIndex))
    End Sub

End Class
