' Fills a report template for one measurement by replacing named placeholders with the person's
' details, body-composition figures, fitness test results and rank labels, and by un-hiding
' conditional segments chosen from thresholds and application settings. All the work runs in
' ReplaceReportValues, which passes the same ReportTemplate variable to ReplaceReportValue and
' ReportUnHideSegment over and over and then returns it. Most values come from the clsMeasurement
' and the user it returns. Some come from form state (lstvFitness, GetCalAct, GetCalFood), global
' text settings, a body-rank collection and, for users under 18, a BMI table in a local Access
' database. ReplacePostFix is added only to some placeholder names, so a template can carry
' suffixed copies of just those fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Dordania.Application.DB.Interface
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Drawing.Printing
Imports System.Dynamic
Imports Dordania.Application.Protect
Imports System.Net.Mime.MediaTypeNames
Imports System.Web
Imports Dordania.Application.UnitScan

Partial Public Class MeasurementsManagment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the filled report text in one pass over the template. Measurement.GetUser must return
    ''' a user, because its fields are read straight away. With the default empty ReplacePostFix,
    ''' suffixed and plain placeholder names are the same. Several later steps depend on values set
    ''' earlier, such as CalOut, BodyRanks, BFR and DynamicK, so reorder them with care.
    ''' </summary>
    Public Function ReplaceReportValues(ReportTemplate As String, Measurement As clsMeasurement, Optional ReplacePostFix As String = "") As String

        ' The user is cached here, but several later lines call Measurement.GetUser again instead
        ' of using this variable.
        Dim User As clsUser = Measurement.GetUser


        ReplaceReportValue(ReportTemplate, "Name", User.FirstName & " " & User.LastName)
        ReplaceReportValue(ReportTemplate, "MeasurementDate", Measurement.AddDate.ToShortDateString)
        ReplaceReportValue(ReportTemplate, "IDNumber", User.IDNumber)
        ' Any gender value other than Male gets the second (female) label, so an unset gender is
        ' reported as female.
        If User.Gender = enmGender.Male Then
            ReplaceReportValue(ReportTemplate, "Gender", "זכר")
        Else
            ReplaceReportValue(ReportTemplate, "Gender", "נקבה")
        End If
        ReplaceReportValue(ReportTemplate, "Age", CStr(User.Age))
        ' The "#.0" format drops a leading zero and rounds to one decimal, so 72.46 becomes "72.5"
        ' and 0.4 becomes ".4". Height takes no postfix, while the weight and fat fields below do.
        ReplaceReportValue(ReportTemplate, "Height", Format(Measurement.Height, "#.0"))
        ReplaceReportValue(ReportTemplate, "Weight" & ReplacePostFix, Format(Measurement.Weight, "#.0"))
        ReplaceReportValue(ReportTemplate, "Fat" & ReplacePostFix, Format(Measurement.BodyFat, "#.0"))
        ReplaceReportValue(ReportTemplate, "FatVolume" & ReplacePostFix, Format(Measurement.FatWeight, "#.0"))
        ReplaceReportValue(ReportTemplate, "FatEssential", Format(Measurement.FatEssential, "#.0") & "")
        ReplaceReportValue(ReportTemplate, "FatExcessive", Format(Measurement.FatExcessive, "#.0") & "")
        ReplaceReportValue(ReportTemplate, "FatReserve", Format(Measurement.FatReserve, "#.0") & "")
        ReplaceReportValue(ReportTemplate, "Lean" & ReplacePostFix, Format(Measurement.LeanPercent, "#.0"))
        ReplaceReportValue(ReportTemplate, "LeanVolume" & ReplacePostFix, Format(Measurement.LeanWeight, "#.0"))
        ' Dry lean is the lean percentage minus the water percentage; for example, 75.0 - 55.0
        ' gives "20.0".
        ReplaceReportValue(ReportTemplate, "DryLean" & ReplacePostFix, Format(Measurement.LeanPercent - Measurement.Water(), "#.0"))
        ' "#,#.0" adds a thousands separator as well as one decimal, and "#,#" on the BMR rounds
        ' to a whole number.
        ReplaceReportValue(ReportTemplate, "BMI" & ReplacePostFix, Format(Measurement.BMI, "#,#.0"))
        ReplaceReportValue(ReportTemplate, "BMR" & ReplacePostFix, Format(Measurement.CalcBMR(), "#,#"))
        ReplaceReportValue(ReportTemplate, "Water", Format(Measurement.Water(), "#,#.0"))
        ReplaceReportValue(ReportTemplate, "WaterVolume", Format(Measurement.WaterVolume(), "#,#.0"))
        ReplaceReportValue(ReportTemplate, "CIntake" & ReplacePostFix, Format(Measurement.CIntake, "#,#"))

        Dim CalOut As Integer
        ' Daily calorie output is BMR plus BMR times E1, plus either the form's activity calories
        ' or, when those are 0, BMR times E2. For example, BMR 1500, E1 0.1 and activity 300 give
        ' 1500 + 150 + 300 = 1950. With no activity and E2 0.2, the result is also 1950. CInt
        ' rounds the sum to an integer.
        If Not GetCalAct() = 0 Then
            CalOut = CInt(Measurement.CalcBMR() + (Measurement.CalcBMR() * Measurement.E1) + GetCalAct())
            ReplaceReportValue(ReportTemplate, "CalOut" & ReplacePostFix, Format(CalOut, "#,#"))
        Else
            CalOut = CInt(Measurement.CalcBMR() + (Measurement.CalcBMR() * Measurement.E1) + (Measurement.CalcBMR() * Measurement.E2))
            ReplaceReportValue(ReportTemplate, "CalOut" & ReplacePostFix, Format(CalOut, "#,#"))
        End If

        ' The balance is the manually entered food calories minus CalOut, so 1800 against 1950
        ' gives -150. CalOut must be computed first.
        ReplaceReportValue(ReportTemplate, "CalBalance" & ReplacePostFix, CStr(FormatNotEmpty(Measurement.ManuFoodCal - CalOut, "#,#")))


        ' When the form reports no food calories, the measurement's own CIntake fills CalFood
        ' instead.
        If GetCalFood() = 0 Then
            ReplaceReportValue(ReportTemplate, "CalFood" & ReplacePostFix, Format(Measurement.CIntake, "#,#"))
        Else
            ReplaceReportValue(ReportTemplate, "CalFood" & ReplacePostFix, Format(GetCalFood(), "#,#"))
        End If

        ' ManuFoodCal is inserted as is, with no number format.
        ReplaceReportValue(ReportTemplate, "ManuFoodCal" & ReplacePostFix, Measurement.ManuFoodCal)

        ' The activity, consumption, balance and side fields are filled only when the fitness list
        ' has rows. Otherwise this function leaves those placeholders untouched.
        If lstvFitness.Items.Count > 0 Then

            ' Activity calories here add E1 and E2 from GetLastMeasurement, not from the
            ' Measurement passed in.
            ReplaceReportValue(ReportTemplate, "CalActivities" & ReplacePostFix, Format(GetCalAct() + GetLastMeasurement().E1 + GetLastMeasurement().E2, "#,#"))

            ReplaceReportValue(ReportTemplate, "CalCons" & ReplacePostFix, Format(GetCalCons(), "#,#"))
            ' The segment name is "Balance" followed by whatever GetBalance returns, so the
            ' template must hold a segment for each possible result.
            ReportUnHideSegment(ReportTemplate, "Balance" & GetBalance())
            ReplaceReportValue(ReportTemplate, "SideA" & ReplacePostFix, GetSideA())
            ReplaceReportValue(ReportTemplate, "SideB" & ReplacePostFix, GetSideB())

        End If

        ' The raw value goes through CStr before FormatNotEmpty, so that helper decides how an
        ' empty value looks.
        ReplaceReportValue(ReportTemplate, "LungCapacity" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.LungCapacity), "#,#.0"))

        ReplaceReportValue(ReportTemplate, "ElasticityRange" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.ElasticityRange), "#,#.0"))

        ReplaceReportValue(ReportTemplate, "Pushups" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.Pushups), "#,#"))


        ' BPS keeps the "not available" label unless both pressures are present. The three checks
        ' run from mild to severe, and each later match overwrites the earlier one. For example,
        ' 130/85 is normal, 150/85 is borderline, and 165/80 or 130/96 is high, because systolic
        ' >= 160 or diastolic >= 95 wins.
        Dim BPS As String = "<לא זמין>"

        If Not EmptyValue(Measurement.SystolicPressure) And Not EmptyValue(Measurement.DiastolicPressure) Then
            If Measurement.SystolicPressure < 140 And Measurement.DiastolicPressure < 90 Then
                BPS = "נורמאלי"
            End If
            If Measurement.SystolicPressure >= 140 Or Measurement.DiastolicPressure >= 90 Then
                BPS = "גבולי"
            End If
            If Measurement.SystolicPressure >= 160 Or Measurement.DiastolicPressure >= 95 Then
                BPS = "גבוה"
            End If
        End If
        ReplaceReportValue(ReportTemplate, "BloodPressureStatus" & ReplacePostFix, BPS)


        ReplaceReportValue(ReportTemplate, "SitUps" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.SitUps), "#,#"))
        ReplaceReportValue(ReportTemplate, "AerobicPulse" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.AerobicVo2Max), "#,#"))
        ReplaceReportValue(ReportTemplate, "HandGrip" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.HandGrip), "#,#.0"))


        ReplaceReportGlobalInfo(ReportTemplate)

        ' Rank thresholds are loaded once for the user's gender and age. Each test below resets
        ' Rank to "not available" and looks up a rank only when its value is not empty, so an
        ' empty test never reaches the lookup.
        Dim BodyRanks As New clsBodyRankCOL(DBConnectStat)
        BodyRanks.LoadByGenderAge(User.Gender, User.Age)

        Dim Rank As String = "<לא זמין>"

        If Not EmptyValue(Measurement.LungCapacity) Then
            Rank = BodyRanks.GetByLungCapacity(Measurement.LungCapacity).Rank
        End If
        ReplaceReportValue(ReportTemplate, "LungCapacityRank" & ReplacePostFix, Rank)

        Rank = "<לא זמין>"
        If Not EmptyValue(Measurement.AerobicVo2Max) Then
            Rank = BodyRanks.GetByAerobicPulse(Measurement.AerobicVo2Max).Rank
        End If
        ReplaceReportValue(ReportTemplate, "AerobicPulseRank" & ReplacePostFix, Rank)

        Rank = "<לא זמין>"
        If Not EmptyValue(Measurement.SitUps) Then
            Rank = BodyRanks.GetBySitUps(Measurement.SitUps).Rank
        End If
        ReplaceReportValue(ReportTemplate, "SitUpsRank" & ReplacePostFix, Rank)

        Rank = "<לא זמין>"
        If Not EmptyValue(Measurement.Pushups) Then
            ' Push-ups, hand grip and elasticity are ranked by form helpers, not by BodyRanks.
            Rank = GetPushupsRank(Measurement)
        End If
        ReplaceReportValue(ReportTemplate, "PushupsRank" & ReplacePostFix, Rank)

        Rank = "<לא זמין>"
        If Not EmptyValue(Measurement.HandGrip) Then
            Rank = GetHandGripRank(Measurement)
        End If
        ReplaceReportValue(ReportTemplate, "HandGripRank" & ReplacePostFix, Rank)

        Rank = "<לא זמין>"
        If Not EmptyValue(Measurement.ElasticityRange) Then
            Rank = GetElastRank(Measurement)
        End If
        ReplaceReportValue(ReportTemplate, "ElasticityRangeRank" & ReplacePostFix, Rank)

        ' Neither Select Case has a Case Else, so an enum value outside the three listed leaves
        ' the BodyFrame or DailyActivity placeholder unchanged.
        Select Case Measurement.BodyFrame
            Case enmBodyFrame.Small
                ReplaceReportValue(ReportTemplate, "BodyFrame", "קטן")
            Case enmBodyFrame.Medium
                ReplaceReportValue(ReportTemplate, "BodyFrame", "בינוני")
            Case enmBodyFrame.Large
                ReplaceReportValue(ReportTemplate, "BodyFrame", "גדול")
        End Select
        Select Case Measurement.DailyActivity
            Case enmDailyActivity.Light
                ReplaceReportValue(ReportTemplate, "DailyActivity", "קל")
            Case enmDailyActivity.Medium
                ReplaceReportValue(ReportTemplate, "DailyActivity", "מתון")
            Case enmDailyActivity.Heavy
                ReplaceReportValue(ReportTemplate, "DailyActivity", "קשה")
        End Select

        ' The exercise settings are stored as codes and turned into display text by the name
        ' helpers.
        ReplaceReportValue(ReportTemplate, "ExerciseFrequency", ExFrequency_Name(Measurement.ExerciseFrequency))
        ReplaceReportValue(ReportTemplate, "ExerciseIntensity", ExIntensity_Name(Measurement.ExerciseIntensity))
        ReplaceReportValue(ReportTemplate, "ExerciseDuration", ExDuration_Name(Measurement.ExerciseDuration))

        ReplaceReportValue(ReportTemplate, "GroupName", Measurement.GetUser.GroupName)

        ReplaceReportValue(ReportTemplate, "ReduceCalories" & ReplacePostFix, Format(Measurement.K, "#,#.0"))
        ReplaceReportValue(ReportTemplate, "ReduceWeight" & ReplacePostFix, Format(Measurement.DW, "#"))
        ' The optimal body fat shown is the midpoint of S2 and S3; for example, S2 18 and S3 24
        ' give 21. The empty format string gives general number formatting.
        ReplaceReportValue(ReportTemplate, "OptimalBodyFatCurrent" & ReplacePostFix, Format((Measurement.GetUser.GetBodyFatRecommend.S2 + Measurement.GetUser.GetBodyFatRecommend.S3) / 2, ""))
        ' This is the absolute gap between the measured fat and CalcAutoOptimalFat, rounded to a
        ' whole number by "#,#".
        ReplaceReportValue(ReportTemplate, "FatOptimalDifferent" & ReplacePostFix, Format(Abs(Measurement.BodyFat - Measurement.CalcAutoOptimalFat), "#,#"))

        ReplaceReportValue(ReportTemplate, "WeeksToReduceWeight" & ReplacePostFix, Format(Measurement.T, "#,#.0"))

        ' Exactly one of HaveTreatmentNote or HaveNoTreatmentNote is un-hidden. Line breaks in the
        ' note become <BR>. The next-visit line is added only when the visit falls strictly after
        ' the measurement date.
        If Measurement.Recommendation <> "" Then
            Dim NextVisitText As String = ""
            If Measurement.NextVisit > Measurement.AddDate Then
                NextVisitText = "<BR><BR><b>הזמנה לפגישה הבאה בתאריך:</b> " & Measurement.NextVisit.ToLongDateString & " <b>בשעה</b> " & Measurement.NextVisit.ToShortTimeString
            End If
            ReplaceReportValue(ReportTemplate, "TreatmentNoteNote", Measurement.Recommendation.Replace(vbCrLf, "<BR>") & NextVisitText)
            ReportUnHideSegment(ReportTemplate, "HaveTreatmentNote")
        Else
            ReportUnHideSegment(ReportTemplate, "HaveNoTreatmentNote")
        End If

        ' Summary line breaks are turned into HTML breaks, the same way as in the treatment note.
        ReplaceReportValue(ReportTemplate, "Summary", Measurement.Summary.Replace(vbCrLf, "<BR>"))
        ReplaceReportValue(ReportTemplate, "SystolicPressure", FormatNotEmpty(CStr(Measurement.SystolicPressure), "#,#"))
        ReplaceReportValue(ReportTemplate, "DiastolicPressure", FormatNotEmpty(CStr(Measurement.DiastolicPressure), "#,#"))
        ReplaceReportValue(ReportTemplate, "PulseInRest", FormatNotEmpty(CStr(Measurement.Pulse), "#,#"))

        ' Each of the four pairs un-hides exactly one segment. For app type "Diet", that gives
        ' DietType, NonSportType, NonFitnessType and NonHomeType.
        If GetAppType() <> "Diet" Then
            ReportUnHideSegment(ReportTemplate, "NonDietType")
        Else
            ReportUnHideSegment(ReportTemplate, "DietType")
        End If
        If GetAppType() <> "Sport" Then
            ReportUnHideSegment(ReportTemplate, "NonSportType")
        Else
            ReportUnHideSegment(ReportTemplate, "SportType")
        End If
        If GetAppType() <> "Fitness" Then
            ReportUnHideSegment(ReportTemplate, "NonFitnessType")
        Else
            ReportUnHideSegment(ReportTemplate, "FitnessType")
        End If
        If GetAppType() <> "Home" Then
            ReportUnHideSegment(ReportTemplate, "NonHomeType")
        Else
            ReportUnHideSegment(ReportTemplate, "HomeType")
        End If
        ' Any method other than "BMI" un-hides BodyMethod.
        If GetAppMethod() = "BMI" Then
            ReportUnHideSegment(ReportTemplate, "BMIMethod")
        Else
            ReportUnHideSegment(ReportTemplate, "BodyMethod")
        End If
        ' Age 18 is the same child/adult cutoff used later for the BMI table and the dynamic fat
        ' text.
        If Measurement.GetUser.Age < 18 Then
            ReportUnHideSegment(ReportTemplate, "Child")
        Else
            ReportUnHideSegment(ReportTemplate, "Adult")
        End If

        ' Each custom field's segment is un-hidden only when its value is non-empty. The value and
        ' its display name from the global text defaults are replaced either way.
        If Measurement.CustomData1 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData1")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData1", Measurement.CustomData1)
        ReplaceReportValue(ReportTemplate, "CustomDataField1", GetTextGlobalDefault("CustomData1.Name"))
        If Measurement.CustomData2 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData2")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData2", Measurement.CustomData2)
        ReplaceReportValue(ReportTemplate, "CustomDataField2", GetTextGlobalDefault("CustomData2.Name"))
        If Measurement.CustomData3 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData3")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData3", Measurement.CustomData3)
        ReplaceReportValue(ReportTemplate, "CustomDataField3", GetTextGlobalDefault("CustomData3.Name"))
        If Measurement.CustomData4 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData4")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData4", Measurement.CustomData4)
        ReplaceReportValue(ReportTemplate, "CustomDataField4", GetTextGlobalDefault("CustomData4.Name"))
        If Measurement.CustomData5 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData5")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData5", Measurement.CustomData5)
        ReplaceReportValue(ReportTemplate, "CustomDataField5", GetTextGlobalDefault("CustomData5.Name"))
        If Measurement.CustomData6 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData6")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData6", Measurement.CustomData6)
        ReplaceReportValue(ReportTemplate, "CustomDataField6", GetTextGlobalDefault("CustomData6.Name"))
        If Measurement.CustomData7 <> "" Then
            ReportUnHideSegment(ReportTemplate, "HaveCustomData7")
        End If
        ReplaceReportValue(ReportTemplate, "CustomData7", Measurement.CustomData7)
        ReplaceReportValue(ReportTemplate, "CustomDataField7", GetTextGlobalDefault("CustomData7.Name"))

        ReplaceReportValue(ReportTemplate, "ScopeArmRested", FormatNotEmpty(CStr(Measurement.ScopeArmRested), "#,#"))
        ReplaceReportValue(ReportTemplate, "ScopeAbdomen" & ReplacePostFix, FormatNotEmpty(CStr(Measurement.ScopeAbdomen), "#,#"))
        ReplaceReportValue(ReportTemplate, "ScopeThighs", FormatNotEmpty(CStr(Measurement.ScopeThighs), "#,#"))
        ' The abdomen-to-thigh ratio uses two decimals; for example, 90 / 60 gives "1.50".
        ReplaceReportValue(ReportTemplate, "ScopeAspect", FormatNotEmpty(CStr(Measurement.ScopeAbdomen / Measurement.ScopeThighs), "0.00"))
        ReplaceReportValue(ReportTemplate, "ResponseTime", FormatNotEmpty(CStr(Measurement.ResponseTime), "#,#"))
        ' CO and the ECG fields are inserted without any number format.
        ReplaceReportValue(ReportTemplate, "CO", CStr(Measurement.Co))
        ReplaceReportValue(ReportTemplate, "EkgRate", Measurement.EcgRate)
        ReplaceReportValue(ReportTemplate, "Axe", Measurement.EcgAxe)
        ReplaceReportValue(ReportTemplate, "Shape", Measurement.EcgShape)

        ' Weight Recomm

        Dim IW As clsIdleWeight = Measurement.GetIdleWeight

        ' W2 to W3 from the idle-weight record is the optimal weight range that the comparison
        ' below uses.
        ReplaceReportValue(ReportTemplate, "WeightOptimalStart", Format(IW.W2, "#,#"))
        ReplaceReportValue(ReportTemplate, "WeightOptimalEnd", Format(IW.W3, "#,#"))

        ' Below the range, the gap to W2 is shown, and above it, the gap to W3. Format with style
        ' 0 rounds to a whole number, so weight 55.4 against W2 60 shows "5". Inside the range,
        ' WeightOptimalDifferent is not filled here.
        If Measurement.Weight < IW.W2 Then
            ReportUnHideSegment(ReportTemplate, "WeightOptimalBelow" & ReplacePostFix)
            ReplaceReportValue(ReportTemplate, "WeightOptimalDifferent" & ReplacePostFix, Format(IW.W2 - Measurement.Weight, 0))
        ElseIf Measurement.Weight > IW.W3 Then
            ReportUnHideSegment(ReportTemplate, "WeightOptimalAbove" & ReplacePostFix)
            ReplaceReportValue(ReportTemplate, "WeightOptimalDifferent" & ReplacePostFix, Format(Measurement.Weight - IW.W3, 0))
        ElseIf Measurement.Weight >= IW.W2 And Measurement.Weight <= IW.W3 Then
            ReportUnHideSegment(ReportTemplate, "WeightOptimalIn" & ReplacePostFix)
        End If


        'Fat recomm

        Dim BFR As clsBodyFatRecommend = User.GetBodyFatRecommend

        ' Both bounds count as optimal here: fat equal to S2 or S3 un-hides FatOptimal.
        If Measurement.BodyFat < BFR.S2 Then
            ReportUnHideSegment(ReportTemplate, "FatBelowOptimal" & ReplacePostFix)
        ElseIf Measurement.BodyFat > BFR.S3 Then
            ReportUnHideSegment(ReportTemplate, "FatAboveOptimal" & ReplacePostFix)
        Else
            ReportUnHideSegment(ReportTemplate, "FatOptimal" & ReplacePostFix)
        End If

        'Fill BasicTests from/to patient

        ReplaceReportValue(ReportTemplate, "BloodPressure", FormatNotEmpty(CStr(Measurement.SystolicPressure), "#") & "/" & FormatNotEmpty(CStr(Measurement.DiastolicPressure), "#"))
        ReplaceReportValue(ReportTemplate, "Pulse", FormatNotEmpty(CStr(Measurement.Pulse), "#"))
        ReplaceReportValue(ReportTemplate, "Cholesterol", FormatNotEmpty(CStr(Measurement.CholesterolTotal), "#"))
        ' Any non-zero History or Smoker value counts as "yes".
        If Not Measurement.History = 0 Then
            ReplaceReportValue(ReportTemplate, "History", "כן")
        Else
            ReplaceReportValue(ReportTemplate, "History", "לא")
        End If

        If Not Measurement.Smoker = 0 Then
            ReplaceReportValue(ReportTemplate, "Smoker", "כן")
        Else
            ReplaceReportValue(ReportTemplate, "Smoker", "לא")
        End If

        ReplaceReportValue(ReportTemplate, "Glucose", FormatNotEmpty(CStr(Measurement.Glucose), "#"))
        ' Glucose units are stored as a code and turned into text by GetGlucoseUnits.
        ReplaceReportValue(ReportTemplate, "GlucoseUnits", GetGlucoseUnits(Measurement.GlucoseUnits))

        'Fill BasicTests to patient

        Dim PulseRank As String = "<לא זמין>"
        ' Pulse bands are above 40 for in range and above 90 for above range, so exactly 40 counts
        ' as below and exactly 90 as in range. A pulse of 95 is above range.
        If Not EmptyValue(Measurement.Pulse) Then
            PulseRank = "מתחת לטווח המומלץ"
            If Measurement.Pulse > 40 Then
                PulseRank = "בטווח המומלץ"
            End If
            If Measurement.Pulse > 90 Then
                PulseRank = "מעל לטווח המומלץ"
            End If
        End If
        ReplaceReportValue(ReportTemplate, "PulseInRestRank", PulseRank)

        'BMI recomm 

        Dim fBMI_Low As Single = (Measurement.Height / 100) ^ 2 * 20
        ' For adults, the range is BMI 20 to 25 turned into weight. At 175 cm this is 1.75^2 * 20
        ' = 61.25 kg and 1.75^2 * 25 ≈ 76.6 kg.
        Dim fBMI_High As Single = (Measurement.Height / 100) ^ 2 * 25

        If Measurement.GetUser.Age < 18 Then

            Dim age As Single = Measurement.GetUser.Age
            Dim gender As Integer = Measurement.GetUser.Gender
            ' The database file is named by a relative path, so it is resolved against the
            ' process's current directory.
            Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                "Data Source=Static.mdb;" &
                "Jet OLEDB:Database Password=<static-db-password>;"
            Dim dbConn As New OleDbConnection(strConn)
            Dim cmd As OleDbCommand = Nothing
            Dim dr As OleDbDataReader = Nothing
            Try
                dbConn.Open()
                ' OLE DB uses positional "?" parameters, so the three AddWithValue calls must stay
                ' in the order of the placeholders. Their names are ignored.
                cmd = New OleDbCommand("SELECT * FROM tblBMI WHERE Age_Min<=? AND Age_Max>? AND Gender=?", dbConn)
                cmd.Parameters.AddWithValue("@AgeMin", age)
                cmd.Parameters.AddWithValue("@AgeMax", age)
                cmd.Parameters.AddWithValue("@Gender", gender)
                dr = cmd.ExecuteReader()
                dr.Read()
                fBMI_Low = dr(4)
                fBMI_High = dr(5)
            Finally
                If dr IsNot Nothing Then dr.Close()
                If cmd IsNot Nothing Then cmd.Dispose()
                dbConn.Dispose()
            End Try

            ' The table's BMI limits are turned into weights the same way as the adult ones; for
            ' example, BMI 15.5 and 22 at 150 cm give 34.9 and 49.5 kg.
            fBMI_Low = (Measurement.Height / 100) ^ 2 * fBMI_Low
            fBMI_High = (Measurement.Height / 100) ^ 2 * fBMI_High
        End If


        ReplaceReportValue(ReportTemplate, "BMILow", FormatNumber(fBMI_Low, 0))
        ReplaceReportValue(ReportTemplate, "BMIHigh", FormatNumber(fBMI_High, 0))

        ' Weight equal to the low bound still counts as below range, and weight equal to the high
        ' bound counts as in range.
        Dim BMIRank As String = "מתחת לטווח המומלץ"
        If Measurement.Weight > fBMI_Low Then
            BMIRank = "בטווח המומלץ"
        End If

        If Measurement.Weight > fBMI_High Then
            BMIRank = "מעל לטווח המומלץ"

        End If

        ReplaceReportValue(ReportTemplate, "BMIWRank", BMIRank)

        ' FAT

        ReplaceReportValue(ReportTemplate, "FatOptimalStart", Format(BFR.S2, "#,#.0"))

        ' The end of the optimal fat range shown is S3 when CalcAtlet is true and S4 otherwise.
        ' The FatRank below still uses S2 and S3.
        If Measurement.CalcAtlet Then
            ReplaceReportValue(ReportTemplate, "FatOptimalEnd", Format(BFR.S3, "#,#.0"))
        Else
            ReplaceReportValue(ReportTemplate, "FatOptimalEnd", Format(BFR.S4, "#,#.0"))
        End If


        ' Fat exactly at S2 is labelled below range here, and above S3 is labelled above range.
        Dim FATRank2 As String = "מתחת לטווח המומלץ"
        If Measurement.BodyFat > BFR.S2 Then
            FATRank2 = "בטווח המומלץ"
        End If
        If Measurement.BodyFat > BFR.S3 Then
            FATRank2 = "מעל לטווח המומלץ"
        End If
        ReplaceReportValue(ReportTemplate, "FatRank", FATRank2)


        ' Scope Abdomen Rank

        Dim ABD As Single = Measurement.ScopeAbdomen

        ' mens
        If Measurement.GetUser.Gender = enmGender.Male Then
            ' Men's abdomen girth is reduced by 10 so both genders share the 80/100/120
            ' thresholds. A man at 105 becomes 95, which gets the second label.
            ABD = ABD - 10
        End If


        Dim ABDRank As String = "נמוכה מאוד"
        If ABD > 80 Then
            ABDRank = "נמוכה"
        End If
        If ABD > 100 Then
            ABDRank = "גבוהה"
        End If
        If ABD > 120 Then
            ABDRank = "גבוהה מאוד"
        End If
        ReplaceReportValue(ReportTemplate, "ScopeAbdomenRank", ABDRank)


        ' Water

        Dim WATER As Single = Measurement.Water

        ' mens
        If Measurement.GetUser.Gender = enmGender.Male Then
            ' Men's water percentage is reduced by 5 before the shared thresholds. A man at 68
            ' becomes 63, which is optimal (60 to 65 inclusive).
            WATER = WATER - 5
        End If


        Dim WATERRank As String = "מתחת לרצוי"
        If WATER >= 60 Then
            WATERRank = "אופטימלי"
        End If
        If WATER > 65 Then
            WATERRank = "מעל הרצוי"
        End If
        ReplaceReportValue(ReportTemplate, "WaterRank", WATERRank)


        ' Scope Response Time
        Dim ScopeResponseTimeRank As String = "מצויין"

        ' Response time is parsed with Val and banded at above 5, 10, 15 and 20; 12 gets the third
        ' label. The zero check runs last, so an empty or non-numeric value, which Val reads as 0,
        ' shows "not available".
        If Val(Measurement.ResponseTime) > 5 Then
            ScopeResponseTimeRank = "טוב מאוד"
        End If
        If Val(Measurement.ResponseTime) > 10 Then
            ScopeResponseTimeRank = "טוב"
        End If
        If Val(Measurement.ResponseTime) > 15 Then
            ScopeResponseTimeRank = "בינוני"
        End If
        If Val(Measurement.ResponseTime) > 20 Then
            ScopeResponseTimeRank = "חלש"
        End If
        If Val(Measurement.ResponseTime) = 0 Then
            ScopeResponseTimeRank = "<לא זמין>"
        End If
        ReplaceReportValue(ReportTemplate, "ResponseTimeRank", ScopeResponseTimeRank)

        'CO

        Dim CORank As String = "רגיל"
        ' CO bands start at 7, 11, 20 and 30 inclusive, and later matches overwrite earlier ones;
        ' 15 gets the "approaching dangerous" label.
        If Val(Measurement.Co) >= 7 Then
            CORank = "סיכון נמוך"
        End If
        If Val(Measurement.Co) >= 11 Then
            CORank = "מתקרב למסוכן"
        End If
        If Val(Measurement.Co) >= 20 Then
            CORank = "מסוכן"
        End If
        If Val(Measurement.Co) >= 30 Then
            CORank = "מסוכן מאוד"
        End If
        ReplaceReportValue(ReportTemplate, "CORank", CORank)

        'PFC

        ReplaceReportValue(ReportTemplate, "PAgaf", User.PAgaf)
        ReplaceReportValue(ReportTemplate, "PMador", User.PMador)
        ReplaceReportValue(ReportTemplate, "PNumber", User.PNumber)
        ReplaceReportValue(ReportTemplate, "PRank", User.PRank)

        'End PFC

        ReplaceReportValue(ReportTemplate, "Vo2Max", CStr(Measurement.AerobicVo2Max))
        ReplaceReportValue(ReportTemplate, "PhysicalStatus", Measurement.AerobicRank)


        Dim TargetPulse As String
        ' The target pulse is shown as a range of ±5 around the stored value. Str adds a leading
        ' space to non-negative numbers, so 130 gives " 125- 135". A value of 0 shows the "not
        ' entered" label.
        Dim tp As Integer = Measurement.AerobicTargetPulse
        If tp = 0 Then
            TargetPulse = "<לא הוזן>"
        Else
            TargetPulse = Str(tp - 5) & "-" & Str(tp + 5)
        End If
        ReplaceReportValue(ReportTemplate, "TargetPulse", TargetPulse)


        ' Dynamic Text
        Dim showSegment As String = "FatOptimal"
        ' The segment defaults to FatOptimal and switches to FatTooLow or FatTooHigh. differ holds
        ' the distance to the nearer bound; S3 24 with fat 28 gives "4.0".
        Dim differ As Double = 0

        If Measurement.BodyFat < BFR.S2 Then
            showSegment = "FatTooLow"
            differ = BFR.S2 - Measurement.BodyFat
        End If

        If Measurement.BodyFat > BFR.S3 Then
            showSegment = "FatTooHigh"
            differ = Measurement.BodyFat - BFR.S3
        End If


        ReportUnHideSegment(ReportTemplate, showSegment)
        ReplaceReportValue(ReportTemplate, "FatOptimalDifferent", FormatNumber(Abs(differ), 1))

        ' A non-zero manual weight overrides the calculated optimal weight in the report.
        If Not Measurement.ManuWeight = 0 Then
            ReplaceReportValue(ReportTemplate, "OptimalWeight", FormatNumber(Measurement.ManuWeight, 1))
        Else
            ReplaceReportValue(ReportTemplate, "OptimalWeight", FormatNumber(Measurement.CalcOptimalWeight, 1))
        End If
        ReplaceReportValue(ReportTemplate, "OptimalFat", FormatNumber(Measurement.CalcOptimalFat, 1))
        ReplaceReportValue(ReportTemplate, "OptimalTime", FormatNumber(Measurement.CalcOptimalTime, 0))

        Dim W As Single = Measurement.Weight
        Dim Wn As Single = Measurement.CalcOptimalWeight
        Dim F As Single = Measurement.BodyFat
        Dim Fn As Double = Measurement.CalcOptimalFat
        Dim K As Double = Measurement.CIntake

        Dim OptimalTime As Single = Abs((1101.32 * (Wn - W)) / (0.2 * K))
        Dim OptimalK As Single = Wn * (Fn / 100) - (W * (F / 100))
        ' The food calorie target starts at CIntake and moves by CalcOptimalK only when the
        ' rounded current and optimal weights differ. With weight 80.4, optimal 72.6, CIntake 2000
        ' and CalcOptimalK 500, 80 > 73, so the target becomes 1500.
        Dim DynamicK As Integer = Measurement.CIntake
        If Math.Round(Measurement.Weight, 0) > Math.Round(Measurement.CalcOptimalWeight, 0) Then
            DynamicK = CInt(DynamicK - Measurement.CalcOptimalK)
        End If
        If Math.Round(Measurement.Weight, 0) < Math.Round(Measurement.CalcOptimalWeight, 0) Then
            DynamicK = CInt(DynamicK + Measurement.CalcOptimalK)
        End If

        Dim DynamicText As String

        ' For children, the text is chosen by fat-percentage bands that differ by gender. The
        ' bands for males are <6, 6-10, 10-20, 20-25, 25-30 and >=30, and for females <11, 11-15,
        ' 15-26, 26-31, 31-35 and >=35. Each band is half-open and they touch, so exactly one
        ' applies.
        If User.Age < 18 Then
            If User.Gender = enmGender.Male Then
                If F < 6 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן נמוך מסוכן לבריאותך. אחוז שומן גופך נמצא בטווח מסוכן, הרבה מתחת למומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להגדיל שומן גופך ל-10.0%."
                End If
                If F < 10 And F >= 6 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן נמוך מסוכן לבריאותך. אחוז שומן גופך נמצא מתחת לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להגדיל שומן גופך ל-10.0%."
                End If
                If F < 20 And F >= 10 Then
                    DynamicText = "מצוין! אחוז שומן גופך הוא במסגרת הטווח המומלץ לגילך. כדאי להשתדל ולשמור על מצב זה."
                End If
                If F < 25 And F >= 20 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך נמצא מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-20.0%."
                End If
                If F < 30 And F >= 25 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך נמצא הרבה מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-20.0%."
                End If
                If F >= 30 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך הינו גבוה מאוד ונמצא מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-20.0%."
                End If
            Else
                If F < 11 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן נמוך מסוכן לבריאותך. אחוז שומן גופך נמצא בטווח מסוכן, הרבה מתחת למומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להגדיל שומן גופך ל-15.0%."
                End If
                If F < 15 And F >= 11 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן נמוך מסוכן לבריאותך. אחוז שומן גופך נמצא מתחת לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להגדיל שומן גופך ל-15.0%."
                End If
                If F < 26 And F >= 15 Then
                    DynamicText = "מצוין! אחוז שומן גופך הוא במסגרת הטווח המומלץ לגילך. כדאי להשתדל ולשמור על מצב זה."
                End If
                If F < 31 And F >= 26 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך נמצא מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-26.0%."
                End If
                If F < 35 And F >= 31 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך נמצא הרבה מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-26.0%."
                End If
                If F >= 35 Then
                    DynamicText = "מחקרים מדעיים מראים כי אחוז שומן גבוה אצל ילדים מגדיל את הסיכוי לפתח לחץ דם גבוה, סכרת, וסיכון גבוה ללקות בהתקף לב. אחוז שומן גופך הינו גבוה מאוד ונמצא מעל לטווח המומלץ לגילך. במידה ואינך עוסק בפעילות גופנית תחרותית (או פעילות דומה), עליך להקטין שומן גופך ל-26.0%."
                End If
            End If

        Else
            ' For adults, the text compares F with the calculated optimal fat. Higher fat means
            ' cutting daily calories, and lower fat means adding them, both by CalcOptimalK
            ' rounded with Math.Round. Only an exact match gives the optimal text.
            If F > Fn Then
                DynamicText = "בכדי "
                DynamicText = DynamicText & "להוריד"
                DynamicText = DynamicText & " את משקלך ואחוז שומן גופך עליך "
                DynamicText = DynamicText & "להקטין"
                DynamicText = DynamicText & " את צריכת הקלוריות היומית ב- "
                DynamicText = DynamicText & CStr(Math.Round(Measurement.CalcOptimalK)) & " קלוריות. "
                DynamicText = DynamicText & "להשגת המטרה יש לשלב פעילות גופנית לתזונה מתאימה."
            End If

            If F < Fn Then
                DynamicText = "בכדי "
                DynamicText = DynamicText & "להעלות"
                DynamicText = DynamicText & " את משקלך ואחוז שומן גופך עליך "
                DynamicText = DynamicText & "להגדיל"
                DynamicText = DynamicText & " את צריכת הקלוריות היומית ב- "
                DynamicText = DynamicText & CStr(Math.Round(Measurement.CalcOptimalK)) & " קלוריות. "
                DynamicText = DynamicText & "להשגת המטרה יש לשלב פעילות גופנית לתזונה מתאימה."
            End If

            If F = Fn Then
                DynamicText = "אחוז שומן גופך אופטימלי."
            End If
        End If

        ReplaceReportValue(ReportTemplate, "DynamicText", DynamicText)

        ' The meal HTML is built only when the template text contains "FoodMenu" or "FoodDays", so
        ' the work is skipped for templates without them.
        If InStr(ReportTemplate, "FoodMenu") <> 0 Then
            ReplaceReportValue(ReportTemplate, "FoodMenu", Meals2Html(Measurement))
        End If

        If InStr(ReportTemplate, "FoodDays") <> 0 Then
            ReplaceReportValue(ReportTemplate, "FoodDays", Meals2HtmlDays(Measurement))
        End If

        ' FoodCalories and the daily food amount both come from DynamicK as adjusted above.
        ReplaceReportValue(ReportTemplate, "FoodCalories", CStr(DynamicK))
        ReplaceReportValue(ReportTemplate, "FoodDailyAmount", CStr(GetFoodAmount(DynamicK, "DailyFood")))

        '' Graphical
        Dim GraphFullPath As String = "Reports\Charts\Physical\" & Measurement.GetPhysicalChartName & ".html"
        ' The chart is an HTML file chosen by GetPhysicalChartName under a relative Reports path,
        ' and its content is inserted as the PhysicalChart value.
        ReplaceReportValue(ReportTemplate, "PhysicalChart", GetFileContent(GraphFullPath))

        ' The result is whatever all the helper calls have left in ReportTemplate.
        Return ReportTemplate


    End Function

End Class
