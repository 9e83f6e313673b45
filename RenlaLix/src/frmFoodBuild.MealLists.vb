' Handlers for a meal-planning form that shows each day as six meal list views backed by the
' Meals(day, meal) grid. Clicking, focusing or typing in a list stores it in ActiveMealBox, and
' its position in LstViewsArray gives the meal index within ActiveDay. Edits such as add, delete,
' change amount or copy a day change the Meals data first and then call UpdatePage to refresh the
' view. CheckActiveMeal re-derives menu and button state and the macronutrient chart from the
' single selected line. ShowGroupsBox compares per-group totals with targets loaded from the
' database, and the Closing handler asks whether to save when the txtDays snapshot taken on first
' activation has changed.
Imports Dordania
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct
Imports RenlaLix.mdlGlobal
Imports RenlaLix.Global.Types
Imports WinExcel = Microsoft.Office.Interop.Excel
Imports System.Web.HttpUtility

Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim InputDay As String
        ' The default answer lists every day (1–7). Cancelling returns an empty string, which
        ' fails the IsNumeric check below.
        InputDay = InputBox("?לאיזה יום להעתיק תפריט זה" & vbCrLf & "הכנס ערך: 1=ראשון, 7=שבת", , "1,2,3,4,5,6,7")
        Dim Days() As String = Split(InputDay, ",")
        Dim Day As Integer
        Dim targetday As Integer
        ' ActiveDay is zero-based and the input is one-based, so the current day is ActiveDay + 1
        ' and copying it onto itself is skipped.
        targetday = ActiveDay + 1
        ' All entries are validated before anything is copied, so one bad entry aborts the whole
        ' copy and leaves the data unchanged.
        For Each D As String In Days
            If Not IsNumeric(D) Then
                MsgBox("!יש להכניס מספרים בלבד מופרדים בפסיקים", MsgBoxStyle.Critical +
                            MsgBoxStyle.OkOnly)
                Return
            End If
            Day = CInt(D)
            If Day < 1 Or Day > 7 Then
                MsgBox("!יש להכניס מספרים בטווח בין 1 ל- 7 בלבד", MsgBoxStyle.Critical +
                            MsgBoxStyle.OkOnly)
                Return
            End If
        Next
        For Each D As String In Days
            Day = CInt(D)
            If Day = targetday Then Continue For
            ' Each of the six meals is written out with ToString and parsed into the target with
            ' FromString. For example, input "3,5" with ActiveDay 0 rebuilds Meals(2, j) and
            ' Meals(4, j).
            For j As Integer = 0 To 5
                Meals(Day - 1, j).FromString(Meals(ActiveDay, j).ToString)
            Next
        Next
        UpdatePage()
        MsgBox("העתקת יום בוצעה בהצלחה", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
    End Sub


    Private Sub frmBuildFood_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If FoodGraph.Visible And Not FoodGraph.TopMost Then
            FoodGraph.TopMost = True
        End If


        ' Read-only mode hides the editing controls every time the form is activated.
        If xReadOnly Then
            btnCopy.Visible = False
            cmbFavorites.Visible = False
            lblFavorites.Visible = False
            btnDelMenu.Visible = False
        End If

        ' RunOnce limits this block to the first activation. txtODays keeps the starting value of
        ' txtDays so that Closing can tell whether anything changed.
        If Not RunOnce Then
            txtODays = txtDays
            RefreshForm()
            If SumValueWeek(0) = 0 Then
                cmbSumType.SelectedIndex = 0
            Else
                cmbSumType.SelectedIndex = 1
            End If
            RunOnce = True
        End If
    End Sub


    Private Sub frmBuildFood_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Setting the index runs cmbSumType_SelectedIndexChanged (and therefore UpdatePage) when
        ' the index actually changes, and this happens before the change check.
        Me.cmbSumType.SelectedIndex = 1
        If txtODays = txtDays Or xReadOnly Then SureClose = True

        ' Yes closes with OK, No closes with Cancel, and Cancel sets e.Cancel so the form stays
        ' open.
        If Not SureClose Then
            Select Case MsgBox("?האם ברצונך לשמור שינויים", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Case MsgBoxResult.No
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Meals(0, 0).RemoveAll()
        UpdatePage()

    End Sub



    Private Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus, ListView2.GotFocus, ListView3.GotFocus, ListView4.GotFocus, ListView5.GotFocus, ListView6.GotFocus, ListView1.Click, ListView2.Click, ListView3.Click, ListView4.Click, ListView5.Click, ListView6.Click
        ' ActiveMealBox is shared state that the menu, delete and change handlers rely on to find
        ' the current meal.
        ActiveMealBox = sender
        CheckActiveMeal()
    End Sub

    Private Sub SyncMenuMovers()
        mnuMoveUp.Enabled = btnUp.Enabled
        mnuMoveDown.Enabled = btnDown.Enabled
    End Sub

    Private Sub CheckActiveMeal()
        ' The amounts stay 0 unless exactly one real food line is selected, so the chart and
        ' summary then show zeros.
        Dim ProteinAmount As Double = 0
        Dim CarbAmount As Double = 0
        Dim LipdsAmount As Double = 0
        ' Every item-specific control starts disabled and is enabled below only for a single
        ' selected food line in an editable form.
        mnuItemChange.Enabled = False
        mnuItemDel.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False

        mnuCopy.Enabled = mnuItemDel.Enabled
        mnuCut.Enabled = mnuItemDel.Enabled

        btnUp.Enabled = False
        btnDown.Enabled = False

        SyncMenuMovers()


        If xReadOnly Then
            mnuItemAdd.Enabled = False
        Else
            If ActiveMealBox.SelectedItems.Count <> 1 Then

            Else
                ' The last row of each list is the "הוספת פריט" placeholder, which has no backing
                ' FoodLine and so enables nothing.
                If ActiveMealBox.SelectedItems.Item(0).SubItems.Item(4).Text = "הוספת פריט" Then

                Else
                    mnuItemChange.Enabled = True
                    mnuItemDel.Enabled = True
                    MenuItem4.Enabled = True
                    MenuItem5.Enabled = True


                    If Not ActiveMealBox.SelectedItems.Item(0).Index = 0 Then btnUp.Enabled = True
                    ' Count - 2 is the last real food line because the placeholder comes after it.
                    ' With three lines plus the placeholder (4 items), index 2 gets no Down
                    ' button.
                    If Not ActiveMealBox.SelectedItems.Item(0).Index = ActiveMealBox.Items.Count - 2 Then btnDown.Enabled = True

                    SyncMenuMovers()


                    mnuCopy.Enabled = mnuItemDel.Enabled
                    mnuCut.Enabled = mnuItemDel.Enabled


                    ' The list row index is used directly as the FoodLines index, which relies on
                    ' the rows matching the meal's lines one for one.
                    Dim refFoodLine As FoodLine = Meals(ActiveDay, GetIndexOf(ActiveMealBox, LstViewsArray)).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index)
                    ' Each value is a MoreValues entry multiplied by the line's Amount.
                    LipdsAmount = refFoodLine.MoreValues(11) * refFoodLine.Amount
                    CarbAmount = refFoodLine.MoreValues(10) * refFoodLine.Amount
                    ProteinAmount = refFoodLine.MoreValues(5) * refFoodLine.Amount

                    For a As Integer = 0 To 6
                        mnuChangeArray(a).Checked = False
                    Next

                    ' The move buttons are placed just above and just below the active list.
                    btnUp.Top = ActiveMealBox.Top - btnUp.Height
                    btnDown.Top = ActiveMealBox.Top + ActiveMealBox.Height


                    ' The amount column picks the checked quantity item: 0.5 checks item 0, 1–5
                    ' check the item with the same index, and any other amount checks item 6.
                    Select Case ActiveMealBox.SelectedItems.Item(0).SubItems.Item(3).Text
                        Case 0.5
                            mnuChangeArray(0).Checked = True
                        Case 1, 2, 3, 4, 5
                            mnuChangeArray(ActiveMealBox.SelectedItems.Item(0).SubItems.Item(3).Text).Checked = True
                        Case Else
                            mnuChangeArray(6).Checked = True
                    End Select
                End If
            End If
        End If

        ' Image.FromFile keeps its file locked until the image is disposed, so the previous image
        ' is released before the chart is regenerated and reloaded.
        If Not pnlChart.BackgroundImage Is Nothing Then
            pnlChart.BackgroundImage.Dispose()
        End If

        ChartCalPie(LipdsAmount, CarbAmount, ProteinAmount)
        pnlChart.BackgroundImage = Image.FromFile("ReportsTemp\CalPie.png")

        ' Each amount is weighted by 9 or 4 and divided by the total to give a percentage. For
        ' example, weighted values 90, 80 and 20 (sum 190) become 47%, 42% and 11%.
        Dim Lipids As Double = ProteinAmount * 9
        Dim Carbo As Double = CarbAmount * 4
        Dim Protein As Double = LipdsAmount * 4
        Dim SumCal As Double = Lipids + Carbo + Protein
        ' When nothing is selected the sum is 0, and skipping the division leaves all percentages
        ' at 0.
        If SumCal > 0 Then
            Lipids = ((Lipids) / SumCal * 100)
            Carbo = ((Carbo) / SumCal * 100)
            Protein = ((Protein) / SumCal * 100)

        End If

        lstBoxCal.Items.Clear()

        ' The blank rows act as spacers between the three value rows.
        lstBoxCal.Items.Add(NewItem("", "", "", "", "", ""))
        ' Prefixing "0" before Val makes an empty value read as 0.
        lstBoxCal.Items.Add(NewItem("", "חלבון", Math.Round(Val("0" & LipdsAmount)), FormatNumber(Protein, 0) & "%", "", ""))
        lstBoxCal.Items.Add(NewItem("", "", "", "", "", ""))
        lstBoxCal.Items.Add(NewItem("", "פחמימות", Math.Round(Val("0" & CarbAmount)), FormatNumber(Carbo, 0) & "%", "", ""))
        lstBoxCal.Items.Add(NewItem("", "", "", "", "", ""))
        lstBoxCal.Items.Add(NewItem("", "שומן", Math.Round(Val("0" & ProteinAmount)), FormatNumber(Lipids, 0) & "%", "", ""))

    End Sub

    Private Sub mnuItemDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemDel.Click
        Dim MealNum As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)

        ' Only the data is changed here; UpdatePage then refreshes the lists. A single selection
        ' is guaranteed because this menu item is enabled only in that case.
        Meals(ActiveDay, MealNum).RemoveLine(ActiveMealBox.SelectedItems.Item(0).Index)
        UpdatePage()


    End Sub

    Private Sub mnuItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemAdd.Click
        ' FromMenu is set only while the double-click handler runs, so that handler can tell the
        ' call came from the menu.
        FromMenu = True
        ListView1_DoubleClick(ActiveMealBox, e)
        FromMenu = False
    End Sub

    Private Sub ItemMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemMenu.Popup
        ' Enablement is recomputed right before the context menu opens so it matches the current
        ' selection.
        CheckActiveMeal()
    End Sub

    Private Sub mnuChange1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChange0.Click, mnuChange6.Click, mnuChange5.Click, mnuChange4.Click, mnuChange3.Click, mnuChange2.Click, mnuChange1.Click
        ' The sender's position in mnuChangeArray chooses the quantity: 0 means 0.5, 1–5 mean that
        ' number, and 6 prompts for any value.
        Dim MenuNum As Integer = GetIndexOf(sender, mnuChangeArray)
        Dim ListViewNum As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        ' Choosing the quantity that is already checked does nothing, except for item 6, which can
        ' always be used to type a new value.
        If mnuChangeArray(MenuNum).Checked And MenuNum < 6 Then Exit Sub
        Dim OrginalAmount As Single
        OrginalAmount = Meals(ActiveDay, ListViewNum).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).Amount
        Select Case MenuNum
            Case 0
                OrginalAmount = 0.5
            Case 1 To 5
                OrginalAmount = MenuNum
            Case 6
                ' The current amount is offered as the default. Cancel or non-numeric text makes
                ' Val return 0, which the check below rejects.
                OrginalAmount = Val(InputBox("יש להקליד את הכמות הרצויה", , OrginalAmount))

        End Select
        If OrginalAmount <= 0 Then
            MsgBox("לא ניתן לבחור בערך זה")
        Else
            Meals(ActiveDay, ListViewNum).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).Amount = OrginalAmount
        End If
        UpdatePage()

    End Sub


    Public Function ShowGroupsBox(ByVal Calories As Integer, Optional ByVal GroupName As String = "DailyFood")
        Dim i As Double = 0
        Dim tPrice As Double
        Dim tAmount As Double
        Dim ArryData(6) As Double
        ' Both loops run over all six meals of ActiveDay and sum MoreValues(0) × Amount into a
        ' bucket chosen by the text ClassFood returns. Classes not listed here are ignored.
        For I = 0 To 5
            For r As Double = 0 To Meals(ActiveDay, I).LinesCount - 1
                tPrice = Meals(ActiveDay, I).FoodLines(r).MoreValues(0)
                tAmount = Meals(ActiveDay, I).FoodLines(r).Amount
                Select Case ClassFood(ActiveDay, I, r)
                    Case "לחם"
                        ArryData(0) += tPrice * tAmount
                    Case "שומנים"
                        ArryData(1) += tPrice * tAmount
                    Case "חלבונים"
                        ArryData(2) += tPrice * tAmount
                    Case "ירקות"
                        ArryData(3) += tPrice * tAmount
                    Case "פירות"
                        ArryData(4) += tPrice * tAmount
                End Select
            Next
        Next

        Dim FoodAmount As New clsFoodTypeAmountCOL(DBConnectStat)
        Dim FoodF As New clsFoodTypeCOL(DBConnectStat)
        Dim sTmp As String = GetSystemMessage("FoodAmountType.RowTemplate")
        lstvGroups.Items.Clear()
        ' All food types are loaded so that each target amount can be matched to its type's
        ' details.
        FoodF.LoadALL()

        ' Targets depend on the calorie level and the group name, which defaults to "DailyFood".
        FoodAmount.LoadByCaloriesGroupName(Calories, GroupName)

        For Each TargetAmount As clsFoodTypeAmount In FoodAmount
            Dim sReplyTemp As String = sTmp
            Dim CurrentFoodType As clsFoodType = FoodF.ItemByFoodTypeID(TargetAmount)

            ReplaceReportValue(sReplyTemp, "Title", CurrentFoodType.Title)
            ReplaceReportValue(sReplyTemp, "Amount", Format(TargetAmount.Amount, CurrentFoodType.AmountFormat))
            ReplaceReportValue(sReplyTemp, "AmountTitle", CurrentFoodType.AmountTitle)
            ' Each food type ID 1–6 adds one row with the target amount and the matching bucket
            ' divided by a fixed per-group divisor and rounded. Type 6 shows no actual value, and
            ' IDs outside 1–6 add no row.
            Select Case CurrentFoodType.FoodTypeID
                Case 1
                    lstvGroups.Items.Add(NewItem("", "דגנים ומוצרי מאפה", TargetAmount.Amount, Math.Round(ArryData(0) / 70), "", ""))
                Case 2
                    lstvGroups.Items.Add(NewItem("", "מזונות עשירים בשומן", TargetAmount.Amount, Math.Round(ArryData(1) / 70), "", ""))
                Case 3
                    lstvGroups.Items.Add(NewItem("", "מזונות עשירים בחלבון", TargetAmount.Amount, Math.Round(ArryData(2) / 85), "", ""))
                Case 4
                    lstvGroups.Items.Add(NewItem("", "ירקות", TargetAmount.Amount, Math.Round(ArryData(3) / 20), "", ""))
                Case 5
                    lstvGroups.Items.Add(NewItem("", "פירות", TargetAmount.Amount, Math.Round(ArryData(4) / 45), "", ""))
                Case 6
                    lstvGroups.Items.Add(NewItem("", "ממתקים ומשקאות קלים", TargetAmount.Amount, "", "", ""))
            End Select


        Next

        ' One row for each food type found; the two columns are compared as text.
        For r As Integer = 0 To lstvGroups.Items.Count - 1
            Dim TmpItem As ListViewItem = lstvGroups.Items.Item(r)
            If TmpItem.SubItems.Item(2).Text = TmpItem.SubItems.Item(1).Text Then
                TmpItem.BackColor = Color.LightSteelBlue
            End If
        Next

    End Function


    Private Sub cmbSumType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSumType.SelectedIndexChanged
        UpdatePage()
    End Sub

    Private Sub ListView1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress, ListView2.KeyPress, ListView3.KeyPress, ListView4.KeyPress, ListView5.KeyPress, ListView6.KeyPress
        CheckActiveMeal()

        Dim TmpListV As ListView = sender
        Dim MealNum As Integer = GetIndexOf(sender, LstViewsArray)

        ' And binds tighter than Or, so only a Hebrew letter (א–ת) or a Latin letter (either case)
        ' opens the search. Any other key falls through to the KeyDown handling.
        If Not (Asc(e.KeyChar) >= Asc("א") And Asc(e.KeyChar) <= Asc("ת") Or Asc(UCase(e.KeyChar)) >= Asc("A") And Asc(UCase(e.KeyChar)) <= Asc("Z")) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim SearchFrm As New frmFoodSearch
        ' The search starts from the typed letter.
        SearchFrm.StartItem = e.KeyChar
        SearchFrm.ShowDialog(Me)

        Me.Cursor = Cursors.Default
        Dim SearchValue As String = SearchFrm.GetItem
        SearchFrm.Dispose()
        ' An empty result means the search was closed without choosing, so nothing is added.
        If SearchValue = "" Then Exit Sub

        ' The new line is appended to the meal data. Then the placeholder row is removed, the new
        ' row is added, and the placeholder is added again, so it stays last.
        Meals(ActiveDay, MealNum).NewFromText(SearchValue)
        Dim GetLineFromString As FoodLine = Meals(ActiveDay, MealNum).FoodLines(Meals(ActiveDay, MealNum).LinesCount - 1)

        TmpListV.Items.RemoveAt(TmpListV.Items.Count - 1)
        TmpListV.Items.Add(NewItem(GetLineFromString.Name, GetLineFromString.Amount, GetLineFromString.GroupName, GetLineFromString.MoreValues(0), "", ""))
        GetLineFromString = Nothing
        If xReadOnly = False Then TmpListV.Items.Add(NewItem("הוספת פריט", "", "", "", "", ""))

        UpdatePage()

        ' Count - 2 selects the newly added line, which sits just above the placeholder.
        ActiveMealBox.Items.Item(ActiveMealBox.Items.Count - 2).Selected = True

        ' From here on, any error from SendKeys is ignored.
        On Error Resume Next
        System.Windows.Forms.SendKeys.Send(" ")

    End Sub

    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown, ListView2.KeyDown, ListView3.KeyDown, ListView4.KeyDown, ListView5.KeyDown, ListView6.KeyDown
        ' DoEvents processes pending messages before CheckActiveMeal reads the selection.
        System.Windows.Forms.Application.DoEvents()
        CheckActiveMeal()

        Select Case e.KeyCode
            ' Enter and Delete act only when CheckActiveMeal has enabled the matching menu item,
            ' so they follow the same rules as the context menu.
            Case Keys.Enter
                If mnuItemAdd.Enabled Then
                    mnuItemAdd_Click(sender, EventArgs.Empty)
                End If

            Case Keys.Delete
                If mnuItemDel.Enabled Then
                    mnuItemDel_Click(sender, EventArgs.Empty)
                End If

            Case Keys.Up, Keys.Down
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send(" ")

        End Select
    End Sub

    Private Sub mnuPregnet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPregnet.Click
        ' Both modes are refused when CurrentUser is male.
        If CurrentUser.Gender = Dordania.Global.Types.enmGender.Male Then
            MsgBox("אפשרות זו מיועדת עבור נשים בלבד")
            Exit Sub
        End If
        ' Clicking toggles this mode and clears the other one, since PregnetMode holds one value
        ' (0 none, 1 and 2 for the two modes). ShowMoreValues then redraws using it.
        If mnuPregnet.Checked Then
            mnuPregnet.Checked = False
            PregnetMode = 0
        Else
            mnuBreasFeed.Checked = False
            mnuPregnet.Checked = True
            PregnetMode = 1

        End If
        ShowMoreValues()

    End Sub

    Private Sub mnuBreasFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBreasFeed.Click
        If CurrentUser.Gender = Dordania.Global.Types.enmGender.Male Then
            MsgBox("אפשרות זו מיועדת עבור נשים בלבד")
            Exit Sub
        End If
        ' This works like the other mode: the toggle clears mnuPregnet and sets PregnetMode to 2,
        ' or back to 0.
        If mnuBreasFeed.Checked Then
            mnuBreasFeed.Checked = False
            PregnetMode = 0
        Else
            mnuPregnet.Checked = False
            mnuBreasFeed.Checked = True
            PregnetMode = 2

        End If
        ShowMoreValues()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click, Label2.Click, Label3.Click, Label5.Click, Label6.Click, Label4.Click
        Dim TmpTxt As String
        ' The label's position in LabelsArray gives the index of the name stored for CurrentUser.
        Dim LabelNum As Integer = GetIndexOf(sender, LabelsArray)

        TmpTxt = GetLabelName(CurrentUser, LabelNum, "")
        TmpTxt = InputBox("בחר שם חדש עבור " & TmpTxt, , TmpTxt)
        ' An empty answer, including Cancel, keeps the existing name.
        If Not TmpTxt = "" Then SetLabelName(CurrentUser, LabelNum, TmpTxt)
        UpdatePage()

    End Sub

End Class
