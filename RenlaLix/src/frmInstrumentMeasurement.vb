Option Strict Off
Option Explicit On

Imports System.Threading

Imports Dordania.Application.DB.Interface
Imports Dordania.Application.UnitScan
Imports Dordania.Global

''' <summary>
''' Drives the instrument through reset/zero and readings, and keeps the zero result so later
''' readings can reuse it without another reset.
''' </summary>
Public Class frmInstrumentMeasurement

    ' Initialize variables
    Public WithEvents Reset As New clsReset
    Public WithEvents Reading As New clsReading
    Public WithEvents MessageReset As frmMessageReset
    Public WithEvents MessageScan As frmMessageScan
    Public subjectData As SUBJ_DATA_100

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' MessageReset is created before Reset.Reset because the reset raises events whose handlers
    ''' use this form. Only a successful reset sets WasZero, UnitInfo and zeroData; other error
    ''' codes show no message.
    ''' </summary>
    Public Sub InstrumentReset()

        ' Going through the reset procedure
        MessageReset = New frmMessageReset

        If Reset.Reset(GetCOMPort) = True Then

            ' Passed the reset procedure, save unit info from reset and continue

            WasZero = True

            UnitInfo = Reset.UnitInfo
            zeroData = Reset.zeroData

        Else

            ' Did NOT pass the reset procedure

            If Reset.LastError = enmResetError.PingError Then

                MsgBox(GetSystemMessage("UnitScan.Reset.PingError"), MsgBoxStyle.Critical)

            ElseIf Reset.LastError = enmResetError.HandleNotSeated Then

                MsgBox(GetSystemMessage("UnitScan.Reset.HandleNotSeated"), MsgBoxStyle.Exclamation)

            End If

        End If

        ' Hidden and released whatever the outcome, so Reset_HideResetMessage would fail if raised
        ' after this point.
        MessageReset.Hide()
        MessageReset = Nothing

    End Sub

    ''' <summary>
    ''' Returns the first port from 1 to 4 where InitOnly succeeds, or 0 if none does; an exception
    ''' on one port moves on to the next.
    ''' </summary>
    Public Function AutoScan() As Integer

        Dim intPortNumber As Integer = 1

        MsgBox(GetSystemMessage("UnitScan.AutoScan.Start"))

        Do While intPortNumber < 5

            ' Keeps the window responsive between port attempts.
            System.Windows.Forms.Application.DoEvents()

            Try
                ' Loop until successful dialing found or search for all
                ' four availible com ports has been exhausted
                If Reset.InitOnly(intPortNumber) = True Then
                    Exit Do
                End If

            Catch objException As Exception
                If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
            End Try

            intPortNumber = intPortNumber + 1

        Loop
        ' The loop ends at 5 only when all four ports fail, so 0 means no port was found.
        If intPortNumber = 5 Then intPortNumber = 0

        Return intPortNumber

    End Function

    ''' <summary>
    ''' Without a zero, this resets first and calls itself once more. That call happens only when
    ''' WasZero is True, so it cannot recurse again. False means the reset produced no zero or the
    ''' reading failed or was cancelled.
    ''' </summary>
    Public Function InstrumentRead(ByVal Measurement As clsMeasurement) As Boolean

        ' Check if was zero was successfully completed
        If WasZero = True Then

            ' Completed zero successfully

            ' Read subject data
            Reading.subjectData = GetSubjectData(Measurement)

            ' Prepare instrument for taking a measurement

            Reading.UnitInfo = UnitInfo

            ' A reading reuses the unit info and zero data saved by the last successful reset.
            Reading.zeroData = zeroData

            ' Must exist before Read, because the scan-message handlers use it.
            MessageScan = New frmMessageScan

            ' Take a measurement
            Dim Read As Boolean = Reading.Read(GetCOMPort)

            ' Clean up
            MessageScan.Hide()
            MessageScan = Nothing

            subjectData = Reading.subjectData

            ' A reading that failed, not one the user cancelled, ends as a reset without the unit.
            If Not Read And Reading.[Continue] Then MsgBox(GetSystemMessage("UnitScan.Reset.PingError"), MsgBoxStyle.Critical)
            Return Read

        Else

            InstrumentReset()

            If WasZero = True Then

                ' Measure to call
                Return InstrumentRead(Measurement)

            Else

                ' Make it back to the main window, there will
                ' be no scan because the instrument is not seated
                ' correctly
                Return False

            End If

        End If

    End Function

    Private Sub Reset_eventDoEvents() Handles Reset.eventDoEvents
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Reset_HideResetMessage() Handles Reset.HideResetMessage
        MessageReset.Hide()
    End Sub

    Sub ShowResetMessage()

        MessageReset.StartPosition = FormStartPosition.CenterScreen
        MessageReset.Show()

    End Sub

    ''' <summary>
    ''' The message is modeless, so the reset code raising this event is not blocked; its DoEvents
    ''' keep the message's Cancel working.
    ''' </summary>
    Private Sub Reset_ShowResetMessage() Handles Reset.ShowResetMessage

        ' Show the user the message on how to reset the unit
        ShowResetMessage()

    End Sub

    Private Sub MessageReset_CancelReading() Handles MessageReset.CancelReading

        Reset.Continue = False

    End Sub


    Private Sub Reading_eventDoEvents() Handles Reading.eventDoEvents
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Reading_HideScanMessage() Handles Reading.HideScanMessage


        MessageScan.Hide()

    End Sub

    ''' <summary>
    ''' The key is built from type and scan number, e.g. Normal with scan 2 gives
    ''' "Unit.MeasurementMessages.Regular.2". Normal and Athletic_1 share keys; other types keep the
    ''' previous text.
    ''' </summary>
    Private Sub Reading_ShowScanMessage(ByVal ScanNumber As Integer, ByVal MeasurementType As global.Dordania.Global.Types.enmMeasurementType) Handles Reading.ShowScanMessage

        ' Change message on text block
        If MeasurementType = global.Dordania.Global.Types.enmMeasurementType.Normal _
                                            Or MeasurementType = global.Dordania.Global.Types.enmMeasurementType.Athletic_1 Then

            MessageScan.lblMessageScan.Text = GetSystemMessage("Unit.MeasurementMessages.Regular." & ScanNumber.ToString)

        ElseIf MeasurementType = global.Dordania.Global.Types.enmMeasurementType.Athletic_3 Then

            MessageScan.lblMessageScan.Text = GetSystemMessage("Unit.MeasurementMessages.Athletic3." & ScanNumber.ToString)

        End If

        ' Change the status number onscreen
        MessageScan.txtScanNumber.Text = ScanNumber.ToString

        ' Show message on screen
        MessageScan.Show()

    End Sub

    Private Sub MessageScan_CancelReading() Handles MessageScan.CancelReading

        Reading.Continue = False

    End Sub

    Private Sub frmInstrumentMeasurement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
