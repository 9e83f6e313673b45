Imports System.IO
Imports Dordania.Application.UnitScan
Imports Dordania.Global.Types
Imports Xunit

''' <summary>
''' Starts the stand-in units (stubs/BodyFatUnit) on pseudo-terminals through socat: the body-fat unit on
''' COM port 9, the 6100 on port 7 and the Multi-Nurse on its default port 0; a port 8 that names no
''' device stands for a port without a unit.
''' </summary>
Public Class StandInUnit
    Implements IDisposable

    Public Const Port As Integer = 9
    Public Const NoUnitPort As Integer = 8
    Public Const Port6100 As Integer = 7
    Private ReadOnly Socats As New List(Of Process)
    Private ReadOnly Links As New List(Of String)
    Private ReadOnly Link As String = Path.Combine(Path.GetTempPath(), "renlalix-unit-" & Process.GetCurrentProcess().Id)

    Public Sub New()
        Start("", Port)
        Start("6100", Port6100)
        Start("MultiNurse", 0)
        Environment.SetEnvironmentVariable("COM" & NoUnitPort, Link & "-none")
    End Sub

    Private Sub Start(ByVal Mode As String, ByVal OnPort As Integer)
        Dim Unit As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(StandInUnit).Assembly.CodeBase).LocalPath), "BodyFatUnit.exe")
        Socats.Add(Process.Start(New ProcessStartInfo("socat", String.Format("PTY,link={0},raw,echo=0 ""EXEC:mono {1} {2}""", Link & Mode, Unit, Mode)) With {.UseShellExecute = False}))
        Dim Waited As Stopwatch = Stopwatch.StartNew()
        Do Until File.Exists(Link & Mode) OrElse Waited.ElapsedMilliseconds > 10000
            Threading.Thread.Sleep(50)
        Loop
        Environment.SetEnvironmentVariable("COM" & OnPort, Link & Mode)
        Links.Add(Link & Mode)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Socat As Process In Socats
            Socat.Kill()
        Next
        For Each Made As String In Links
            File.Delete(Made)
        Next
    End Sub

End Class

' The tests that change the current folder, and those that use the stand-in unit (one for all of them).
<CollectionDefinition("Current folder", DisableParallelization:=True)>
Public Class CurrentFolderCollection
    Implements ICollectionFixture(Of StandInUnit)
End Class

<Collection("Current folder")>
Public Class UnitScanTests

    <Fact>
    Public Sub UnitInfoIsDecodedFromTheUnit()
        Dim Unit As Rs232 = Nothing
        Dim Info As clsUnitInfo = Nothing
        InitCom(Unit, StandInUnit.Port)
        Try
            Assert.True(GetUnitData(Unit, Info))
        Finally
            Unit.Close()
        End Try
        Assert.Equal("BODY FAT UNIT STAND-IN        W ", Info.prodName)
        Assert.Equal("SI-0001".PadRight(16), Info.prodSN)
        Assert.Equal("1.00    ", Info.verFW)
        Assert.Equal(2, Info.numConvs)
        ' Sign and magnitude: the top bit marks a negative constant.
        Assert.Equal(-100.0, Info.kVals(2, 0), 6)
        Assert.Equal(0.1, Info.kVals(8, 0), 6)
        Assert.Equal(17.0, Info.kVals(7, 5), 6)
    End Sub

    ''' <summary>
    ''' Zero counts 8000/6000, subject counts 4000/2000: optical densities log10(2) and log10(3). With
    ''' the zero's offset, set 0 gives k7 + k1*f2 + k5*f1 + k3*(lb/100 - 1.5) + k4*(in/100 - 0.66)
    ''' + k6*(0 - 0.05) = 24.9023 for a man of 30, 80 kg, 180 cm.
    ''' </summary>
    <Fact>
    Public Sub ResetThenReadingGivesTheBodyFat()
        Dim Reset As New clsReset
        Assert.True(Reset.Reset(StandInUnit.Port))
        Dim Reading As New clsReading
        Dim Scans As Integer
        AddHandler Reading.ShowScanMessage, Sub(n, t) Scans = n
        Reading.UnitInfo = Reset.UnitInfo
        Reading.zeroData = Reset.zeroData
        ' The athletic type 3 takes three scans.
        Reading.subjectData = New SUBJ_DATA_100 With {.Age = 30, .Gender = enmGender.Male, .Weight = 80, .Height = 180, .MeasurementType = 3}
        Assert.True(Reading.Read(StandInUnit.Port))
        Assert.Equal(3, Scans)
        Assert.Equal(4000, Reading.subjectData.sampleADs.IRed1)
        Assert.Equal(24.9023, Reading.subjectData.sampleBF, 4)
    End Sub

End Class

Public Class CalcBFTests

    ' Each calibration set s has only its constant 0 = K(s), so the result shows the set used.
    Private Shared ReadOnly K() As Double = {10, 0, 20, 0, 30, 40}

    Private Shared Function BodyFat(ByVal Age As Integer, ByVal Type As enmMeasurementType, Optional ByVal Adult As Double = 10, Optional ByVal BmiK As Double = 0) As Double
        Dim Info As New clsUnitInfo
        Dim Zero(5) As SUBJ_DATA_100
        For s As Integer = 0 To 5
            Info.kVals(0, s) = K(s)
            Zero(s) = New SUBJ_DATA_100
        Next
        Info.kVals(0, 0) = Adult
        Info.kVals(8, 5) = BmiK
        Dim SD As New SUBJ_DATA_100 With {.Age = Age, .MeasurementType = Type, .Gender = enmGender.Male, .Weight = 70, .Height = 170}
        CalcBF(SD, Info, True, Zero)
        Return SD.sampleBF
    End Function

    <Fact>
    Public Sub AgeAndTypePickTheCalibrationSet()
        Assert.Equal(10.0, BodyFat(30, 0), 6)
        Assert.Equal(10.0, BodyFat(18, 0), 6)
        Assert.Equal(20.0, BodyFat(17, 0), 6)
        Assert.Equal(20.0, BodyFat(13, 0), 6)
        ' Children: 2.93 + 0.839 * Exp(0) for a boy.
        Assert.Equal(3.769, BodyFat(12, 0), 6)
        Assert.Equal(3.769, BodyFat(5, 0), 6)
        Assert.Equal(10.0, BodyFat(4, 0), 6)
        Assert.Equal(30.0, BodyFat(8, enmMeasurementType.Child_TBW), 6)
        Assert.Equal(40.0, BodyFat(30, enmMeasurementType.BCM), 6)
        ' The BCM set's constant 8 takes the BMI over 100: 70 kg at 1.70 m is 24.22.
        Assert.Equal(40 + 10 * 70 / 1.7 ^ 2 / 100, BodyFat(30, enmMeasurementType.BCM, BmiK:=10), 6)
    End Sub

    <Fact>
    Public Sub AdultValueIsCappedAt45AndAt2()
        Assert.Equal(45.5, BodyFat(30, 0, 50), 6)
        Assert.InRange(BodyFat(30, 0, 1), 2.0, 2.8)
    End Sub

End Class
