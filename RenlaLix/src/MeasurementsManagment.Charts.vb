' Builds the figures and chart images used in measurement reports on this form. Each bar-chart
' method sets up a clsBarChart with the same layout, picks a value range, adds labelled colour
' sections and a marker at the measured value, then saves a PNG into ReportsTemp named after
' ChartName. BodyFatDistro draws a pie chart of body composition instead. The calorie helpers
' estimate daily intake from the last food menu and daily use from BMR plus the last fitness menu,
' and the balance helpers compare the two. The report button fills the Basic_Report template from
' the selected measurement and shows it.
Option Strict Off
Option Explicit On
Imports Dordania.Application.DB.Direct
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.Protect
Imports Dordania.Global.Types
Imports Graphing.V2
Imports System.Drawing.Imaging
Imports Dordania.Application.UnitScan
Imports System.Drawing.Drawing2D
Imports Dordania.Global.Charts
Imports System.IO

Partial Public Class MeasurementsManagment
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns True when the value is an empty string or Val reads it as zero, so "0.0" and
    ''' non-numeric text such as "abc" both count as empty. The parameter is untyped, and
    ''' CStr(Nothing) gives "", so Nothing also counts as empty.
    ''' </summary>
    Function EmptyValue(ByVal sValue) As Boolean
        If CStr(sValue) <> "" And Val(sValue) <> 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Uses the same emptiness test as EmptyValue but returns a Hebrew "not entered" placeholder in
    ''' that case. Otherwise it formats the numeric value, so "72.46" with "#,#.0" gives "72.5".
    ''' </summary>
    Function FormatNotEmpty(ByVal sValue As String, ByVal sFormat As String) As String
        If sValue = "" OrElse Val(sValue) = 0 Then
            Return "<לא הוזן>"
        Else
            Return Format(Val(sValue), sFormat)
        End If
    End Function
    ''' <summary>
    ''' Scales the given value by a factor chosen from the measurement's daily activity level. Any
    ''' activity value not listed leaves the function result at its default of 0.
    ''' </summary>
    Private Function CalcK4(ByVal Measurement As clsMeasurement, ByVal xWI As Single) As Double
        Select Case Measurement.DailyActivity
            Case enmDailyActivity.Light
                CalcK4 = 3.66 * xWI
            Case enmDailyActivity.Medium
                CalcK4 = 3.17 * xWI
            Case enmDailyActivity.Heavy
                CalcK4 = 6.231 * xWI
        End Select
    End Function
    ''' <summary>
    ''' A private absolute-value helper. Calls to Abs inside this class resolve here rather than to
    ''' Math.Abs.
    ''' </summary>
    Private Function Abs(ByVal Num As Double) As Double
        If Num < 0 Then Return -Num Else Return Num
    End Function
    ''' <summary>
    ''' Returns 0 when there is no last food record. Otherwise it gives the menu's total for value
    ''' index 0 divided by the day count.
    ''' </summary>
    Function GetCalFood() As Double
        If GetLastFood() Is Nothing Then
            Return 0
        Else
            ' StringToMeals is called with the menu text before SumValueWeek and CountDays are
            ' read, so the sum and count work on this menu.
            StringToMeals(GetLastFood.FoodMenu)
            Return SumValueWeek(0) / CountDays()
        End If
    End Function
    ''' <summary>
    ''' Averages the calories burned over the last fitness record across a fixed 7 days. For
    ''' example, a weekly sum of 1400 gives 200. With no record it returns 0.
    ''' </summary>
    Function GetCalAct() As Double
        If GetLastFitness() Is Nothing Then
            Return 0
        Else
            Dim Sep() As String
            ' The activity entries are stored in the FoodMenu text separated by "<". They are
            ' split here and passed to SumCalActWeek together with the current user's weight.
            Sep = Split(GetLastFitness.FoodMenu, "<")
            Return SumCalActWeek(Sep, CurrentUser.Weight) / 7
        End If
    End Function
    ''' <summary>
    ''' Daily energy use is the BMR of the last measurement plus the average activity calories from
    ''' GetCalAct.
    ''' </summary>
    Function GetCalCons() As Double
        Return GetLastMeasurement.CalcBMR() + GetCalAct()
    End Function
    ''' <summary>
    ''' Compares intake with use through WhichBigger using 100 as the extra argument, and maps its
    ''' results 0, 1 and -1 to "Eq", "Lo" and "Hi". Any other result leaves the function returning
    ''' Nothing.
    ''' </summary>
    Function GetBalance() As String
        Select Case WhichBigger(GetCalFood(), GetCalCons(), 100)
            Case 0
                GetBalance = "Eq"
            Case 1
                GetBalance = "Lo"
            Case -1
                GetBalance = "Hi"
        End Select
    End Function
    ''' <summary>
    ''' Returns four HTML line breaks only when the comparison gives 1, otherwise Nothing. GetSideB
    ''' does the same for -1, so at most one side gets the padding.
    ''' </summary>
    Function GetSideA() As String
        If WhichBigger(GetCalFood(), GetCalCons(), 100) = 1 Then GetSideA = "<BR><BR><BR><BR>"
    End Function
    Function GetSideB() As String
        If WhichBigger(GetCalFood(), GetCalCons(), 100) = -1 Then GetSideB = "<BR><BR><BR><BR>"
    End Function
    ''' <summary>
    ''' Ranks the body fat against thresholds S1 to S6 and the weight against thresholds W1 to W5.
    ''' </summary>
    Function Get15(ByVal Measurement As clsMeasurement) As String
        Dim oUser As clsUser = Measurement.GetUser()
        Dim oBodyFatRecommend As clsBodyFatRecommend = oUser.GetBodyFatRecommend
        Dim oIdleWeight As clsIdleWeight = Measurement.GetIdleWeight()
        Dim xSituation As String
        Dim xBodyFat As String
        xSituation = 0
        xBodyFat = 0
        ' Each later test overwrites the earlier one, so the final level is the highest threshold
        ' that was exceeded. For example, body fat above S3 but not above S4 gives 3, provided the
        ' thresholds rise.
        If Measurement.BodyFat > oBodyFatRecommend.S1 Then xBodyFat = 1
        If Measurement.BodyFat > oBodyFatRecommend.S2 Then xBodyFat = 2
        If Measurement.BodyFat > oBodyFatRecommend.S3 Then xBodyFat = 3
        If Measurement.BodyFat > oBodyFatRecommend.S4 Then xBodyFat = 4
        If Measurement.BodyFat > oBodyFatRecommend.S5 Then xBodyFat = 5
        If Measurement.BodyFat > oBodyFatRecommend.S6 Then xBodyFat = 6
        If Measurement.Weight > oIdleWeight.W1 Then xSituation = 1
        If Measurement.Weight > oIdleWeight.W2 Then xSituation = 2
        If Measurement.Weight > oIdleWeight.W3 Then xSituation = 3
        If Measurement.Weight > oIdleWeight.W4 Then xSituation = 4
        If Measurement.Weight > oIdleWeight.W5 Then xSituation = 5
        Select Case xSituation
            Case 0
            Case 1
                If xBodyFat = 1 Then

                Else

                End If
            Case 2, 3, 4, 5
        End Select
    End Function
    ''' <summary>
    ''' The scale runs from 90% of W1 to 110% of W5. It is stretched when the weight lies beyond
    ''' that range: with W1=50, W5=90 and weight 105 the start is 45, and the maximum of 99 is
    ''' raised to 115.5.
    ''' </summary>
    Sub WeightChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim oUser As clsUser = Measurement.GetUser()
        Dim Chart As New clsBarChart
        Dim oIdleWeight As clsIdleWeight = Measurement.GetIdleWeight()
        With Chart
            .Width = 530
            .Height = 60
            .ColorBarHeightStart = 13
            .ColorBarHeightEnd = 60
            .MiddleBarStart = 20
            .BackgroundColor = Color.White
            .LabelColor = Color.Black
            .LabelFont = New Font("Arial", 9, FontStyle.Bold)
            .Create()
            ' The layout properties are set before Create, and the range and sections after it.
            ' All chart methods in this file keep this same order.
            Dim tStartValue As Single = oIdleWeight.W1 * 0.9
            .StartValue = tStartValue
            Dim tMaxValue As Single = oIdleWeight.W5 * 1.1
            If tMaxValue < Measurement.Weight Then tMaxValue = Measurement.Weight * 1.1
            .MaxValue = tMaxValue
            ' The section edges are rounded to whole kilograms, and each label shows the section's
            ' upper edge. The last section gets an empty label because its upper edge is only the
            ' chart maximum.
            .AddSection(tStartValue, Math.Round(oIdleWeight.W1), ColorTranslator.FromWin32(3553013), "    מאוד" & Environment.NewLine & "לא בריא", Format(Math.Round(oIdleWeight.W1), "#,#"))
            .AddSection(Math.Round(oIdleWeight.W1), Math.Round(oIdleWeight.W2), ColorTranslator.FromWin32(13364139), "טוב", Format(Math.Round(oIdleWeight.W2), "#,#"))
            .AddSection(Math.Round(oIdleWeight.W2), Math.Round(oIdleWeight.W3), ColorTranslator.FromWin32(15050386), "מצויין", Format(Math.Round(oIdleWeight.W3), "#,#"))
            .AddSection(Math.Round(oIdleWeight.W3), Math.Round(oIdleWeight.W4), ColorTranslator.FromWin32(9628661), "סביר", Format(Math.Round(oIdleWeight.W4), "#,#"))
            .AddSection(Math.Round(oIdleWeight.W4), Math.Round(oIdleWeight.W5), ColorTranslator.FromWin32(4560361), "לא בריא", Format(Math.Round(oIdleWeight.W5), "#,#"))
            .AddSection(Math.Round(oIdleWeight.W5), Math.Round(tMaxValue), ColorTranslator.FromWin32(3553013), "    מאוד" & Environment.NewLine & "לא בריא", "")
            ' The marker is drawn at the unrounded weight, with one decimal and a kg suffix.
            .AddMiddleBar(Measurement.Weight, Color.DarkBlue, 9, Format(Measurement.Weight, "#,#.0") & " kg")
            .Save("ReportsTemp\" & ChartName & ".png")
        End With
    End Sub
    ''' <summary>
    ''' Under-18s are sent to ChildBMIChart, which uses age- and gender-specific percentiles. Adults
    ''' get a fixed 10 to 50 scale cut at 18.5, 24.9, 29.9, 34.9 and 39.4.
    ''' </summary>
    Sub BMIChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        If Measurement.GetUser.Age < 18
            ChildBMIChart(Measurement, ChartName)
        Else
            Dim Chart As New clsBarChart()
            With Chart
                .Width = 530
                .Height = 60
                .ColorBarHeightStart = 13
                .ColorBarHeightEnd = 60
                .MiddleBarStart = 20
                .BackgroundColor = Color.White
                .LabelColor = Color.Black
                .LabelFont = New Font("Arial", 9, FontStyle.Bold)
                .Create()
                .StartValue = 10
                .MaxValue = 50
                .AddSection(10, 18.5, ColorTranslator.FromWin32(3553013), "תת משקל", Format(18.5, "#,#.0"))
                .AddSection(18.5, 24.9, ColorTranslator.FromWin32(13364139), "משקל תקין", Format(24.9, "#,#.0"))
                .AddSection(24.9, 29.9, ColorTranslator.FromWin32(15050386), "משקל יתר", Format(29.9, "#,#.0"))
                .AddSection(29.9, 34.9, ColorTranslator.FromWin32(9628661), "השמנה 1", Format(34.9, "#,#.0"))
                .AddSection(34.9, 39.4, ColorTranslator.FromWin32(4560361), "השמנה 2", Format(39.4, "#,#.0"))
                .AddSection(39.4, 50, ColorTranslator.FromWin32(3553013), "השמנה 3", "")
                .AddMiddleBar(Measurement.BMI, Color.DarkBlue, 9, Format(Measurement.BMI, "#,#.0"))
                .Save("ReportsTemp\" & ChartName & ".png")
            End With
        End If
    End Sub
    ''' <summary>
    ''' Uses the 3rd, 85th and 97th BMI percentiles for the child's age and gender as section edges.
    ''' </summary>
    Sub ChildBMIChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim Chart As New clsBarChart()
        Dim Age As Single = Measurement.GetUser.Age
        Dim Gender As Integer = Measurement.GetUser.Gender
        Dim P3 As Single, P85 As Single, P97 As Single
        Dim StartBar As Single = 0
        ' Reads the child BMI percentiles from the local Jet database; the reader and connection
        ' are closed once the values are read.
        Dim mConnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<password>;")
        mConnection.Open()
        ' cmd and dr are declared outside this method, so they are shared with the rest of the
        ' class. The row matched is the one whose Age_Min <= age < Age_Max.
        cmd = New OleDb.OleDbCommand("SELECT * FROM tblBMI WHERE Age_Min<=? AND Age_Max>? AND Gender=?", mConnection)
        ' OleDb binds "?" placeholders by position and ignores the parameter names. These three
        ' calls must therefore stay in the same order as the placeholders in the query.
        cmd.Parameters.AddWithValue("@AgeMin", Age)
        cmd.Parameters.AddWithValue("@AgeMax", Age)
        cmd.Parameters.AddWithValue("@Gender", Gender)
        dr = cmd.ExecuteReader()
        dr.Read()
        ' The columns are read by position from SELECT *, so columns 4, 5 and 6 must stay P3, P85
        ' and P97 in the table layout.
        P3 = dr.Item(4)
        P85 = dr.Item(5)
        P97 = dr.Item(6)
        dr.Close()
        mConnection.Close()
        ' The range pads the percentiles: with P3=14 and P97=22 the bar runs from 8.4 to 28.6.
        StartBar = P3 * 0.6
        Dim EndBar As Single = P97 * 1.3
        With Chart
            .Width = 530
            .Height = 60
            .ColorBarHeightStart = 13
            .ColorBarHeightEnd = 60
            .MiddleBarStart = 20
            .BackgroundColor = Color.White
            .LabelColor = Color.Black
            .LabelFont = New Font("Arial", 9, FontStyle.Bold)
            .Create()
            .StartValue = StartBar
            .MaxValue = EndBar
            .AddSection(StartBar, P3, ColorTranslator.FromWin32(3553013), "תת משקל", Format(P3, "#,#.0"))
            .AddSection(P3, P85, ColorTranslator.FromWin32(13364139), "משקל תקין", Format(P85, "#,#.0"))
            .AddSection(P85, P97, ColorTranslator.FromWin32(15050386), "משקל יתר" & Environment.NewLine & "אחוזון 85-95", Format(P97, "#,#.0"))
            .AddSection(P97, EndBar, ColorTranslator.FromWin32(9628661), "    השמנה" & Environment.NewLine & "אחוזון 95 ומעלה", "")
            .AddMiddleBar(Measurement.BMI, Color.DarkBlue, 9, Format(Measurement.BMI, "#,#.0"))
            .Save("ReportsTemp\" & ChartName & ".png")
        End With
    End Sub
    ''' <summary>
    ''' The systolic pressure scale is fixed at 70 to 230 and cut at 140 and 160. The chart is drawn
    ''' at height 50 instead of 60.
    ''' </summary>
    Sub SystolicChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim Chart As New clsBarChart()
        With Chart
            .Width = 530
            .Height = 50
            .ColorBarHeightStart = 13
            .ColorBarHeightEnd = 60
            .MiddleBarStart = 20
            .BackgroundColor = Color.White
            .LabelColor = Color.Black
            .LabelFont = New Font("Arial", 9, FontStyle.Bold)
            .Create()
            .StartValue = 70
            .MaxValue = 230
            ' .StartValue and .MaxValue are read back from the chart, so the outer sections always
            ' touch the configured ends.
            .AddSection(.StartValue, 140, ColorTranslator.FromWin32(15050386), "נורמאלי", Format(140, "#,#"))
            .AddSection(140, 160, ColorTranslator.FromWin32(9628661), "גבולי", Format(160, "#,#"))
            .AddSection(160, .MaxValue, ColorTranslator.FromWin32(3553013), "גבוה", "")
            .AddMiddleBar(Measurement.SystolicPressure, Color.DarkBlue, 9, Format(Measurement.SystolicPressure, "#,#"))
            .Save("ReportsTemp\" & ChartName & ".png")
        End With
    End Sub
    ''' <summary>
    ''' The diastolic pressure scale is fixed at 40 to 140 and cut at 90 and 95, in the same style
    ''' as SystolicChart.
    ''' </summary>
    Sub DiastolicChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim Chart As New clsBarChart()
        With Chart
            .Width = 530
            .Height = 50
            .ColorBarHeightStart = 13
            .ColorBarHeightEnd = 60
            .MiddleBarStart = 20
            .BackgroundColor = Color.White
            .LabelColor = Color.Black
            .LabelFont = New Font("Arial", 9, FontStyle.Bold)
            .Create()
            .StartValue = 40
            .MaxValue = 140
            .AddSection(.StartValue, 90, ColorTranslator.FromWin32(15050386), "נורמאלי", Format(90, "#,#"))
            .AddSection(90, 95, ColorTranslator.FromWin32(9628661), "גבולי", Format(95, "#,#"))
            .AddSection(95, .MaxValue, ColorTranslator.FromWin32(3553013), "גבוה", "")
            .AddMiddleBar(Measurement.DiastolicPressure, Color.DarkBlue, 9, Format(Measurement.DiastolicPressure, "#,#"))
            .Save("ReportsTemp\" & ChartName & ".png")
        End With
    End Sub
    ''' <summary>
    ''' Builds a 130x130 pie chart of essential, excess and reserve fat, water, and lean mass
    ''' without water. The image is written to a fixed file name.
    ''' </summary>
    Sub BodyFatDistro(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim Chart As New Graphing.V2.Pie.PieChart
        With Chart
            .ImageSize = New System.Drawing.Size(130, 130)
            .AutoSize = False
            .Color = System.Drawing.ColorTranslator.FromHtml("#DDDDDD")
            .GraphBorder = True
            .PieSliceCollection.Add(New Pie.PieSlice(Measurement.FatEssential, ColorTranslator.FromWin32(13364395)))
            .PieSliceCollection.Add(New Pie.PieSlice(Measurement.FatExcessive, ColorTranslator.FromWin32(4210816)))
            .PieSliceCollection.Add(New Pie.PieSlice(Measurement.FatReserve, ColorTranslator.FromWin32(10142702)))
            .PieSliceCollection.Add(New Pie.PieSlice(Measurement.Water, ColorTranslator.FromWin32(RGB(130, 190, 250))))
            ' Water is taken out of the lean percentage so that the water slice and the remaining
            ' lean slice do not count the same share twice.
            .PieSliceCollection.Add(New Pie.PieSlice(Measurement.LeanPercent - Measurement.Water, ColorTranslator.FromWin32(RGB(240, 240, 160))))

        End With
        Graphing.V2.Render.DrawChart(Chart).Save("ReportsTemp\ShortReport_BodyFatDistro.png")
    End Sub
    ''' <summary>
    ''' The scale starts at 0. Adults end at S6 and under-18s at 120% of S5, and either end is
    ''' raised to 120% of the body fat if that is higher. For example, a child with S5=30 and body
    ''' fat 40 gets 48.
    ''' </summary>
    Sub BodyFatChart(ByVal Measurement As clsMeasurement, ByVal ChartName As String)
        Dim Chart As New clsBarChart()
        Dim oUser As clsUser = Measurement.GetUser()
        Dim oBodyFatRecommend As clsBodyFatRecommend = oUser.GetBodyFatRecommend()
        Dim tStartValue As Single
        Dim tMaxValue As Single
        With Chart
            .Width = 530
            .Height = 60
            .ColorBarHeightStart = 13
            .ColorBarHeightEnd = 60
            .MiddleBarStart = 20
            .BackgroundColor = Color.White
            .LabelColor = Color.Black
            .LabelFont = New Font("Arial", 8, FontStyle.Bold)
            .Create()
            tStartValue = 0
            .StartValue = tStartValue
            tMaxValue = oBodyFatRecommend.S6
            If Measurement.GetUser.Age < 18 Then
                tMaxValue = oBodyFatRecommend.S5 * 1.2
            End If
            If Measurement.BodyFat > tMaxValue Then tMaxValue = Measurement.BodyFat * 1.2
            .MaxValue = tMaxValue

        End With
        With oBodyFatRecommend
            If Measurement.GetUser.Age < 18 Then
                ' Under-18s get six sections from 0 to the maximum. Their labels show the rounded
                ' threshold with one decimal and a percent sign.
                Chart.AddSection(Math.Round(tStartValue), Math.Round(.S1), ColorTranslator.FromWin32(3553013), "מאוד" & Environment.NewLine & "נמוך", Format(Math.Round(.S1), "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S1), Math.Round(.S2), ColorTranslator.FromWin32(15050386), "נמוך", Format(Math.Round(.S2), "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S2), Math.Round(.S3), ColorTranslator.FromWin32(13364395), "תקין", Format(Math.Round(.S3), "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S3), Math.Round(.S4), ColorTranslator.FromWin32(9628661), "גבוה" & Environment.NewLine & "במקצת", Format(Math.Round(.S4), "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S4), Math.Round(.S5), ColorTranslator.FromWin32(10142702), "גבוה", Format(Math.Round(.S5), "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S5), Math.Round(tMaxValue), ColorTranslator.FromWin32(3553013), "גבוה" & Environment.NewLine & "מאוד", "")
                Chart.AddMiddleBar(Measurement.BodyFat, Color.DarkBlue, 9, Format(Measurement.BodyFat, "#,#.0") & " %")
            Else
                ' Adults get four sections that begin at the rounded S1, so no section covers the
                ' span from 0 to S1. Their labels show the unrounded thresholds.
                Chart.AddSection(Math.Round(.S1), Math.Round(.S2), Drawing.Color.FromArgb(0, 133, 202), "נמוך", Format(.S2, "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S2), Math.Round(.S3), Drawing.Color.FromArgb(0, 133, 40), "תקין", Format(.S3, "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S3), Math.Round(.S4), Drawing.Color.FromArgb(236, 210, 1), "גבוה", Format(.S4, "#,#.0") & "%")
                Chart.AddSection(Math.Round(.S4), Math.Round(tMaxValue), Drawing.Color.FromArgb(201, 36, 34), "גבוה" & Environment.NewLine & "מאוד", "")
                Chart.AddMiddleBar(Measurement.BodyFat, Color.DarkBlue, 9, Format(Measurement.BodyFat, "#,#.0") & " %")
            End If

        End With
        Chart.Save("ReportsTemp\" & ChartName & ".png")
    End Sub
    ''' <summary>
    ''' Shows the basic report only when a measurement is selected; otherwise it shows the
    ''' configured system message.
    ''' </summary>
    Private Sub btnViewBasicReport_Click(sender As Object, e As EventArgs)
        If GetSelectedMeasurement() Is Nothing = False Then
            Dim RptContent As String = GetReportContent("Basic_Report")
            Dim Measurement As clsMeasurement = GetSelectedMeasurement()
            ' The template text is loaded by name, then the values of the selected measurement are
            ' put into it before it is displayed.
            RptContent = ReplaceReportValues(RptContent, Measurement, "")
            ViewReport(RptContent)
        Else
            MsgBox(GetSystemMessage("MeasurementsManagement.ViewBasicReport.NoMeasurementSelected"))
        End If
    End Sub
    Private Sub btnViewComparisonReport_Click(sender As Object, e As EventArgs)

    End Sub

End Class
