' Builds the text and chart pieces for measurement reports and handles selection events on the
' measurement list. GetFoodAmount fills a row template once per food amount loaded for a calorie
' level and group. The line-chart methods all follow the same steps: find the date span with
' GetFirstDate and GetLastDate, pad it, and set up the chart through LineChartCreateBasic. They
' then add date labels and points, add value labels through LineChartAddVerticalBorderValues, and
' save a PNG under ReportsTemp. The list and button handlers read the current selection through
' GetSelectedMeasurement and GetSelectedMeasurements before opening a report or dialog.
Imports Dordania.Application.DB.Interface
Imports System.Math
Imports Dordania.Application.UnitScan
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Charts
Imports Graphing.V2

Partial Public Class MeasurementsManagment
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns one filled template row per food amount, each followed by a newline. When the load
  ''' finds no rows, the loop never runs and the uninitialised string is returned as Nothing.
  ''' </summary>
  Public Function GetFoodAmount(ByVal Calories As Integer, ByVal GroupName As String)
    Dim TotalFoodAmounts As String
    Dim FoodAmountCOL As New clsFoodTypeAmountCOL(DBConnectStat)
    Dim FoodAmount As clsFoodTypeAmount, Temp As String, FoodType As clsFoodType
    Dim FoodTypeCOL As New clsFoodTypeCOL(DBConnectStat)
    Dim RowTemplate As String = CType(GetSystemMessage("FoodAmountType.RowTemplate"), String)
    ' All food types are loaded up front so that each amount row can be matched to its type inside
    ' the loop without another query.
    FoodTypeCOL.LoadALL()

    FoodAmountCOL.LoadByCaloriesGroupName(Calories, GroupName)
    For Each FoodAmount In FoodAmountCOL
      ' Each row starts from a fresh copy of the template, because ReplaceReportValue rewrites
      ' Temp in place.
      Temp = RowTemplate

      FoodType = FoodTypeCOL.ItemByFoodTypeID(FoodAmount)
      ReplaceReportValue(Temp, "Title", FoodType.Title)
      ReplaceReportValue(Temp, "Amount", Format(FoodAmount.Amount, FoodType.AmountFormat))
      ReplaceReportValue(Temp, "AmountTitle", FoodType.AmountTitle)
      ' CalValue is the amount times a fixed multiplier chosen by food type ID. For example, type
      ' 3 with amount 2 gives 85 * 2 = 170. An ID outside 1 to 6 matches no case, so that row
      ' keeps its CalValue placeholder unreplaced.
      Select Case FoodType.FoodTypeID
        Case 1 'Proteins
          ReplaceReportValue(Temp, "CalValue", 70 * FoodAmount.Amount)
        Case 2 'Sugars
          ReplaceReportValue(Temp, "CalValue", 70 * FoodAmount.Amount)
        Case 3 'Fats
          ReplaceReportValue(Temp, "CalValue", 85 * FoodAmount.Amount)
        Case 4 'Bread
          ReplaceReportValue(Temp, "CalValue", 20 * FoodAmount.Amount)
        Case 5 'Extra
          ReplaceReportValue(Temp, "CalValue", 45 * FoodAmount.Amount)
        Case 6 'Salads
          ReplaceReportValue(Temp, "CalValue", 40 * FoodAmount.Amount)
      End Select
      TotalFoodAmounts &= Temp & vbNewLine
    Next

    Return TotalFoodAmounts
  End Function


  ''' <summary>
  ''' Draws a two-point line from the measurement's current weight to its calculated optimal weight.
  ''' The horizontal axis is in days from AddDate. The image is saved as
  ''' ReportsTemp\OptimalWeight.png, and each call overwrites the previous file.
  ''' </summary>
  Private Sub MakeOptimalChart(ByVal Measurement As clsMeasurement)
    Dim TitleFont As New Font("Arial", 8, FontStyle.Bold)

    Dim FirstWeigth As Double = Measurement.Weight
    Dim OptimalWeight As Double = Measurement.CalcOptimalWeight
    Dim OptimalTime As Double = Measurement.CalcOptimalTime

    '-------------------------------------------------
    Dim OptimalChart As New clsLineChart

    Dim MaxDiff = New TimeSpan(CType(OptimalTime * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = Measurement.AddDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = Measurement.AddDate.AddDays(OptimalTime).Add(MaxDiff)


    With OptimalChart
      .BackgroundColor = Color.WhiteSmoke
      .Height = 180
      .Width = 224
      .ContentHorizontalBegin = 60
      .ContentVerticalBegin = 40
      .ContentBorderColor = Color.Black
      .ContentInnerColor = Color.White
      .ContentBorderWidth = 2
      .BorderValueTextColor = Color.Black
      .BorderValueFont = TitleFont

      ' The day axis runs one day past each end, so the points at 0 and OptimalTime do not sit on
      ' the content border.
      .HorizontalMinValue = -1
      .HorizontalMaxValue = OptimalTime + 1
      ' Both weights are rounded to the nearest ten, then widened by ten on each side. With
      ' weights 93 and 78, this gives 78 → 80 - 10 = 70 and 93 → 90 + 10 = 100. Math.Round uses
      ' banker's rounding by default, so 85 / 10 = 8.5 rounds to 8.
      .VerticalMinValue = Round(Min(FirstWeigth, OptimalWeight) / 10, 0) * 10 - 10
      .VerticalMaxValue = Round(Max(FirstWeigth, OptimalWeight) / 10, 0) * 10 + 10
      ' Create runs after the axis ranges are set. All labels and points below are added
      ' afterwards, in the chart's value coordinates.
      .Create()

      .AddHorizontalBorderValue(0, " " & Measurement.AddDate.ToShortDateString)
      .AddHorizontalBorderValue(OptimalTime, " " & Measurement.AddDate.AddDays(OptimalTime).ToShortDateString)
      ' Weight labels are placed every 5 kg, starting one step above the minimum and stopping
      ' before the maximum. A 70 to 100 range gets labels at 75, 80, 85, 90 and 95.
      Dim Increment As Double = 5
      Dim Val As Double = .VerticalMinValue + Increment
      Do While Val < .VerticalMaxValue
        .AddVerticalBorderValue(Val, Format(Val, "# kg"))
        Val += Increment
      Loop

      .AddPoint(0, FirstWeigth)

      .AddPoint(OptimalTime, OptimalWeight)

      .GetImage.Save("ReportsTemp\OptimalWeight.png")
    End With

  End Sub


  ''' <summary>
  ''' Finds the earliest AddDate with a linear scan. The collection must hold at least one
  ''' measurement, because item 0 seeds the result.
  ''' </summary>
  Private Function GetFirstDate(ByVal MeasurementCOL As clsMeasurementCOL) As Date
    Dim Measurement As clsMeasurement
    Dim FirstDate As Date = MeasurementCOL(0).AddDate
    For Each Measurement In MeasurementCOL
      If Measurement.AddDate < FirstDate Then FirstDate = Measurement.AddDate
    Next
    Return FirstDate
  End Function


  ''' <summary>
  ''' Finds the latest AddDate in the same way as GetFirstDate, so it carries the same non-empty
  ''' requirement.
  ''' </summary>
  Public Function GetLastDate(ByVal MeasurementCOL As clsMeasurementCOL) As Date

    Dim Measurement As clsMeasurement
    Dim LastDate As Date = MeasurementCOL(0).AddDate
    For Each Measurement In MeasurementCOL
      If Measurement.AddDate > LastDate Then LastDate = Measurement.AddDate
    Next
    Return LastDate

  End Function

  ''' <summary>
  ''' Charts body fat over time. The other LineChart methods repeat this flow and differ only in the
  ''' measurement field they plot and the label format.
  ''' </summary>
  Sub LineChartBodyFat(ByVal MeasurementCOL As clsMeasurementCOL, ByVal ChartName As String, ByVal Height As Double, ByVal Width As Double)
    Dim MinDate As Date = GetFirstDate(MeasurementCOL)
    Dim MaxDate As Date = GetLastDate(MeasurementCOL)
    Dim MaxValue As Double = MeasurementCOL(0).BodyFat
    Dim MinValue As Double = MeasurementCOL(0).BodyFat
    Dim Measurement As clsMeasurement

    ' The minimum and maximum body fat values set the vertical range, which is padded to 90% and
    ' 110% below.
    For Each Measurement In MeasurementCOL
      If Measurement.BodyFat > MaxValue Then MaxValue = Measurement.BodyFat
      If Measurement.BodyFat < MinValue Then MinValue = Measurement.BodyFat
    Next
    '-------------------------------------------------

    Dim LineChart As New clsLineChart

    ' The date span is padded on both sides by 10% of its whole days, with a floor of one day.
    ' CType to Integer rounds rather than truncates: a 47-day span gives 4.7, which becomes a
    ' 5-day pad and a 57-day axis.
    Dim MaxDiff = New TimeSpan(CType(CType(MaxDate.Subtract(MinDate).TotalDays, Integer) * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = MinDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = MaxDate.Add(MaxDiff)

    ' The horizontal axis starts at 0, which is the padded first date. Its length is the padded
    ' span in days.
    LineChartCreateBasic(LineChart, Height, Width, 0, YearMaxValue.Subtract(YearMinValue).TotalDays, MinValue * 0.9, MaxValue * 1.1)
    For Each Measurement In MeasurementCOL
      ' Each measurement gets a date label and a point at its day offset from the padded start, so
      ' label and point line up on the same x value.
      LineChart.AddHorizontalBorderValue(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), " " & Measurement.AddDate.ToShortDateString)
      LineChart.AddPoint(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), Measurement.BodyFat)
    Next

    LineChartAddVerticalBorderValues(LineChart, "#,0.0")

    ' The file name comes from ChartName, so callers choose which PNG in ReportsTemp is written or
    ' overwritten.
    LineChart.GetImage.Save("ReportsTemp\" & ChartName & ".png")
    LineChart = Nothing
  End Sub

  ''' <summary>
  ''' Charts BMI over time, using the same range, padding and labelling steps as LineChartBodyFat.
  ''' </summary>
  Sub LineChartBMI(ByVal MeasurementCOL As clsMeasurementCOL, ByVal ChartName As String, ByVal Height As Double, ByVal Width As Double)
    Dim MinDate As Date = GetFirstDate(MeasurementCOL)
    Dim MaxDate As Date = GetLastDate(MeasurementCOL)
    Dim MaxValue As Double = MeasurementCOL(0).BMI
    Dim MinValue As Double = MeasurementCOL(0).BMI
    Dim Measurement As clsMeasurement

    For Each Measurement In MeasurementCOL
      If Measurement.BMI > MaxValue Then MaxValue = Measurement.BMI
      If Measurement.BMI < MinValue Then MinValue = Measurement.BMI
    Next
    '-------------------------------------------------

    Dim LineChart As New clsLineChart

    Dim MaxDiff = New TimeSpan(CType(CType(MaxDate.Subtract(MinDate).TotalDays, Integer) * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = MinDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = MaxDate.Add(MaxDiff)

    LineChartCreateBasic(LineChart, Height, Width, 0, YearMaxValue.Subtract(YearMinValue).TotalDays, MinValue * 0.9, MaxValue * 1.1)
    For Each Measurement In MeasurementCOL
      LineChart.AddHorizontalBorderValue(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), " " & Measurement.AddDate.ToShortDateString)
      LineChart.AddPoint(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), Measurement.BMI)
    Next

    LineChartAddVerticalBorderValues(LineChart, "#,0.0")

    LineChart.GetImage.Save("ReportsTemp\" & ChartName & ".png")
    LineChart = Nothing
  End Sub

  ''' <summary>
  ''' Charts the CIntake field. Its value is converted to Single before plotting, with the same
  ''' padding and labels as the other line charts.
  ''' </summary>
  Sub LineChartCIntake(ByVal MeasurementCOL As clsMeasurementCOL, ByVal ChartName As String, ByVal Height As Double, ByVal Width As Double)
    Dim MinDate As Date = GetFirstDate(MeasurementCOL)
    Dim MaxDate As Date = GetLastDate(MeasurementCOL)
    Dim MaxValue As Double = MeasurementCOL(0).CIntake
    Dim MinValue As Double = MeasurementCOL(0).CIntake
    Dim Measurement As clsMeasurement

    For Each Measurement In MeasurementCOL
      If Measurement.CIntake > MaxValue Then MaxValue = Measurement.CIntake
      If Measurement.CIntake < MinValue Then MinValue = Measurement.CIntake
    Next
    '-------------------------------------------------

    Dim LineChart As New clsLineChart

    Dim MaxDiff = New TimeSpan(CType(CType(MaxDate.Subtract(MinDate).TotalDays, Integer) * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = MinDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = MaxDate.Add(MaxDiff)

    LineChartCreateBasic(LineChart, Height, Width, 0, YearMaxValue.Subtract(YearMinValue).TotalDays, MinValue * 0.9, MaxValue * 1.1)
    For Each Measurement In MeasurementCOL
      LineChart.AddHorizontalBorderValue(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), " " & Measurement.AddDate.ToShortDateString)
      LineChart.AddPoint(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), CType(Measurement.CIntake, Single))
    Next

    LineChartAddVerticalBorderValues(LineChart, "#,0.0")

    LineChart.GetImage.Save("ReportsTemp\" & ChartName & ".png")
    LineChart = Nothing
  End Sub

  ''' <summary>
  ''' Charts the ScopeAbdomen field. A zero value still enters the minimum and maximum scan, which
  ''' then pulls the lower bound to 0.
  ''' </summary>
  Sub LineChartWaist(ByVal MeasurementCOL As clsMeasurementCOL, ByVal ChartName As String, ByVal Height As Double, ByVal Width As Double)
    Dim MinDate As Date = GetFirstDate(MeasurementCOL)
    Dim MaxDate As Date = GetLastDate(MeasurementCOL)
    Dim MaxValue As Double = MeasurementCOL(0).ScopeAbdomen
    Dim MinValue As Double = MeasurementCOL(0).ScopeAbdomen
    Dim Measurement As clsMeasurement

    For Each Measurement In MeasurementCOL
      If Measurement.ScopeAbdomen > MaxValue Then MaxValue = Measurement.ScopeAbdomen
      If Measurement.ScopeAbdomen < MinValue Then MinValue = Measurement.ScopeAbdomen
    Next
    '-------------------------------------------------

    Dim LineChart As New clsLineChart

    Dim MaxDiff = New TimeSpan(CType(CType(MaxDate.Subtract(MinDate).TotalDays, Integer) * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = MinDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = MaxDate.Add(MaxDiff)

    LineChartCreateBasic(LineChart, Height, Width, 0, YearMaxValue.Subtract(YearMinValue).TotalDays, MinValue * 0.9, MaxValue * 1.1)
    For Each Measurement In MeasurementCOL
      LineChart.AddHorizontalBorderValue(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), " " & Measurement.AddDate.ToShortDateString)
      ' Measurements whose ScopeAbdomen evaluates to zero still get a date label but no point, so
      ' the line joins only the measured values.
      If Val(Measurement.ScopeAbdomen) = 0 Then Continue For
      LineChart.AddPoint(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), CType(Measurement.ScopeAbdomen, Single))
    Next

    LineChartAddVerticalBorderValues(LineChart, "#,0.0")

    LineChart.GetImage.Save("ReportsTemp\" & ChartName & ".png")
    LineChart = Nothing
  End Sub

  ''' <summary>
  ''' Charts weight with the shared flow. Only this chart adds a unit suffix to its value labels.
  ''' </summary>
  Sub LineChartWeight(ByVal MeasurementCOL As clsMeasurementCOL, ByVal ChartName As String, ByVal Height As Double, ByVal Width As Double)
    Dim MinDate As Date = GetFirstDate(MeasurementCOL)
    Dim MaxDate As Date = GetLastDate(MeasurementCOL)
    Dim MaxValue As Double = MeasurementCOL(0).Weight
    Dim MinValue As Double = MeasurementCOL(0).Weight
    Dim Measurement As clsMeasurement

    For Each Measurement In MeasurementCOL
      If Measurement.Weight > MaxValue Then MaxValue = Measurement.Weight
      If Measurement.Weight < MinValue Then MinValue = Measurement.Weight
    Next
    '-------------------------------------------------

    Dim LineChart As New clsLineChart

    Dim MaxDiff = New TimeSpan(CType(CType(MaxDate.Subtract(MinDate).TotalDays, Integer) * 0.1, Integer), 0, 0, 0)
    If MaxDiff.TotalDays < 1 Then MaxDiff = New TimeSpan(1, 0, 0, 0)
    Dim YearMinValue As Date = MinDate.Subtract(MaxDiff)
    Dim YearMaxValue As Date = MaxDate.Add(MaxDiff)

    LineChartCreateBasic(LineChart, Height, Width, 0, YearMaxValue.Subtract(YearMinValue).TotalDays, MinValue * 0.9, MaxValue * 1.1)
    For Each Measurement In MeasurementCOL
      LineChart.AddHorizontalBorderValue(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), " " & Measurement.AddDate.ToShortDateString)
      LineChart.AddPoint(CType(Measurement.AddDate.Subtract(YearMinValue).TotalDays, Single), Measurement.Weight)
    Next

    LineChartAddVerticalBorderValues(LineChart, "#,0.0 KG")
    LineChart.GetImage.Save("ReportsTemp\" & ChartName & ".png")
    LineChart = Nothing
  End Sub


  Private Sub btnViewProgressReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub



  ''' <summary>
  ''' Applies the shared look and axis ranges to a line chart, then calls Create. Callers pass
  ''' Double sizes, which convert implicitly to these Integer parameters. Labels and points are
  ''' added by the callers only after this returns.
  ''' </summary>
  Sub LineChartCreateBasic(ByVal LineChart As clsLineChart, ByVal Height As Integer, _
  ByVal Width As Integer, ByVal HorizontalMinValue As Single, _
  ByVal HorizontalMaxValue As Single, ByVal VerticalMinValue As Single, _
  ByVal VerticalMaxValue As Single)

    Dim TitleFont As New Font("Arial", 8, FontStyle.Bold)
    With LineChart
      .BackgroundColor = Color.WhiteSmoke
      .Height = Height
      .Width = Width
      .ContentHorizontalBegin = 60
      ' The content area starts 53 pixels down here, compared with 40 in MakeOptimalChart.
      .ContentVerticalBegin = 53
      .ContentBorderColor = Color.Black
      .ContentInnerColor = Color.White
      .ContentBorderWidth = 2
      .BorderValueTextColor = Color.Black
      .BorderValueFont = TitleFont

      .HorizontalMinValue = HorizontalMinValue
      .HorizontalMaxValue = HorizontalMaxValue
      .VerticalMinValue = VerticalMinValue
      .VerticalMaxValue = VerticalMaxValue
      .Create()
    End With
  End Sub

  ''' <summary>
  ''' Splits the vertical range into ten steps and labels each inner step. Any label that would fall
  ''' within 0.7 of a step of the maximum is skipped. For a 72 to 99 range, the step is 2.7, so
  ''' labels run from 74.7 up to 96.3: nine in all.
  ''' </summary>
  Sub LineChartAddVerticalBorderValues(ByVal LineChart As clsLineChart, ByVal ValueFormat As String)
    Dim Increment As Double = (LineChart.VerticalMaxValue - LineChart.VerticalMinValue) / 10

    Dim Val As Double = LineChart.VerticalMinValue + Increment
    Do While Val < LineChart.VerticalMaxValue - (Increment * 0.7)
      LineChart.AddVerticalBorderValue(CType(Val, Single), Format(Val, ValueFormat))
      Val += Increment
    Loop
  End Sub


  ''' <summary>
  ''' Opens the kiosk report for exactly one selected measurement. It fills the report template with
  ''' that measurement's values and writes four chart images before the report is shown.
  ''' </summary>
  Sub btnKiosk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' An empty selection and a multiple selection each get their own message, and the handler
    ' returns before any report work starts.
    If GetSelectedMeasurement Is Nothing Then
      MsgBox(GetSystemMessage("MeasurementsManagement.ViewBasicReport.NoMeasurementSelected")) : Exit Sub
    ElseIf GetSelectedMeasurements.Count <> 1 Then
      MsgBox(GetSystemMessage("MeasurementsManagement.ViewBasicReport.SelectSingleMeasurement")) : Exit Sub
    End If

    Dim ReportContent As String = GetReportContent("Kiosk_Report")
    Dim Measurement As clsMeasurement = GetSelectedMeasurement()
    Dim User As clsUser = Measurement.GetUser
    Dim FBRecommend As clsBodyFatRecommend = User.GetBodyFatRecommend

    ' The template placeholders are replaced before the charts are saved, and ViewReport runs
    ' last, after all image files have been written.
    ReportContent = ReplaceReportValues(ReportContent, Measurement, "")
    BodyFatChart(Measurement, "ShortReport_BodyFat")
    BMIChart(Measurement, "ShortReport_BMI")
    SystolicChart(Measurement, "Systolic")
    DiastolicChart(Measurement, "Diastolic")

    ViewReport(ReportContent)
  End Sub

  ' Determine the selected measurement 
  ' Is it only one
  ' Initiate a new screen and fill it with the current measurement data
  Private Sub lstvwMeasurements_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvwMeasurements.DoubleClick

    ' A double-click with no selection, or with more than one item selected, does nothing.
    If GetSelectedMeasurement() Is Nothing Then Exit Sub
    If GetSelectedMeasurements.Count <> 1 Then Exit Sub

    Dim TempMeasurement As clsMeasurement = GetSelectedMeasurement()

    ' Initialization of a secondary "AddMeasurement screen " and data filling
    Dim AddMeasurement As New RenlaLix.AddMeasurement

    With AddMeasurement

      ' Fill the screen with the current data
      .CurrentUser = CurrentUser               ' The user data is required (as a parameter) for adaptation 
      .Measurement = TempMeasurement          ' The measurement data is required (as a parameter) for adaptation
      .AddType = 1                            ' 1 = for updating data
      .MenuCal = GetCalFood()
      .CalAct = GetCalAct()

      ' Insert details for the current measurement
      .dtpMeasurementAddDate.Enabled = False
      ' The date picker is disabled before it is filled, so the measurement's AddDate cannot be
      ' changed while editing.
      .dtpMeasurementAddDate.Value = TempMeasurement.AddDate
      .txtHeight.Text = TempMeasurement.Height
      .txtWeight.Text = TempMeasurement.Weight
      .txtScopeForearm.Text = Zero2Null(TempMeasurement.ScopeForearm)
      .txtScopeAbdomen.Text = Zero2Null(TempMeasurement.ScopeAbdomen)
      .txtScopeThighs.Text = Zero2Null(TempMeasurement.ScopeThighs)
      .txtScopeArmRested.Text = Zero2Null(TempMeasurement.ScopeArmRested)
      .txtScopeButtox.Text = Zero2Null(TempMeasurement.ScopeButtox)
      .txtBodyFat.Text = TempMeasurement.BodyFat

      .txtBMR.Text = Zero2Null(TempMeasurement.ManuBMR)
      .txtWater.Text = Zero2Null(TempMeasurement.ManuWater)
      .txtNewFoodCal.Text = TempMeasurement.ManuFoodCal


      .dtpNextVisit.Value = TempMeasurement.NextVisit
      .txtComments.Text = TempMeasurement.Comments
      .txtRecommendation.Text = TempMeasurement.Recommendation
      .txtSummary.Text = TempMeasurement.Summary

      ' ShowDialog blocks until the edit dialog closes, so the reload below sees any changes saved
      ' in it.
      .ShowDialog()

    End With
    ' The list is reloaded and redrawn whatever way the dialog was closed.
    LoadMeasurements()
    UpdateMeasurementList()
  End Sub


  ''' <summary>
  ''' Shows the comments, recommendation and summary of a single selected measurement, and clears
  ''' them for no selection or several.
  ''' </summary>
  Private Sub lstvwMeasurements_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvwMeasurements.SelectedIndexChanged
    Dim TempMeasurement As clsMeasurement = GetSelectedMeasurement()
    ' Or evaluates both sides, so GetSelectedMeasurements is called even when no measurement is
    ' selected.
    If (TempMeasurement Is Nothing) Or (GetSelectedMeasurements.Count <> 1) Then
      PrevDate = ""
      txtComments.Text = ""
      txtRecommendations.Text = ""
      txtSummary.Text = ""

    Else
      PrevDate = FormatDateTime(TempMeasurement.AddDate, DateFormat.ShortDate)
      txtComments.Text = TempMeasurement.Comments
      txtRecommendations.Text = TempMeasurement.Recommendation
      txtSummary.Text = TempMeasurement.Summary
    End If


    ' The group box caption joins PrevText with the selected date. When nothing single is
    ' selected, only PrevText and a trailing space remain.
    GroupBox2.Text = PrevText & " " & PrevDate
  End Sub

  ''' <summary>
  ''' Opens the health form modally, owned by this form, with the current user's ID number and names
  ''' already filled in.
  ''' </summary>
  Private Sub btnUpdateHealth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim NewForm As New frmHealth

    NewForm.StartPosition = FormStartPosition.CenterScreen
    NewForm.fldID.Text = CurrentUser.IDNumber
    NewForm.fldName.Text = CurrentUser.FirstName
    NewForm.fldLastName.Text = CurrentUser.LastName
    NewForm.ShowDialog(Me)
  End Sub

End Class
