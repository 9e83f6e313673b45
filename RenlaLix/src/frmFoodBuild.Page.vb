' Builds a weekly meal planner for the current user: seven day buttons each hold six meal lists,
' and every meal is a MealBox kept in the two-dimensional Meals array indexed by day and meal.
' Selecting a day sets ActiveDay, and UpdatePage then redraws the meal lists, the per-meal and
' per-day calorie labels, the nutrient tables against recommended ranges and the percentage chart
' in the graph form. The latest medical measurement sets the medical rows and tightens some ranges
' through Check_ills, which must run after ShowBoxValues and ShowMoreValues because it edits the
' rows they create. The whole plan is kept as text in txtDays: MealsToString writes it after each
' redraw, and RefreshForm reads it back.
Imports System.Windows.Forms
Imports RenlaLix.mdlGlobal
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct
Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form

    Private Sub frmBuildFood_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        btnPieHelbon.BackColor = ColorH
        btnPiePahmemot.BackColor = ColorP
        btnPieShuman.BackColor = ColorS

        ' The graph form starts hidden and is placed at this form's left edge, halfway down its
        ' height.
        FoodGraph = New frmFoodGraph
        FoodGraph.Hide()
        FoodGraph.Left = Me.Left
        FoodGraph.Top = Me.Top + Me.Height / 2

        ShowBoxMedical()

        ' MakeArrays must run first, because every loop below goes through the control arrays it
        ' fills.
        MakeArrays()
        For i = 0 To 5
            ' "NONE~" marks a label name that was never stored, so an empty stored name stays
            ' empty; only missing names are seeded from the designer caption.
            If GetLabelName(CurrentUser, i, "NONE~") = "NONE~" Then SetLabelName(CurrentUser, i, LabelsArray(i).Text)
        Next

        For i = 0 To 5
            ' Each meal list ends with an add-item placeholder row unless the form is read-only;
            ' the double-click handler opens the food search only from this row.
            If Not xReadOnly Then LstViewsArray(i).Items.Add(NewItem("הוספת פריט"))
            LabelsArray(i).Text = GetLabelName(CurrentUser, i, "") & vbNewLine & "0 קל'"
        Next

        For i = 0 To 6
            ' The designer caption is saved in DayName before the button text is replaced, so
            ' UpdateDaysSum can rebuild "name + calories" later.
            DayName(i) = rdbDaysArray(i).Text
            rdbDaysArray(i).Text = DayName(i) & vbNewLine & "0 קל'"
        Next


        SetActive(0)
    End Sub

    Private Sub DirToList(ByVal Path As String, ByRef List As ListView, Optional ByVal Filter As String = "*.*")
        ' פרוצדורה שממלאת רשימה בצורת תיקיות-כניסה לסיפרי האב שלהה.
        Dim d As New IO.DirectoryInfo(Path)
        Dim di As IO.DirectoryInfo
        Dim fi As IO.FileInfo
        Dim lst As ListViewItem
        ' Folders are listed first with image 0, then matching files with image 1.
        For Each di In d.GetDirectories
            lst = New ListViewItem
            lst.ImageIndex = 0
            lst.Text = di.Name
            List.Items.Add(lst)
        Next
        For Each fi In d.GetFiles(Filter)
            lst = New ListViewItem
            lst.ImageIndex = 1
            ' Shows the file name without its extension, e.g. "Soup.ffv" has length 8, minus 4 for
            ' ".ffv", giving "Soup".
            lst.Text = Mid(fi.Name, 1, Len(fi.Name) - Len(fi.Extension))
            List.Items.Add(lst)
        Next
    End Sub

    Private Sub MakeArrays()
        LstViewsArray(0) = ListView1
        LstViewsArray(1) = ListView2
        LstViewsArray(2) = ListView3
        LstViewsArray(3) = ListView4
        LstViewsArray(4) = ListView5
        LstViewsArray(5) = ListView6

        LabelsArray(0) = Label1
        LabelsArray(1) = Label2
        LabelsArray(2) = Label3
        LabelsArray(3) = Label4
        LabelsArray(4) = Label5
        LabelsArray(5) = Label6

        rdbDaysArray(0) = rdbDay1
        rdbDaysArray(1) = rdbDay2
        rdbDaysArray(2) = rdbDay3
        rdbDaysArray(3) = rdbDay4
        rdbDaysArray(4) = rdbDay5
        rdbDaysArray(5) = rdbDay6
        rdbDaysArray(6) = rdbDay7

        mnuChangeArray(0) = mnuChange0
        mnuChangeArray(1) = mnuChange1
        mnuChangeArray(2) = mnuChange2
        mnuChangeArray(3) = mnuChange3
        mnuChangeArray(4) = mnuChange4
        mnuChangeArray(5) = mnuChange5
        mnuChangeArray(6) = mnuChange6

        Dim i As Integer
        Dim j As Integer

        For i = 0 To 6
            For j = 0 To 5
                Meals(i, j) = New MealBox
            Next
        Next
    End Sub

    Private Sub getFavorites(Optional ByVal Category As String = "")
        Dim lst As ListViewItem
        lstvFiles.Items.Clear()
        ' A back entry with image 2 appears only inside a category, not at the top folder.
        If Category <> "" Then
            lst = New ListViewItem
            lst.ImageIndex = 2
            lst.Text = "<חזרה>"
            lstvFiles.Items.Add(lst)
        End If

        Call DirToList(Application.StartupPath & "\FoodForm\" & Category, lstvFiles, "*.ffv")

        ' Stores the category now shown so later navigation knows where the list is.
        FavCategory = Category
    End Sub
    Private Sub SetActive(ByVal NewDay As Integer)
        Dim i As Integer

        ActiveDay = NewDay

        ' If NewDay is outside 0 to 6, the highlight line fails and is skipped, but ActiveDay has
        ' already been changed.
        On Error Resume Next

        For i = 0 To 6
            rdbDaysArray(i).BackColor = Color.LightSteelBlue
        Next

        rdbDaysArray(ActiveDay).BackColor = Color.SteelBlue

    End Sub
    Private Sub LoadMealBox(ByVal Index As Integer)
        Dim i As Integer

        LstViewsArray(Index).Items.Clear()

        Dim MyMeal As MealBox = Meals(ActiveDay, Index)

        Dim FLine As FoodLine

        ' Rebuilds the list from the active day's MealBox, so it always matches Meals and not
        ' earlier list contents.
        For i = 0 To MyMeal.LinesCount - 1
            FLine = MyMeal.FoodLines(i)

            With FLine
                ' The calorie column is the per-unit value 0 times the amount, e.g. 52 times 2
                ' gives 104, rounded to whole numbers.
                LstViewsArray(Index).Items.Add(NewItem(MealNameFormat(.Name, False), .Amount, .GroupName, FormatNumber(CDbl(.MoreValues(0)) * .Amount, 0), , MealCommentFormat(.Name)))
                ' InStr returns a position, and any nonzero position counts as found, so names
                ' containing either marker are shown bold.
                If InStr(.Name, "^^^") Or InStr(.Name, "###") Then
                    LstViewsArray(Index).Items(LstViewsArray(Index).Items.Count - 1).Font = lblBold.Font
                End If
            End With
        Next
        If Not xReadOnly Then LstViewsArray(Index).Items.Add(NewItem("הוספת פריט"))
    End Sub
    Private Sub UpdatePage()
        Dim i As Integer
        For i = 0 To 5
            LoadMealBox(i)
            UpdateSum(i)
        Next i
        ' Putting "0" in front makes an empty recommendation parse as 0, and "1500" becomes
        ' "01500", which is 1500.
        ShowGroupsBox(CDbl("0" & txtRecommend.Text), "DailyFood")

        ' ShowBoxValues and ShowMoreValues must come before Check_ills, which edits and removes
        ' the rows these two create.
        ShowBoxValues()
        ShowMoreValues()

        Check_ills()

        UpdateDaysSum()

        ' Serialises all meals after each redraw, so txtDays always holds the current plan for
        ' RefreshForm.
        txtDays = MealsToString

    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick, _
        ListView2.DoubleClick, ListView3.DoubleClick, ListView4.DoubleClick, ListView5.DoubleClick, ListView6.DoubleClick

        Dim Index As Integer
        Dim LstView As ListView
        Dim FData As String
        CheckActiveMeal()

        LstView = DirectCast(sender, ListView)

        Index = GetIndexOf(sender, LstViewsArray)

        ' When called from the menu, the selection check is skipped and any meal list opens the
        ' search.
        If FromMenu = False Then
            If LstView.SelectedItems.Count = 0 Then Exit Sub
            ' Column 4 holds the item name (see NewItem), so only the placeholder row continues.
            If LstView.SelectedItems(0).SubItems(4).Text <> "הוספת פריט" Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim NewFoodSearch As New frmFoodSearch()

        NewFoodSearch.ShowDialog(Me)
        Me.Cursor = Cursors.Default

        FData = NewFoodSearch.GetItem
        NewFoodSearch.Dispose()

        ' An empty result means the search was closed without a choice, and nothing changes.
        If FData = "" Then Exit Sub

        ' The parsed food is appended to the meal, so it is the last line read by the With block
        ' below.
        Meals(ActiveDay, Index).NewFromText(FData)
        With Meals(ActiveDay, Index).FoodLines(Meals(ActiveDay, Index).LinesCount - 1)
            ' The placeholder is removed and then added again after the new item, so it stays
            ' last.
            LstView.Items.RemoveAt(LstView.Items.Count - 1)
            LstView.Items.Add(NewItem(.Name, .Amount, .GroupName, .MoreValues(0)))
            If Not xReadOnly Then LstView.Items.Add(NewItem("הוספת פריט"))
        End With

        UpdatePage()
        ' The new food is second-to-last, just above the placeholder, and is selected after the
        ' full redraw.
        ActiveMealBox.Items(ActiveMealBox.Items.Count - 2).Selected = True
        On Error Resume Next
        SendKeys.Send(" ")
    End Sub
    Private Sub ShowBoxMedical()
        If GetLastMedical Is Nothing Then Exit Sub


        ' The row order (pressure, glucose, total cholesterol, LDL, triglycerides) must stay
        ' fixed, because Check_ills colours these rows by index 0 to 4.
        lstBoxMedical.Items.Add(NewItem("", "לחץ דם", Zero2Null(GetLastMedical.SystolicPressure) & "/" & Zero2Null(GetLastMedical.DiastolicPressure), Est_Pressure(GetLastMedical)))
        lstBoxMedical.Items.Add(NewItem("", "גלוקוז", Zero2Null(GetLastMedical.Glucose), Est_Glucose(GetLastMedical)))
        lstBoxMedical.Items.Add(NewItem("", "כולסטרול כולל", Zero2Null(GetLastMedical.CholesterolTotal), Est_CholesterolTotal(GetLastMedical)))
        lstBoxMedical.Items.Add(NewItem("", "כולסטרול LDL", Zero2Null(GetLastMedical.CholesterolLDL), Est_CholesterolLDL(GetLastMedical)))
        lstBoxMedical.Items.Add(NewItem("", "טריגליצרידים", Zero2Null(GetLastMedical.Trig), Est_Trig(GetLastMedical)))


    End Sub
    Private Sub ShowBoxValues()
        Dim cholValue As Double
        Dim sturValue As Double
        Dim fatValue As Double
        Dim vFatLine As String
        Dim vCarbsLine As String

        lstBoxValues.Items.Clear()
        ' Index 0 shows the active day; any other choice shows the week total divided by
        ' CountDays.
        If cmbSumType.SelectedIndex = 0 Then
            lstBoxValues.Items.Add(NewItem("", "קלוריות", txtRecommend.Text, FormatNumber(SumValueDay(ActiveDay, 0), 1)))
        Else
            lstBoxValues.Items.Add(NewItem("", "קלוריות", txtRecommend.Text, FormatNumber(SumValueWeek(0) / CountDays, 1)))
        End If
        lstBoxValues.Items(0).BackColor = Color.Yellow

        If cmbSumType.SelectedIndex = 0 Then
            ' Values 11, 10 and 5 (the protein, carbohydrate and fat rows) are turned into
            ' calories at 4, 4 and 9 per gram.
            cholValue = SumValueDay(ActiveDay, 11) * 4
            sturValue = SumValueDay(ActiveDay, 10) * 4
            fatValue = SumValueDay(ActiveDay, 5) * 9
        Else
            cholValue = SumValueWeek(11) * 4
            sturValue = SumValueWeek(10) * 4
            fatValue = SumValueWeek(5) * 9
        End If

        Dim Total As Double
        Total = cholValue + sturValue + fatValue
        ' Turns each into a share of the total: protein 200, carbs 800 and fat 450 make 1450, so
        ' protein is 200 / 14.5, about 14%; with all zero, the shares stay 0 and no division
        ' happens.
        If Total <> 0 Then
            cholValue /= (Total / 100)
            sturValue /= (Total / 100)
            fatValue /= (Total / 100)
        End If
        Dim CholRange As String = "10-35"
        Dim SturRange As String = "45-65"

        ' If the group matches none of these cases, both range strings stay Nothing.
        Select Case CurrentUser.GroupName
            Case "לא פעיל"
                vFatLine = "0.8-1.0"
                vCarbsLine = "3-5"
            Case "פעיל מעט", "רגיל"
                vFatLine = "0.8-1.0"
                vCarbsLine = "3-5"
            Case "פעיל"
                vFatLine = "1.0-1.5"
                vCarbsLine = "5-8"
            Case "אתלט"
                vFatLine = "1.5-2.0"
                vCarbsLine = "8-10"
        End Select

        lstBoxValues.Items.Add(NewItem("", "% קלוריות חלבון", CholRange, FormatNumber(cholValue, 0) & "%"))
        lstBoxValues.Items.Add(NewItem("", "% קלוריות פחמימות", SturRange, FormatNumber(sturValue, 0) & "%"))
        lstBoxValues.Items.Add(NewItem("", "% קלוריות שומן", "20-35", FormatNumber(fatValue, 0) & "%"))

        If mnuDetails.Checked Then
            ' The per-kilogram rows always use the active day, even in weekly mode.
            lstBoxValues.Items.Add(NewItem("", "חלבון לק""ג", vFatLine, FormatNumber(SumValueDay(ActiveDay, 11) / CurrentUser.Weight, 1)))
            lstBoxValues.Items.Add(NewItem("", "פחמימות לק""ג", vCarbsLine, FormatNumber(SumValueDay(ActiveDay, 10) / CurrentUser.Weight, 1)))
        End If

        ' Because NewItem fills columns in reverse, SubItems(1) holds the actual value and
        ' SubItems(2) the range text.
        With lstBoxValues.Items(1)
            If inRange(.SubItems(1).Text, .SubItems(2).Text) Then .BackColor = Color.LightSteelBlue
        End With

        With lstBoxValues.Items(2)
            If inRange(.SubItems(1).Text, .SubItems(2).Text) Then .BackColor = Color.LightSteelBlue
        End With

        With lstBoxValues.Items(3)
            If inRange(.SubItems(1).Text, "0-30") Then .BackColor = Color.LightSteelBlue
        End With

        If mnuDetails.Checked Then
            With lstBoxValues.Items(4)
                If inRange(.SubItems(1).Text, .SubItems(2).Text) Then .BackColor = Color.LightSteelBlue
            End With

            With lstBoxValues.Items(5)
                If inRange(.SubItems(1).Text, .SubItems(2).Text) Then .BackColor = Color.LightSteelBlue
            End With
        End If

    End Sub
    Private Function inRange(Value As String, Range As String) As Boolean
        Dim NewSplit() As String

        ' An empty range always passes.
        If Range = "" Then Return True

        ' "10-35" splits into 10 and 35; Val("22") is inside, so the result is True, and Val("40")
        ' returns False.
        NewSplit = Split(Range, "-")
        If Val(Value) < Val(NewSplit(0)) Then Return False
        If Val(Value) > Val(NewSplit(1)) Then Return False

        Return True
    End Function
    Private Sub Check_ills()
        If GetLastMedical() IsNot Nothing Then

            ' Age bands are 3 and under, and 4 to 18; adults keep the ranges set in ShowBoxValues.
            If CurrentUser.Age <= 3 Then
                lstBoxValues.Items(1).SubItems(2).Text = "5-20"
                lstBoxValues.Items(2).SubItems(2).Text = "45-65"
                lstBoxValues.Items(3).SubItems(2).Text = "30-40"
            End If
            If CurrentUser.Age > 3 And CurrentUser.Age <= 18 Then
                lstBoxValues.Items(1).SubItems(2).Text = "10-30"
                lstBoxValues.Items(2).SubItems(2).Text = "45-65"
                lstBoxValues.Items(3).SubItems(2).Text = "25-35"
            End If

            If Has_HighTrig(GetLastMedical) Then
                lstMoreValues.Items(3).SubItems(2).Text = "עד 300"
                lstMoreValues.Items(3).ForeColor = Color.Red
                lstBoxValues.Items(2).SubItems(2).Text = "50-60"
                lstBoxValues.Items(2).ForeColor = Color.Red
                lstBoxValues.Items(3).SubItems(2).Text = "25-35"
                lstBoxValues.Items(3).ForeColor = Color.Red
                lstMoreValues.Items(5).SubItems(2).Text = "7"
                lstMoreValues.Items(5).ForeColor = Color.Red
                lstMoreValues.Items(6).SubItems(2).Text = "10"
                lstMoreValues.Items(6).ForeColor = Color.Red
                lstMoreValues.Items(7).SubItems(2).Text = "20"
                lstMoreValues.Items(7).ForeColor = Color.Red
                lstMoreValues.Items(8).SubItems(2).Text = "30"
                lstMoreValues.Items(8).ForeColor = Color.Red
                lstBoxMedical.Items(4).ForeColor = Color.Red
            End If

            ' This block runs after the triglyceride block, so with both conditions row 3 ends
            ' with the 200 limit instead of 300.
            If Has_HighCholesterolTotal(GetLastMedical) Or Has_HighCholesterolLDL(GetLastMedical) Then
                lstBoxValues.Items(2).SubItems(2).Text = "50-60"
                lstBoxValues.Items(2).ForeColor = Color.Red
                lstBoxValues.Items(3).SubItems(2).Text = "25-35"
                lstBoxValues.Items(3).ForeColor = Color.Red
                lstMoreValues.Items(3).SubItems(2).Text = "עד 200"
                lstMoreValues.Items(3).ForeColor = Color.Red
                lstMoreValues.Items(5).SubItems(2).Text = "7"
                lstMoreValues.Items(5).ForeColor = Color.Red
                lstMoreValues.Items(6).SubItems(2).Text = "10"
                lstMoreValues.Items(6).ForeColor = Color.Red
                lstMoreValues.Items(7).SubItems(2).Text = "20"
                lstMoreValues.Items(7).ForeColor = Color.Red
                lstMoreValues.Items(8).SubItems(2).Text = "30"
                lstMoreValues.Items(8).ForeColor = Color.Red
                lstBoxMedical.Items(2).ForeColor = Color.Red
                lstBoxMedical.Items(3).ForeColor = Color.Red
            End If

            ' High pressure limits sodium, row 2 (value 3).
            If Has_HighPressure(GetLastMedical) Then
                lstMoreValues.Items(2).SubItems(2).Text = "עד 2300"
                lstMoreValues.Items(2).ForeColor = Color.Red
                lstBoxMedical.Items(0).ForeColor = Color.Red
            End If

            If Has_HighGlucose(GetLastMedical) Then
                lstBoxMedical.Items(1).ForeColor = Color.Red
            End If
        End If

        ' Rows are removed from the highest index down, so each removal leaves the lower indices
        ' valid; rows 0, 1, 2, 3, 8 and 11 remain.
        If Not mnuDetails.Checked Then
            lstMoreValues.Items(24).Remove()
            lstMoreValues.Items(23).Remove()
            lstMoreValues.Items(22).Remove()
            lstMoreValues.Items(21).Remove()
            lstMoreValues.Items(20).Remove()
            lstMoreValues.Items(19).Remove()
            lstMoreValues.Items(18).Remove()
            lstMoreValues.Items(17).Remove()
            lstMoreValues.Items(16).Remove()
            lstMoreValues.Items(15).Remove()
            lstMoreValues.Items(14).Remove()
            lstMoreValues.Items(13).Remove()
            lstMoreValues.Items(12).Remove()
            lstMoreValues.Items(10).Remove()
            lstMoreValues.Items(9).Remove()
            lstMoreValues.Items(7).Remove()
            lstMoreValues.Items(6).Remove()
            lstMoreValues.Items(5).Remove()
            lstMoreValues.Items(4).Remove()
            lstMoreValues.Columns(0).Width = 18
        Else
            lstMoreValues.Columns(0).Width = 0
        End If
    End Sub

    Function GetLastMedical() As clsMeasurement
        ' Walks the list from the end, so the last "Medical" entry wins; Nothing means no medical
        ' data, and callers check for it.
        For i As Integer = CurrentUser.GetMeasurements().Count - 1 To 0 Step -1
            If CurrentUser.GetMeasurements()(i).Hidden = "Medical" Then Return CurrentUser.GetMeasurements()(i)
        Next
        Return Nothing
    End Function

    Private Sub ShowMoreValues()
        Dim i As Integer
        Dim NewLine As String
        Dim txt As String = ""
        ' The file gives one caption per line for values 1 to 25, so list row i-1 holds value i.
        Dim f As New IO.StreamReader(Application.StartupPath & "\FoodForm\FoodValues.txt", System.Text.Encoding.Default)

        lstMoreValues.Items.Clear()


        For i = 1 To 25
            NewLine = f.ReadLine

            If cmbSumType.SelectedIndex = 0 Then
                lstMoreValues.Items.Add(NewItem("", NewLine, FormatTextNum(GetRDA(CurrentUser, i, PregnetMode), "0.0"), FormatTextNum(SumValueDay(ActiveDay, i), "0.0")))
            Else
                lstMoreValues.Items.Add(NewItem("", NewLine, FormatTextNum(GetRDA(CurrentUser, i, PregnetMode), "0.0"), FormatTextNum(SumValueWeek(i) / CountDays, "0.0")))
            End If


            With lstMoreValues.Items(lstMoreValues.Items.Count - 1)
                ' A row is highlighted when the actual value is nonzero and within 10% of the
                ' recommendation, e.g. 95 against 100 gives |95 - 100| = 5.
                If Val(.SubItems(1).Text) <> 0 And Math.Abs(Val(.SubItems(1).Text) / Val(.SubItems(2).Text) * 100 - 100) < 10 Then .BackColor = Color.LightSteelBlue
            End With
        Next
        f.Close()

        Dim CalArray() As Integer
        Dim MinArray() As Integer
        Dim VitArray() As Integer


        txt = PercentGetStart()

        'אבות המזון
        txt = txt & PercentAddCaption("אבות המזון")
        ' For these rows, column 2 holds the recommendation and column 1 the actual value; the "0"
        ' prefix turns empty text into 0.
        txt = txt & PercentAddValue("קלוריות", lstBoxValues.Items(0).SubItems(2).Text, CDbl("0" & lstBoxValues.Items(0).SubItems(1).Text))


        ' The indices refer to the full 25-row list, which exists here because Check_ills has not
        ' yet removed any rows.
        CalArray = {8}
        For i = 0 To UBound(CalArray)
            With lstMoreValues.Items(CalArray(i))
                txt = txt & PercentAddValue(.SubItems(3).Text, .SubItems(2).Text, CDbl(.SubItems(1).Text))
            End With
        Next

        'מינרלים
        txt = txt & PercentAddCaption("מינרלים")
        MinArray = {20, 0, 16, 1}
        For i = 0 To UBound(MinArray)
            With lstMoreValues.Items(MinArray(i))
                txt = txt & PercentAddValue(.SubItems(3).Text, .SubItems(2).Text, CDbl(.SubItems(1).Text))
            End With
        Next

        'ויטמינים
        txt = txt & PercentAddCaption("ויטמינים")
        VitArray = {11, 12, 13, 14, 15}
        For i = 0 To UBound(VitArray)
            With lstMoreValues.Items(VitArray(i))
                txt = txt & PercentAddValue(.SubItems(3).Text, .SubItems(2).Text, CDbl(.SubItems(1).Text))
            End With
        Next



        PercentMake((txt))
        ' The chart file written by PercentMake is shown in the graph form's browser control.
        FoodGraph.AxWebBrowser1.Navigate(Application.StartupPath & "\ReportsTemp\Percent.html")
    End Sub
    Private Sub UpdateSum(ByVal Index As Integer)
        With LabelsArray(Index)
            ' Shows the meal name, its calories, then values 11, 10 and 5 rounded, labelled in
            ' grams.
            .Text = GetLabelName(CurrentUser, Index, "") & vbNewLine & FormatNumber((Meals(ActiveDay, Index).SumValue(0)), 0) & " קל'"
            .Text = .Text & vbNewLine & "ח: " & Math.Round(Meals(ActiveDay, Index).SumValue(11)) & "  "
            .Text = .Text & "פ: " & Math.Round(Meals(ActiveDay, Index).SumValue(10)) & vbNewLine
            .Text = .Text & "ש: " & Math.Round(Meals(ActiveDay, Index).SumValue(5)) & " גרם"
        End With
    End Sub
    Private Sub UpdateDaysSum()
        Dim i As Integer
        Dim Sum As Double

        For i = 0 To 6
            rdbDaysArray(i).Text = DayName(i) & vbNewLine & FormatNumber(SumValueDay(i, 0), 0) & " קל'"
            ' The week total adds up all seven days, including empty ones; only the division uses
            ' CountDays.
            Sum = Sum + SumValueDay(i, 0)
        Next

        If cmbSumType.SelectedIndex = 0 Then
            txtCalSum.Text = FormatNumber(SumValueDay(ActiveDay, 0), 0)
        Else
            txtCalSum.Text = FormatNumber(Sum / CountDays(), 0)
        End If
    End Sub
    Private Function GiveItemName(ByVal Item As String) As String
        ' Items are "<"-separated text: field 0 is the name, field 1 the calories, and value n is
        ' field n+1.
        Return GetSplitNumber(Item, "<"c, 0)
    End Function

    Private Function GiveItemCal(ByVal Item As String) As String
        Return GetSplitNumber(Item, "<"c, 1)
    End Function
    Private Function GiveMoreValues(ByVal Item As String) As String
        ' IndexOf is zero-based and Mid is one-based, so +2 starts just after the "<":
        ' "Apple<52<0.3" becomes "52<0.3" and then "0.3".
        Item = Mid(Item, Item.IndexOf("<") + 2)
        Item = Mid(Item, Item.IndexOf("<") + 2)
        Return Item
    End Function
    Private Function GiveItemValue(ByVal Item As String, ByVal ValueNumber As Integer) As String
        Return GetSplitNumber(Item, "<"c, ValueNumber + 1)
    End Function
    Private Function NewItem(Optional ByVal ItemName As String = "", _
        Optional ByVal Amount As String = "", _
        Optional ByVal UnitName As String = "", Optional ByVal CalValue As String = "", Optional ByVal MoreValues As String = "", Optional ByVal Comment As String = "") As ListViewItem

        Dim lst As ListViewItem
        lst = New ListViewItem
        lst.Text = ""
        ' Columns are filled in reverse order of the parameters: calories in 1, unit in 2, amount
        ' in 3 and name in 4, while column 0 stays blank.
        lst.SubItems.Add(CalValue)
        lst.SubItems.Add(UnitName)
        lst.SubItems.Add(Amount)
        lst.SubItems.Add(ItemName)

        If Comment <> "" Then lst.ToolTipText = Comment


        Return lst
    End Function

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub rdbDay1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbDay1.Click, _
        rdbDay2.Click, rdbDay3.Click, rdbDay4.Click, rdbDay5.Click, rdbDay6.Click, rdbDay7.Click
        ' The new day must be set before redrawing, because UpdatePage reads ActiveDay.
        SetActive(GetIndexOf(sender, rdbDaysArray))
        UpdatePage()
    End Sub

    Public Sub RefreshForm()
        ' Rebuilds Meals from the stored text before redrawing, so external changes to txtDays
        ' show up.
        StringToMeals(txtDays)
        UpdatePage()
    End Sub
End Class
