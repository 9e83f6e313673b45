' Handles the menus of the meal-planning form: editing the selected line of the active meal list
' (copy, cut, paste, move, rename, swap for an alternative), saving and loading the whole plan
' text, browsing a folder store of saved menus, and switching side panels. Most line edits follow
' one path: find the meal from ActiveMealBox's position in LstViewsArray, change Meals(ActiveDay,
' meal).FoodLines, then call UpdatePage to redraw. The plan as a whole travels as the txtDays
' string, which export, import, favorites and undo read or replace, with RefreshForm or
' StringToMeals rebuilding the form from it. Helpers also write a pie image and an HTML percentage
' table into ReportsTemp.
Imports Graphing.V2
Imports Graphing.V2.Base
Imports Graphing.V2.Pie 'Calories
Imports Graphing.V2.Gauge
Imports RenlaLix.mdlHealth
Imports RenlaLix.mdlGlobal
Imports System.IO
Imports System.Text

Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the measurement dialog filled from the latest medical record for viewing only: Locked
    ''' is set, Save is hidden and Cancel is relabeled. Nothing happens when GetLastMedical returns
    ''' Nothing. Numeric fields go through Zero2Null, while free-text and custom fields are copied
    ''' as they are.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If GetLastMedical() Is Nothing Then Exit Sub
        Dim LastMedical As Dordania.Application.DB.Interface.clsMeasurement = GetLastMedical()
        Dim frm As New AddMeasurement
        With frm
            .CurrentUser = CurrentUser
            .Locked = True
            .AddType = 2
            .txtResponseTime.Text = Zero2Null(LastMedical.ResponseTime)
            .txtCO.Text = Zero2Null(LastMedical.Co)
            .cmbCoUnits.SelectedIndex = LastMedical.CoUnits
            ' A combo in DropDown style accepts any Text, so a stored ECG value that is not in the
            ' item list can still be shown.
            .cmbEcgRate.DropDownStyle = ComboBoxStyle.DropDown
            .cmbEcgRate.Text = LastMedical.EcgRate
            .cmbEcgAxe.Text = LastMedical.EcgAxe
            .cmbEcgShape.DropDownStyle = ComboBoxStyle.DropDown
            .cmbEcgShape.Text = LastMedical.EcgShape
            .txtCustomData1.Text = LastMedical.CustomData1
            .txtCustomData2.Text = LastMedical.CustomData2
            .txtCustomData3.Text = LastMedical.CustomData3
            .txtSystolicPressure.Text = Zero2Null(LastMedical.SystolicPressure)
            .txtDiastolicPressure.Text = Zero2Null(LastMedical.DiastolicPressure)
            .txtPulse.Text = Zero2Null(LastMedical.Pulse)
            .txtTrig.Text = Zero2Null(LastMedical.Trig)
            .txtB12.Text = Zero2Null(LastMedical.B12)
            .txtFolicAcid.Text = Zero2Null(LastMedical.FolicAcid)
            .txtFerritin.Text = Zero2Null(LastMedical.Ferritin)
            .txtVitaminD.Text = Zero2Null(LastMedical.VitaminD)
            .txtSitUps.Text = Zero2Null(LastMedical.SitUps)
            .txtHandGrip.Text = Zero2Null(LastMedical.HandGrip)
            .txtPushups.Text = Zero2Null(LastMedical.Pushups)
            .txtLungCapacity.Text = Zero2Null(LastMedical.LungCapacity)
            .txtElasticityRange.Text = Zero2Null(LastMedical.ElasticityRange)
            .txtCustomData4.Text = LastMedical.CustomData4
            .txtCustomData5.Text = LastMedical.CustomData5
            .txtCustomData6.Text = LastMedical.CustomData6
            .txtCustomData7.Text = LastMedical.CustomData7
            ' CheckState takes the stored value directly, so History and Smoker must hold a
            ' CheckState value (0 unchecked, 1 checked, 2 indeterminate).
            .chkHistory.CheckState = LastMedical.History
            .chkSmoker.CheckState = LastMedical.Smoker
            .txtGlucose.Text = Zero2Null(LastMedical.Glucose)
            .cmbGlucoseUnits.SelectedIndex = LastMedical.GlucoseUnits
            .txtCholesterolTotal.Text = Zero2Null(LastMedical.CholesterolTotal)
            .txtCholesterolHDL.Text = Zero2Null(LastMedical.CholesterolHDL)
            .txtCholesterolLDL.Text = Zero2Null(LastMedical.CholesterolLDL)
            .txtHbA1c.Text = Zero2Null(LastMedical.HbA1c)
            .cmbHbA1cUnits.SelectedIndex = LastMedical.HbA1cUnits
            .txtOxigen.Text = Zero2Null(LastMedical.Oxigen)
            Text2List(.lstDrugs, LastMedical.Drugs)
            Text2List(.lstFoodAdditive, LastMedical.FoodAdditive)
            .txtMoreDetails.Text = LastMedical.MoreDetails
            .txtAerobicVo2Max.Text = LastMedical.AerobicVo2Max
            .txtAerobicTargetPulse.Text = LastMedical.AerobicTargetPulse
            .txtAerobicRank.Text = LastMedical.AerobicRank
            .btnSave.Visible = False
            .btnCancel.Text = "סגור"
            .ShowDialog()
        End With
    End Sub

    Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim FilePath As String = SaveFileDialog1.FileName
            ' Writes the whole plan text txtDays to the chosen file; StreamWriter's default
            ' encoding is UTF-8, which matches the UTF-8 reader used by import and LoadFav.
            Dim SW As New StreamWriter(FilePath)
            SW.Write(txtDays)
            SW.Close()
            MsgBox("יומן האכילה נשמר בהצלחה")
        End If
    End Sub

    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim FilePath As String = OpenFileDialog1.FileName
            Dim SR As New StreamReader(FilePath, Encoding.UTF8)
            ' Replacing txtDays and then calling RefreshForm rebuilds the form from the loaded
            ' text; Imported is set only after that refresh has finished.
            txtDays = SR.ReadToEnd
            SR.Close()
            RefreshForm()
            Imported = True
        End If
    End Sub


    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Offers alternatives for the selected food line: MoreValues slots 0, 10, 11 and 5 are passed
    ''' as ValCal, ValPah, ValHel and ValShu. On OK only the line's Name is replaced; its Amount,
    ''' GroupName and MoreValues stay as they were. An item must be selected, since
    ''' SelectedItems.Item(0) throws when the selection is empty.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' The meal index is the position of the active list view inside LstViewsArray, so that
        ' array's order must match the second index of Meals.
        Dim CurMnlBxInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        Dim ValCal As Object = Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).MoreValues(0)
        Dim ValPah As Object = Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).MoreValues(10)
        Dim ValHel As Object = Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).MoreValues(11)
        Dim ValShu As Object = Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).MoreValues(5)
        Dim frm As New frmFoodAlternative
        frm.ValCal = ValCal
        frm.ValPah = ValPah
        frm.ValHel = ValHel
        frm.ValShu = ValShu
        frm.SelectedItem = Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).Name

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Meals(ActiveDay, CurMnlBxInd).FoodLines(ActiveMealBox.SelectedItems.Item(0).Index).Name = frm.SelectedItem
            UpdatePage()
        End If
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim CurDayInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        Dim CurMnlBxInd As Integer = ActiveMealBox.SelectedItems.Item(0).Index
        MsgBox(ClassFood(ActiveDay, CurDayInd, CurMnlBxInd))
    End Sub

    Private Sub mnuDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDetails.Click
        ' The check mark is the stored state, and UpdatePage is called right after to redraw.
        mnuDetails.Checked = Not mnuDetails.Checked
        UpdatePage()
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Weights Helbon and Pahmemot by 4 and Shuman by 9, turns each into a percentage of their sum,
    ''' and renders an 86-pixel pie to ReportsTemp\CalPie.png. Example: Helbon 10, Pahmemot 20 and
    ''' Shuman 5 give 40, 80 and 45, a total of 165, so the slices are about 24.2, 48.5 and 27.3
    ''' percent.
    ''' </summary>
    Sub ChartCalPie(ByVal Helbon As Double, ByVal Pahmemot As Double, ByVal Shuman As Double)
        Dim chart As New PieChart

        Helbon *= 4
        Pahmemot *= 4
        Shuman *= 9

        ' A zero total makes every share 0/0, which is NaN for Double. NaN > 0 is False, so the
        ' pie is drawn with no slices, and any zero input likewise adds no slice.
        Dim Total As Double = Helbon + Pahmemot + Shuman
        Helbon /= (Total / 100)
        Pahmemot /= (Total / 100)
        Shuman /= (Total / 100)

        With chart
            .ImageSize = New Size(86, 86)
            .AutoSize = False

            .Color = Color.White
            .GraphBorder = True

            If Helbon > 0 Then .PieSliceCollection.Add(New PieSlice(Helbon, ColorH))
            If Pahmemot > 0 Then .PieSliceCollection.Add(New PieSlice(Pahmemot, ColorP))
            If Shuman > 0 Then .PieSliceCollection.Add(New PieSlice(Shuman, ColorS))
        End With
        ' Using disposes the rendered image after saving. The path is relative to the current
        ' directory, and Image.Save throws if the ReportsTemp folder does not exist there.
        Using ChartImage As Image = Render.DrawChart(chart)
            ChartImage.Save("ReportsTemp\CalPie.png")
        End Using
    End Sub

    ''' <summary>
    ''' The four panel menu items act as a radio group: each handler checks itself, unchecks the
    ''' other three and shows only its own control. Anamnesis has none of the three controls, so
    ''' choosing it hides them all.
    ''' </summary>
    Private Sub mnuAnamnesis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnamnesis.Click
        mnuAnamnesis.Checked = True
        mnuGroups.Checked = False
        mnuMedical.Checked = False
        mnuRecommendations.Checked = False
        lstvGroups.Visible = False
        lstBoxMedical.Visible = False
        grpRecommendations.Visible = False
    End Sub

    Private Sub mnuGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroups.Click
        mnuAnamnesis.Checked = False
        mnuGroups.Checked = True
        mnuMedical.Checked = False
        mnuRecommendations.Checked = False
        lstvGroups.Visible = True
        lstBoxMedical.Visible = False
        grpRecommendations.Visible = False
    End Sub

    Private Sub mnuMedical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMedical.Click
        mnuAnamnesis.Checked = False
        mnuGroups.Checked = False
        mnuMedical.Checked = True
        mnuRecommendations.Checked = False
        lstvGroups.Visible = False
        lstBoxMedical.Visible = True
        grpRecommendations.Visible = False
    End Sub

    Private Sub mnuRecommendations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecommendations.Click
        mnuAnamnesis.Checked = False
        mnuGroups.Checked = False
        mnuMedical.Checked = False
        mnuRecommendations.Checked = True
        lstvGroups.Visible = False
        lstBoxMedical.Visible = False
        grpRecommendations.Visible = True
    End Sub

    ''' <summary>
    ''' Closing this form also closes and disposes FoodGraph, and disposes the chart panel's
    ''' background image when one is set.
    ''' </summary>
    Private Sub frmFoodBuild_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        FoodGraph.Close()
        FoodGraph.Dispose()
        If Not pnlChart.BackgroundImage Is Nothing Then pnlChart.BackgroundImage.Dispose()
    End Sub

    ''' <summary>
    ''' Starts the percentage report as a right-to-left HTML page that stops inside an open
    ''' borderless table. Callers append rows from PercentAddCaption and PercentAddValue and pass
    ''' the result to PercentMake, which closes the table and the page, so that order must be kept.
    ''' </summary>
    Private Function PercentGetStart() As String
        Dim Result As String = ""
        Result &= "<html>"
        Result &= "<head>"
        Result &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" />"
        Result &= "<title> Percednt </title>"
        Result &= "</head>"
        Result &= "<body style='margin:0; padding:0;' dir='rtl'>"
        Result &= "<table width=100% border=0 cellpadding=0 cellspacing=0 style='border:solid 1px black;'>"
        Return Result
    End Function

    ''' <summary>
    ''' Builds one row whose bar shows Value as a percentage of Optimal, capped at 200 percent and
    ''' then halved so the bar cell covers 0 to 200 percent. Example: Value 150 with Optimal "100"
    ''' gives First 150 and Second 50, halved to 75 and 25, so the filled part takes 75 percent of
    ''' the cell.
    ''' </summary>
    Private Function PercentAddValue(ByVal Name As String, ByVal Optimal As String, ByVal Value As Double) As String
        Dim First, Second As Integer

        ' Prefixing "0" turns an empty Optimal into "0", which compares as zero and skips the
        ' division. A number such as "12" becomes "012", which is still 12. A non-numeric Optimal
        ' makes the conversion throw.
        If 0 & Optimal = 0 Then First = 0 Else First = Value / (0 & Optimal) * 100

        If First > 200 Then First = 200
        Second = 200 - First
        ' First and Second are Integers, so halving rounds half to even. For example, 75 and 125
        ' become 38 and 62 (from 37.5 and 62.5), and the sum stays 100.
        First /= 2
        Second /= 2

        Dim Row As String = ""
        Row &= "<tr>"
        Row &= "<td style='border-bottom:solid 1px #AAAAAA; font-family:arial; font-size:13;'> " & Name & " </td>"
        Row &= "<td width='110' height='14' style='border-bottom:solid 1px #AAAAAA; border-right:solid 1px #AAAAAA;'>"
        Row &= "   <table width=100% height=100% border=0 cellpadding=0 cellspacing=0>"
        Row &= "   <tr>"
        ' The progress image is anchored to the cell's right side, which matches the page's rtl
        ' direction, so the fill grows from the right.
        Row &= "   <td style='background:url(../images/progress.gif); background-position:right; width:" & First & "%;'> </td>"
        Row &= "   <td style='width:" & Second & "%;'> </td>"
        Row &= "   </tr>"
        Row &= "   </table>"
        Row &= "</td>"
        Row &= "</tr>"
        Return Row
    End Function

    Private Function PercentAddCaption(ByVal Name As String) As String
        Dim Row As String = ""
        Row &= "<tr>"
        ' Caption rows span both columns, so they act as section headers between value rows.
        Row &= "<td colspan=2 bgcolor=ForestGreen style='color:white; border-bottom:solid 1px #AAAAAA; font-family:arial; font-size:13; text-align:center;'> " & Name & " </td>"
        Row &= "</tr>"
        Return Row
    End Function

    Private Sub PercentMake(ByVal Content As String)
        Dim HTML As String = Content
        HTML &= "</table>"
        ' In the rtl table the 110-pixel bar column sits at the left edge, so left:55 is its
        ' midpoint. That is where the fill ends when Value equals Optimal.
        HTML &= "<div style='width:1; height:100%; border:solid 1px red; position:absolute; top:0; left:55;'></div>"
        HTML &= "</body>"
        HTML &= "</html>"
        WriteFileContent("ReportsTemp\Percent.html", HTML)
    End Sub

    ''' <summary>
    ''' FoodGraph is raised above other windows when shown. frmFoodBuild_Deactivate clears TopMost
    ''' the next time this form loses activation.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        FoodGraph.TopMost = True
        FoodGraph.Show()
    End Sub

    Private Sub frmFoodBuild_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If FoodGraph.Visible And FoodGraph.TopMost Then FoodGraph.TopMost = False
    End Sub


    ''' <summary>
    ''' Copies the selected line's Amount, GroupName, MoreValues and Name into ClipCopy and enables
    ''' Paste. CheckActiveMeal runs before ActiveMealBox and its selection are read.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        CheckActiveMeal()
        Dim Ind As Integer = GetIndexOf(sender, mnuChangeArray)
        Dim DayInd As Integer
        Dim LineInd As Integer = ActiveMealBox.SelectedItems.Item(0).Index
        DayInd = GetIndexOf(ActiveMealBox, LstViewsArray)

        With Meals(ActiveDay, DayInd).FoodLines(LineInd)
            ClipCopy.Amount = .Amount
            ClipCopy.GroupName = .GroupName
            ClipCopy.MoreValues = .MoreValues
            ClipCopy.Name = .Name
        End With
        mnuPaste.Enabled = True
    End Sub

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        ' Copy must run before delete, because the delete removes the selected line that the copy
        ' reads.
        mnuCopy_Click(sender, e)
        mnuItemDel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Appends the clipboard line to the active meal's FoodLines. In the list view, the trailing
    ''' placeholder row (the one re-added below) is removed, the new line is added, and the
    ''' placeholder is added back unless xReadOnly. Paste is then disabled, so each copy pastes
    ''' once, and the row before the placeholder is selected.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        CheckActiveMeal()
        Dim DayInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        With Meals(ActiveDay, DayInd)
            Dim len As Integer = UBound(.FoodLines)
            ' ReDim Preserve keeps the existing lines while enlarging the array past its old last
            ' index.
            ReDim Preserve .FoodLines(len + 1)
            .FoodLines(len - 1) = New FoodLine
            .FoodLines(len - 1).Name = ClipCopy.Name
            .FoodLines(len - 1).Amount = ClipCopy.Amount
            .FoodLines(len - 1).GroupName = ClipCopy.GroupName
            .FoodLines(len - 1).MoreValues = ClipCopy.MoreValues
        End With

        With Meals(ActiveDay, DayInd).FoodLines(Meals(ActiveDay, DayInd).LinesCount - 1)
            ActiveMealBox.Items.RemoveAt(ActiveMealBox.Items.Count - 1)
            ActiveMealBox.Items.Add(NewItem(.Name, .Amount, .GroupName, .MoreValues(0), "", ""))
        End With
        If Not xReadOnly Then ActiveMealBox.Items.Add(NewItem("הוספת פריט", "", "", "", "", ""))
        UpdatePage()
        mnuPaste.Enabled = False
        ActiveMealBox.Items.Item(ActiveMealBox.Items.Count - 2).Selected = True
        ' On Error Resume Next covers only the SendKeys call, so a failure to send the key does
        ' not raise out of the handler.
        On Error Resume Next
        SendKeys.Send(" ")
    End Sub

    Private Sub cmbFavorites_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFavorites.DropDown
        ' Changing DropDownStyle and back recreates the combo's window, which closes its own list
        ' so lstvFiles can be shown in its place. DoEvents lets the change be processed before the
        ' style is restored. Mono raises DropDown inside the mouse-down and takes the mouse after it:
        ' DoEvents there would handle the mouse-up first, and the combo would keep the mouse.
        cmbFavorites.DropDownStyle = ComboBoxStyle.Simple
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Application.DoEvents()
        cmbFavorites.DropDownStyle = ComboBoxStyle.DropDownList
        ' The list is toggled. If it is already showing, it is hidden; otherwise it is refilled at
        ' the top level and shown with focus, which lets the LostFocus handler hide it when focus
        ' moves elsewhere. Other handlers call this method to refresh the listing, so their result
        ' depends on whether lstvFiles was visible.
        If lstvFiles.Visible Then lstvFiles.Hide() Else getFavorites("") : lstvFiles.Show() : lstvFiles.Focus()
    End Sub
    Private Sub lstvFiles_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvFiles.LostFocus
        lstvFiles.Hide()
    End Sub

    ''' <summary>
    ''' ImageIndex tells entry kinds apart. 0 is a category folder, opened by listing it; 1 is a
    ''' saved menu, loaded from the current category before the list is hidden; 2 returns to the
    ''' top-level listing.
    ''' </summary>
    Private Sub lstvFiles_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvFiles.ItemActivate
        If lstvFiles.SelectedItems.Count = 0 Then Exit Sub
        With lstvFiles.SelectedItems.Item(0)
            Select Case .ImageIndex
                Case 0
                    getFavorites(.Text)
                Case 1
                    LoadFav(Application.StartupPath + "\FoodForm\" + FavCategory + "\" + .Text + ".ffv")
                    lstvFiles.Hide()
                Case 2
                    getFavorites("")
            End Select
        End With
    End Sub

    Private Sub LoadFav(ByVal FilePath As String)
        ' Collapses doubled backslashes: with FavCategory empty the path is built as
        ' ...\FoodForm\\name.ffv and becomes ...\FoodForm\name.ffv. Unlike import, loading a
        ' favorite leaves Imported unchanged.
        Dim SR As New StreamReader(Replace(FilePath, "\\", "\"), Encoding.UTF8)
        txtDays = SR.ReadToEnd
        SR.Close()
        RefreshForm()
    End Sub

    Private Sub FavMenu_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavMenu.Popup
        ' Every item is disabled first and then enabled by context. A new category can be made
        ' only at the top level, so categories never nest. Deleting is offered only for a selected
        ' category (image 0) or menu (image 1).
        mnuItemNewCat.Enabled = False
        mnuItemDelCat.Enabled = False
        mnuItemDelMenu.Enabled = False
        If FavCategory = "" Then mnuItemNewCat.Enabled = True
        If lstvFiles.SelectedItems.Count = 0 Then Exit Sub
        With lstvFiles.SelectedItems.Item(0)
            Select Case .ImageIndex
                Case 0
                    mnuItemDelCat.Enabled = True
                    mnuItemDelMenu.Enabled = False
                Case 1
                    mnuItemDelCat.Enabled = False
                    mnuItemDelMenu.Enabled = True
                Case 2
                    mnuItemDelCat.Enabled = False
                    mnuItemDelMenu.Enabled = False
            End Select
        End With
    End Sub

    Private Sub mnuItemNewCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemNewCat.Click
        Dim inp As String = ""
        inp = InputBox("בחר שם לקטגוריה")
        If inp = "" Then Exit Sub
        ' InStr returns 0 when a character is missing, so the sum is above zero exactly when the
        ' name holds at least one of \ * / :. Those four are the only characters rejected.
        If InStr(inp, "\") + InStr(inp, "*") + InStr(inp, "/") + InStr(inp, ":") > 0 Then
            MsgBox("נא להשתמש בתווים ומספרים בלבד", MsgBoxStyle.Exclamation)
        Else
            If IO.Directory.Exists(Application.StartupPath + "\FoodForm\" + inp) Then MsgBox("הקטגוריה כבר קיימת", MsgBoxStyle.Exclamation) : Exit Sub
            ' After the folder is created, the drop-down handler is reused to rebuild the listing.
            MkDir(Application.StartupPath + "\FoodForm\" + inp)
            cmbFavorites_DropDown(sender, e)
        End If
    End Sub

    Private Sub mnuItemDelMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemDelMenu.Click
        If lstvFiles.SelectedItems.Count = 0 Then Exit Sub
        If Not lstvFiles.SelectedItems.Item(0).ImageIndex = 1 Then Exit Sub
        Dim FileName As String = lstvFiles.SelectedItems.Item(0).Text
        If MsgBox("?""האם ברצונך למחוק את התפריט """ + FileName, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        IO.File.Delete(Application.StartupPath + "\FoodForm\" + FavCategory + "\" + FileName + ".ffv")
        ' FavCategory is kept in a local before the drop-down handler relists the top level, so
        ' the same category can be listed again afterward.
        Dim SaveCat As String = FavCategory
        cmbFavorites_DropDown(sender, e)
        getFavorites(SaveCat)
    End Sub

    Private Sub mnuItemDelCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemDelCat.Click
        If lstvFiles.SelectedItems.Count = 0 Then Exit Sub
        If Not lstvFiles.SelectedItems.Item(0).ImageIndex = 0 Then Exit Sub
        Dim CatName As String = lstvFiles.SelectedItems.Item(0).Text
        If MsgBox("?האם ברצונך למחוק את הקטגוריה """ & CatName & """ ואת כל התפריטים שבתוכה", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The True argument deletes recursively, so every saved menu inside the category is
        ' removed along with the folder.
        IO.Directory.Delete(Application.StartupPath + "\FoodForm\" + CatName, True)
        cmbFavorites_DropDown(sender, e)
    End Sub

    ''' <summary>
    ''' Saves the current plan text as a .ffv file in the current category, or in FoodForm itself
    ''' when FavCategory is empty. It uses the same name check as categories and refuses an existing
    ''' name rather than overwriting it.
    ''' </summary>
    Private Sub mnuItemMenuSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemMenuSav.Click
        Dim inp As String = ""
        inp = InputBox("בחר שם לתפריט")
        If inp = "" Then Exit Sub
        If InStr(inp, "\") + InStr(inp, "*") + InStr(inp, "/") + InStr(inp, ":") > 0 Then
            MsgBox("נא להשתמש בתווים ומספרים בלבד", MsgBoxStyle.Exclamation)
        Else
            If IO.File.Exists(Application.StartupPath + "\FoodForm\" + FavCategory + "\" + inp + ".ffv") Then MsgBox("שם זה כבר קיים", MsgBoxStyle.Exclamation) : Exit Sub
            Dim SW As New StreamWriter(Application.StartupPath + "\FoodForm\" + FavCategory + "\" + inp + ".ffv")
            SW.Write(txtDays)
            SW.Close()
            MsgBox("התפריט נשמר בהצלחה", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub mnuRelocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelocate.Click
        mnuRelocate.Checked = Not mnuRelocate.Checked
        ' The arrow buttons are visible exactly while the menu item is checked.
        btnUp.Visible = mnuRelocate.Checked
        btnDown.Visible = mnuRelocate.Checked
    End Sub

    ''' <summary>
    ''' Swaps the selected food line with the one above it in Meals and redraws. It then reselects
    ''' the moved line at its new index and focuses the list, so repeated clicks keep moving it.
    ''' Index 0 is already at the top and is left alone. An item must be selected.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click, mnuMoveUp.Click
        Dim CurDayInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        Dim Ind As Integer = ActiveMealBox.SelectedItems.Item(0).Index
        Dim CopyLine As FoodLine
        If Ind < 1 Then Exit Sub
        CopyLine = Meals(ActiveDay, CurDayInd).FoodLines(Ind - 1)
        Meals(ActiveDay, CurDayInd).FoodLines(Ind - 1) = Meals(ActiveDay, CurDayInd).FoodLines(Ind)
        Meals(ActiveDay, CurDayInd).FoodLines(Ind) = CopyLine
        UpdatePage()
        ActiveMealBox.Items.Item(Ind - 1).Selected = True
        ActiveMealBox.Select()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click, mnuMoveDown.Click
        Dim CurDayInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        Dim Ind As Integer = ActiveMealBox.SelectedItems.Item(0).Index
        Dim CopyLine As FoodLine
        ' The bound is LinesCount - 1, so a line at that index or beyond is not moved down, and
        ' the swap never reads past it.
        If Ind >= Meals(ActiveDay, CurDayInd).LinesCount - 1 Then Exit Sub
        CopyLine = Meals(ActiveDay, CurDayInd).FoodLines(Ind + 1)
        Meals(ActiveDay, CurDayInd).FoodLines(Ind + 1) = Meals(ActiveDay, CurDayInd).FoodLines(Ind)
        Meals(ActiveDay, CurDayInd).FoodLines(Ind) = CopyLine
        UpdatePage()
        ActiveMealBox.Items.Item(Ind + 1).Selected = True
        ActiveMealBox.Select()
    End Sub

    Private Sub ListViews_ItemMouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemMouseHoverEventArgs) Handles ListView6.ItemMouseHover, ListView5.ItemMouseHover, ListView4.ItemMouseHover, ListView3.ItemMouseHover, ListView2.ItemMouseHover, ListView1.ItemMouseHover
        ' An item without tooltip text hides any label still showing from a previous item.
        If e.Item.ToolTipText = "" Then lblItemTooltip.Hide() : Exit Sub
        lblItemTooltip.Text = e.Item.ToolTipText
        ' Cursor.Position is in screen coordinates. Subtracting the form's Location shifts it
        ' toward the form's own coordinates, and subtracting the label's Size places the label
        ' above and to the left of the pointer.
        lblItemTooltip.Location = Cursor.Position - Location - lblItemTooltip.Size
        lblItemTooltip.Show()
    End Sub

    Private Sub ListViews_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView6.MouseLeave, ListView5.MouseLeave, ListView4.MouseLeave, ListView3.MouseLeave, ListView2.MouseLeave, ListView1.MouseLeave
        lblItemTooltip.Hide()
    End Sub

    ''' <summary>
    ''' Pops the latest saved plan text off prevTxtDays, writes it to the _txtDays field directly,
    ''' and rebuilds Meals with StringToMeals before redrawing. Undo is disabled once the list
    ''' becomes empty; an empty list on entry only shows a message.
    ''' </summary>
    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        If prevTxtDays.Count = 0 Then
            MsgBox("לא בוצעה אף פעולה", MsgBoxStyle.Exclamation)
        Else
            _txtDays = prevTxtDays.Item(prevTxtDays.Count - 1)
            prevTxtDays.RemoveAt(prevTxtDays.Count - 1)
            If prevTxtDays.Count = 0 Then mnuUndo.Enabled = False
            StringToMeals(_txtDays)
            UpdatePage()
        End If
    End Sub

    Private Sub mnuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRename.Click
        Dim CurDayInd As Integer = GetIndexOf(ActiveMealBox, LstViewsArray)
        Dim Ind As Integer = ActiveMealBox.SelectedItems.Item(0).Index
        Dim _OldName As String = Meals(ActiveDay, CurDayInd).FoodLines(Ind).Name
        Dim _NewName As String = InputBox("בחר שם חדש", , _OldName)
        ' InputBox returns an empty string on Cancel, so Cancel and an unchanged name both leave
        ' the line untouched and skip the redraw.
        If _NewName = "" Or _NewName = _OldName Then Exit Sub
        Meals(ActiveDay, CurDayInd).FoodLines(Ind).Name = _NewName
        UpdatePage()
    End Sub
End Class
