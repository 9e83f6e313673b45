Imports Dordania.Application.DB.Interface

Partial Public Class MeasurementsManagment
    Inherits System.Windows.Forms.Form

    ' Hidden marks the kind of a record: "" a measurement, "Medical", "FoodMenu", "Questionnaire",
    ' "Activity" (an activity record: exercise panel) and "Fitness" (a week of activities,
    ' FoodMenu holding the days joined by "<").
    Private GrowthChart As Bitmap

    ''' <summary>
    ''' Each of the 7 × 6 meal boxes is created here, before the first UpdateMeasurementList. Its
    ''' FoodMenu rows call StringToMeals, which calls FromString on every box, so an empty slot
    ''' would fail there.
    ''' </summary>
    Private Sub MeasurementsManagment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MakeArrays()
        For Day As Integer = 0 To 6
            For Meal As Integer = 0 To 5
                Meals(Day, Meal) = New MealBox
            Next
        Next
        PrevText = radSummery.Text
        ' LoadMeasurements must come first, because UpdateMeasurementList reads only
        ' MeasurementCOL and never queries the user itself.
        LoadMeasurements()
        UpdateMeasurementList()
    End Sub

    ''' <summary>
    ''' The five panel lists share the free area under GroupBox2.
    ''' </summary>
    Private Sub MeasurementsManagment_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        For Each List As ListView In New ListView() {lstvMedical, lstvFoodMenus, lstvFitness, lstvQuestionnaire, lstvExercise}
            ' The gap is 8 pixels above each list and 3 below it. For example, with a client
            ' height of 600 and GroupBox2.Bottom at 200, a list starts at 208, is 389 high and
            ' ends at 597.
            List.SetBounds(GroupBox2.Left, GroupBox2.Bottom + 8, GroupBox2.Width, ClientSize.Height - GroupBox2.Bottom - 11)
            ReColumn(List)
        Next
    End Sub

    Public Sub LoadMeasurements()
        ' The row Tags in every list are indexes into this collection, so each reload must be
        ' followed by UpdateMeasurementList, or GetSelected would read a different record.
        MeasurementCOL = CurrentUser.GetMeasurements()
    End Sub

    ''' <summary>
    ''' Each row's Tag is its index in MeasurementCOL; newest rows come first.
    ''' </summary>
    Public Sub UpdateMeasurementList()
        ' All six lists are emptied, including lstvwMeasurements, so a record deleted from the
        ' collection leaves no stale row.
        Dim Lists() As ListView = {lstvwMeasurements, lstvMedical, lstvFoodMenus, lstvExercise, lstvFitness, lstvQuestionnaire}
        For Each List As ListView In Lists
            List.Items.Clear()
        Next
        lblUsername.Text = CurrentUser.FirstName & " " & CurrentUser.LastName
        ' The file is looked up once per rebuild, not once per row. A caption missing from
        ' FoodValues.txt, or a missing file, gives -1, and that column stays blank in every
        ' FoodMenu row.
        Dim FoodValues() As Integer = {FoodValueIndex("סידן"), FoodValueIndex("ברזל"), 5, 10, 11, 0}

        ' Walking the collection backwards puts the newest record at the top, since the collection
        ' is ordered by AddDate. The Tag still keeps the record's original index.
        For I As Integer = MeasurementCOL.Count - 1 To 0 Step -1
            Dim M As clsMeasurement = MeasurementCOL(I)
            Dim Item As New ListViewItem("")
            Item.Tag = I
            Select Case M.Hidden
                Case ""
                    ' "V" only marks that a summary or recommendation text exists; the text itself
                    ' is not shown.
                    Item.SubItems.Add(If(M.Summary = "", "", "V"))
                    Item.SubItems.Add(If(M.Recommendation = "", "", "V"))
                    ' A trailing "*" marks a computed value, used when no manual value is stored.
                    ' For example, ManuBMR 0 with CalcBMR 1523.4 shows 1523 followed by *.
                    Item.SubItems.Add(FormatNumber(M.CalcBMR, 0) & If(M.ManuBMR = 0, "*", ""))
                    Item.SubItems.Add(FormatNumber(M.CalcOptimalFat, 1) & If(M.ManuFat = 0, "*", ""))
                    Item.SubItems.Add(FormatNumber(M.BodyFat, 1))
                    Item.SubItems.Add(FormatNumber(M.BMI, 1))
                    ' The optimal weight always gets "*", since only the computed value is shown.
                    Item.SubItems.Add(FormatNumber(M.CalcOptimalWeight, 1) & "*")
                    Item.SubItems.Add(FormatNumber(M.Weight, 1))
                    lstvwMeasurements.Items.Add(Item)
                Case "Medical"
                    Item.SubItems.Add(Zero2Null(M.SystolicPressure) & "/" & Zero2Null(M.DiastolicPressure))
                    For Each Value As Double In New Double() {M.Pulse, M.Trig, M.Glucose, M.CholesterolLDL, M.CholesterolTotal}
                        Item.SubItems.Add(Zero2Null(Value))
                    Next
                    lstvMedical.Items.Add(Item)
                Case "FoodMenu"
                    ' StringToMeals refills the form-wide Meals grid, so it must run before
                    ' SumValueWeek and CountDays read the grid for this row.
                    StringToMeals(M.FoodMenu)
                    For Each Value As Integer In FoodValues
                        ' Each column is the week's total divided by the days that have food. For
                        ' example, 4200 over 3 such days shows 1400.
                        Item.SubItems.Add(If(Value < 0, "", FormatNumber(SumValueWeek(Value) / CountDays(), 0)))
                    Next
                    Item.SubItems.Add(M.Recommendation)
                    lstvFoodMenus.Items.Add(Item)
                Case "Activity"
                    Item.SubItems.Add(FormatNumber(M.CIntake, 0))
                    Item.SubItems.Add(GetDailyActivity(M.DailyActivity))
                    Item.SubItems.Add(GetExerciseDuration(M.ExerciseDuration))
                    Item.SubItems.Add(GetExerciseIntensity(M.ExerciseIntensity))
                    Item.SubItems.Add(GetExerciseFrequency(M.ExerciseFrequency))
                    lstvExercise.Items.Add(Item)
                Case "Fitness"
                    ' The activity week is split into days on "<" and rated with the user's
                    ' current weight. The result is divided by 7 whatever the number of days.
                    Item.SubItems.Add(FormatNumber(SumCalActWeek(Split(M.FoodMenu, "<"), CurrentUser.Weight) / 7, 0))
                    lstvFitness.Items.Add(Item)
                Case "Questionnaire"
                    Item.SubItems.Add(M.Recommendation)
                    lstvQuestionnaire.Items.Add(Item)
                Case Else
                    ' A record of an unknown kind is not added to any list, and Continue For also
                    ' skips the date column below.
                    Continue For
            End Select
            ' The date is the last column in every one of the lists.
            Item.SubItems.Add(FormatDateTime(M.AddDate, DateFormat.ShortDate))
        Next
        ' The total counts only plain measurements, not the other kinds of record.
        txtTotalMeasurements.Text = lstvwMeasurements.Items.Count
    End Sub

    ''' <summary>
    ''' The number of a food value is its line in FoodForm\FoodValues.txt (values 1 to 25); -1 when
    ''' the caption is not there.
    ''' </summary>
    Private Function FoodValueIndex(ByVal Caption As String) As Integer
        Dim Path As String = Application.StartupPath & "\FoodForm\FoodValues.txt"
        If Not IO.File.Exists(Path) Then Return -1
        ' Encoding.Default reads the file in the system's ANSI code page. Lines must equal the
        ' caption exactly, and Index + 1 makes the first line number 1, so a caption on the third
        ' line gives 3.
        Dim Index As Integer = Array.IndexOf(IO.File.ReadAllLines(Path, System.Text.Encoding.Default), Caption)
        Return If(Index < 0, -1, Index + 1)
    End Function

    Private Function GetSelected(ByVal List As ListView) As clsMeasurement
        ' With several rows selected, only the first selected row is used.
        If List.SelectedItems.Count = 0 Then Return Nothing
        Return MeasurementCOL(CInt(List.SelectedItems(0).Tag))
    End Function

    Private Function GetSelectedCOL(ByVal List As ListView) As clsMeasurementCOL
        Dim Result As New clsMeasurementCOL(DBConnectUser, DBConnectStat)
        ' Records are added in the list's shown order, newest first, and each is found through its
        ' row Tag.
        For Each Item As ListViewItem In List.SelectedItems
            Result.Add(MeasurementCOL(CInt(Item.Tag)))
        Next
        Return Result
    End Function

    Public Function GetSelectedMeasurement() As clsMeasurement
        Return GetSelected(lstvwMeasurements)
    End Function

    Public Function GetSelectedMeasurements() As clsMeasurementCOL
        Return GetSelectedCOL(lstvwMeasurements)
    End Function

    Public Function GetSelectedFood() As clsMeasurement
        Return GetSelected(lstvFoodMenus)
    End Function

    Public Function GetSelectedFoods() As clsMeasurementCOL
        Return GetSelectedCOL(lstvFoodMenus)
    End Function

    Public Function GetSelectedMedical() As clsMeasurement
        Return GetSelected(lstvMedical)
    End Function

    Public Function GetSelectedMedicals() As clsMeasurementCOL
        Return GetSelectedCOL(lstvMedical)
    End Function

    ''' <summary>
    ''' The latest record of the kind, or Nothing. MeasurementCOL is ordered by AddDate.
    ''' </summary>
    Private Function GetLast(ByVal Hidden As String) As clsMeasurement
        ' The first match from the end is the latest one, given the AddDate order.
        For I As Integer = MeasurementCOL.Count - 1 To 0 Step -1
            If MeasurementCOL(I).Hidden = Hidden Then Return MeasurementCOL(I)
        Next
        Return Nothing
    End Function

    Public Function GetLastMeasurement() As clsMeasurement
        Return GetLast("")
    End Function

    Public Function GetLastFood() As clsMeasurement
        Return GetLast("FoodMenu")
    End Function

    Public Function GetLastFitness() As clsMeasurement
        Return GetLast("Fitness")
    End Function

    ''' <summary>
    ''' The measurements of lstvwMeasurements, oldest first.
    ''' </summary>
    Public Function GetAllMeasurements() As clsMeasurementCOL
        Dim Result As New clsMeasurementCOL(DBConnectUser, DBConnectStat)
        ' Records keep collection order, so the result runs oldest first.
        For Each M As clsMeasurement In MeasurementCOL
            If M.Hidden = "" Then Result.Add(M)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' The panel lists' menu, "add new": a record of the shown panel's kind. Menus and weeks of
    ''' activities are kept as the measurement dialog keeps its anamneses.
    ''' </summary>
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        ' The visible panel decides which dialog opens. Questionnaires, menus and activity weeks
        ' each have their own form; otherwise AddMeasurement opens with AddType 3 for the exercise
        ' panel and 2 for any other.
        If lstvQuestionnaire.Visible Then
            Dim F As New frmQuestionnaire(CurrentUser)
            F.ShowDialog(Me)
            F.Dispose()
        ElseIf lstvFoodMenus.Visible Then
            Dim Frm As New frmFoodBuild
            Frm.CurrentUser = CurrentUser
            ' A menu is stored only when the builder closes with OK.
            If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddMeasurement.AddFoodMenu(CurrentUser, Frm)
            Frm.Dispose()
        ElseIf lstvFitness.Visible Then
            Dim Frm As New frmActivitiesBuild
            Frm.CurrentUser = CurrentUser
            If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddMeasurement.AddActivities(CurrentUser, Frm)
            Frm.Dispose()
        Else
            Using Ad As New AddMeasurement
                Ad.CurrentUser = CurrentUser
                Ad.AddType = If(lstvExercise.Visible, 3, 2)
                Ad.StartPosition = FormStartPosition.CenterScreen
                Ad.ShowDialog(Me)
            End Using
        End If
        ' The reload runs after every dialog, whatever its result, because the questionnaire and
        ' AddMeasurement dialogs save on their own.
        LoadMeasurements()
        UpdateMeasurementList()
    End Sub

    ''' <summary>
    ''' The panel lists' menu, "delete": the selected record of the shown panel, once confirmed.
    ''' </summary>
    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        ' Only the visible panel list is acted on; lstvwMeasurements is not in this array, so
        ' plain measurements are not deleted from this menu.
        For Each List As ListView In New ListView() {lstvMedical, lstvFoodMenus, lstvFitness, lstvQuestionnaire, lstvExercise}
            If List.Visible Then
                If GetSelected(List) Is Nothing Then
                    MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.NoMeasurementSelected"))
                ElseIf MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.ConfirmAgain"), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                    ' GetSelected is read again here; nothing changes the selection between the
                    ' check and this call.
                    GetSelected(List).DeleteAllMyInfo()
                    LoadMeasurements()
                    UpdateMeasurementList()
                End If
            End If
        Next
    End Sub

#Region "Meals (as frmFoodBuild)"
    Private Sub StringToMeals(ByVal txtDays As String)
        ' An empty string returns at once and leaves the grid holding the previously parsed menu.
        If txtDays = "" Then Exit Sub
        ' Days are split on "$|" first, because that separator contains "$". For example,
        ' "a$b$|c$d" gives the days "a$b" and "c$d". The string must hold at least 7 days of at
        ' least 6 meals each.
        Dim Days() As String = Split(txtDays, "$|")
        For Day As Integer = 0 To 6
            Dim Meal_temp() As String = Days(Day).Split("$"c)
            For Meal As Integer = 0 To 5
                Meals(Day, Meal).FromString(Meal_temp(Meal))
            Next
        Next
    End Sub

    Private Function SumValueDay(ByVal iDay As Integer, ByVal ValueNumber As Integer) As Double
        ' The function's own name serves as the running total, starting at 0.
        For Meal As Integer = 0 To 5
            SumValueDay += Meals(iDay, Meal).SumValue(ValueNumber)
        Next
    End Function

    Private Function SumValueWeek(ByVal ValueNumber As Integer) As Double
        For iDay As Integer = 0 To 6
            SumValueWeek += SumValueDay(iDay, ValueNumber)
        Next
    End Function

    ''' <summary>
    ''' The days with food, at least 1.
    ''' </summary>
    Private Function CountDays() As Double
        For iDay As Integer = 0 To 6
            ' A day counts as having food when value number 0 sums to something other than 0; the
            ' HTML tables use the same test.
            If SumValueDay(iDay, 0) <> 0 Then CountDays += 1
        Next
        ' An empty week counts as one day, so averages come out as 0 instead of dividing by zero.
        If CountDays = 0 Then CountDays = 1
    End Function

    ''' <summary>
    ''' The menu of the measurement, or else the user's last one, meal by meal, with each day that
    ''' has food in its own column.
    ''' </summary>
    Private Function Meals2Html(ByVal Measurement As clsMeasurement) As String
        ' An empty string is returned when neither this record nor the user's latest menu has any
        ' meals.
        If Not MenuToMeals(Measurement) Then Return ""
        Dim Html As String = "<table border=1 cellpadding=3 cellspacing=0 dir=rtl><tr><th>&nbsp;</th>"
        For Day As Integer = 0 To 6
            ' The header and every row skip the same days with the same test, so the columns line
            ' up.
            If SumValueDay(Day, 0) <> 0 Then Html &= "<th>" & DayName(Day) & "</th>"
        Next
        Html &= "</tr>"
        For Meal As Integer = 0 To 5
            Html &= "<tr><th>" & GetLabelName(CurrentUser, Meal, "") & "</th>"
            For Day As Integer = 0 To 6
                If SumValueDay(Day, 0) = 0 Then Continue For
                Html &= "<td>"
                With Meals(Day, Meal)
                    For Line As Integer = 0 To .LinesCount - 1
                        Html &= .FoodLines(Line).Amount & " " & MealNameFormat(.FoodLines(Line).Name, True) & "<br>"
                    Next
                End With
                ' The &nbsp; keeps an empty cell drawn with its border.
                Html &= "&nbsp;</td>"
            Next
            Html &= "</tr>"
        Next
        Return Html & "</table>"
    End Function

    ''' <summary>
    ''' The same menu day by day: each day that has food, with its calories, protein,
    ''' carbohydrates and fat.
    ''' </summary>
    Private Function Meals2HtmlDays(ByVal Measurement As clsMeasurement) As String
        If Not MenuToMeals(Measurement) Then Return ""
        Dim Html As String = "<table border=1 cellpadding=3 cellspacing=0 dir=rtl><tr><th>&nbsp;</th><th>קלוריות</th><th>חלבון</th><th>פחמימות</th><th>שומן</th></tr>"
        For Day As Integer = 0 To 6
            If SumValueDay(Day, 0) = 0 Then Continue For
            Html &= "<tr><th>" & DayName(Day) & "</th>"
            ' The value numbers are listed in the same order as the header columns.
            For Each Value As Integer In New Integer() {0, 11, 10, 5}
                Html &= "<td>" & FormatNumber(SumValueDay(Day, Value), 0) & "</td>"
            Next
            Html &= "</tr>"
        Next
        Return Html & "</table>"
    End Function

    Private Function MenuToMeals(ByVal Measurement As clsMeasurement) As Boolean
        Dim Menu As String = Measurement.FoodMenu
        ' The latest menu stands in only when this record has none; GetLastFood searches the
        ' collection again on each call.
        If Menu = "" AndAlso GetLastFood() IsNot Nothing Then Menu = GetLastFood.FoodMenu
        ' Each box's FromString empties it first.
        StringToMeals(Menu)
        Return Menu <> ""
    End Function

    Private Function DayName(ByVal Day As Integer) As String
        ' DayNames starts with Sunday, so day 0 is Sunday, in the culture's Hebrew names.
        Return New Globalization.CultureInfo("he-IL").DateTimeFormat.DayNames(Day)
    End Function
#End Region

#Region "Growth chart"
    ''' <summary>
    ''' The empty chart comes from Reports\Charts\Growth beside the program; BMP_Save writes the
    ''' marked copy to ReportsTemp\Growth.png, where the Growth report shows it.
    ''' </summary>
    Private Sub BMP_Load(ByVal FileName As String)
        ' A Bitmap copy is taken so that disposing the loaded image releases the file, which
        ' Image.FromFile keeps open while the image lives.
        Using Chart As Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Reports", "Charts", "Growth", FileName))
            GrowthChart = New Bitmap(Chart)
        End Using
    End Sub

    ''' <summary>
    ''' A dot centred on the point x, y of the chart.
    ''' </summary>
    Private Sub BMP_SetDot(ByVal x As Double, ByVal y As Double, ByVal DotFont As Font, ByVal DotBrush As Brush)
        ' Dots are drawn straight onto GrowthChart, so BMP_Load must have run before any call
        ' here.
        Using G As Graphics = Graphics.FromImage(GrowthChart)
            Dim Size As SizeF = G.MeasureString("●", DotFont)
            ' Half the glyph size is subtracted to centre it. For example, a 12 × 16 dot at 100,
            ' 50 is drawn from 94, 42.
            G.DrawString("●", DotFont, DotBrush, CSng(x - Size.Width / 2), CSng(y - Size.Height / 2))
        End Using
    End Sub

    Private Sub BMP_Save()
        ' The path is relative to the current directory, not StartupPath as in BMP_Load, and the
        ' ReportsTemp folder must already exist.
        GrowthChart.Save(IO.Path.Combine("ReportsTemp", "Growth.png"), System.Drawing.Imaging.ImageFormat.Png)
        ' After disposal, GrowthChart cannot be drawn on again until BMP_Load loads a new chart.
        GrowthChart.Dispose()
    End Sub
#End Region

End Class
