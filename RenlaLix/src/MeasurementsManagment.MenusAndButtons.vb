' Menu, button and list events of the measurements form: they open dialogs to add, view or edit a
' user's measurements, food menus and questionnaires, build HTML reports, plot growth points onto
' a bitmap and switch which of five list views is shown. The handlers share the form's
' CurrentUser, MeasurementCOL and list views. After a dialog that can change stored data, they
' call LoadMeasurements and then UpdateMeasurementList to rebuild the lists. Deleting needs one
' selected measurement and two Yes answers. Small functions turn stored integer codes into display
' text.
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.Protect
Imports Graphing.V2.Render

Partial Public Class MeasurementsManagment
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Although named for a button, this handles mnuPrint.Click. The empty-list check runs before
	''' the selection check, and the menu is shown only when GetSelectedFoods holds exactly one
	''' entry.
	''' </summary>
	Private Sub btnViewFoodMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
		If lstvFoodMenus.Items.Count = 0 Then
			MsgBox("לא קיימים תפריטים")
		Else
			If (GetSelectedFoods.Count) <> 1 Then
				MsgBox("תחילה יש לבחור בתפריט מרשימת התפריטים")
			Else
				Dim F As New frmFoodShow
				F.Measurement = (GetSelectedFood)
				F.ShowDialog(Me)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Only codes 2, 3 and 4 have a label; any other value, 0 and 1 included, returns an empty
	''' string.
	''' </summary>
	Function GetDailyActivity(ByVal DailyActivity As Integer) As String
		Select Case DailyActivity
			Case 3
				Return "מתון"
			Case 2
				Return "קל"
			Case 4
				Return "קשה"
			Case Else
				Return ""
		End Select
	End Function
	
	''' <summary>
	''' The stored value is first passed through Exercise_Frequency_ValueToIndex, and only the
	''' returned index 0 to 4 picks a label; any other index gives an empty string.
	''' </summary>
	Function GetExerciseFrequency(ByVal ExerciseFrequency As Integer) As String
		Select Case Exercise_Frequency_ValueToIndex(ExerciseFrequency)
			Case 0
				Return "יומי או כמעט כל יום"
			Case 1
				Return "3 עד 5 פעמים בשבוע"
			Case 2
				Return "פעם עד פעמיים בשבוע"
			Case 3
				Return "מספר פעמים בחודש"
			Case 4
				Return "פחות מפעם בחודש"
			Case Else
				Return ""
		End Select
	End Function
	
	''' <summary>
	''' Same pattern as the frequency lookup, through ExerciseIntensity_ValueToIndex, with five
	''' labels for indexes 0 to 4.
	''' </summary>
	Function GetExerciseIntensity(ByVal ExerciseIntensity As Integer) As String
		Select Case ExerciseIntensity_ValueToIndex(ExerciseIntensity)
			Case 0
				Return "קשה"
			Case 1
				Return "קשה מתון"
			Case 2
				Return "מתון"
			Case 3
				Return "מתון קל"
			Case 4
				Return "קל"
			Case Else
				Return ""
		End Select
	End Function
	
	''' <summary>
	''' Only four labels exist here, for indexes 0 to 3; index 4 or above gives an empty string.
	''' </summary>
	Function GetExerciseDuration(ByVal ExerciseDuration As Integer) As String
		Select Case ExerciseDuration_ValueToIndex(ExerciseDuration)
			Case 0
				Return "מעל 30 דקות"
			Case 1
				Return "בין 20-30 דקות"
			Case 2
				Return "בין 10-20 דקות"
			Case 3
				Return "מתחת ל 10 דקות"
			Case Else
				Return ""
		End Select
	End Function
	
	''' <summary>
	''' Any index other than 0 or 1 falls out of the Select and returns an empty string.
	''' </summary>
	Function GetHbA1cUnits(ByVal Index As Integer) As String
		Select Case Index
			Case 0
				Return "gr/dL"
			Case 1
				Return "%"
		End Select
		Return ""
	End Function
	
	Function GetCoUnits(ByVal Index As Integer) As String
		Select Case Index
			Case 0
				Return "ppm"
			Case 1
				Return "%"
		End Select
		Return ""
	End Function
	
	Private Sub mnuViewHealth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		If lstvwMeasurements.Items.Count = 0 Then
			MsgBox("לא קיימות מדידות")
		Else
			
			Dim I As Integer
			Dim Report As String
			Dim HealthCOL As clsMeasurementCOL
			Dim CurrentUser As clsUser
			
			' Rows are read from HealthCOL by the list view's item count, so the collection must
			' hold at least lstvwMeasurements.Items.Count entries.
			HealthCOL = GetAllMeasurements
			CurrentUser = HealthCOL(0).GetUser
			
			' The template's fields are filled from the first measurement only; the table below
			' then covers every row.
			Report = GetReportContent("ForAny")
			Report = ReplaceReportValues(Report, HealthCOL(0), "")
			
			Dim Temp As String = ""
			
			' The first row is an empty spacer whose colspans (1 + 4 + 2 + 1) cover the same eight
			' columns as the title row that follows.
			Temp = Temp & " <Table width=970 border=1 cellpadding=0 cellspacing=0 bordercolor=#000000 dir=rtl>"
			Temp = Temp & "     <TR>"
			Temp = Temp & "         <TD class=h>&nbsp;</TD>"
			Temp = Temp & "         <TD colspan=4 class=h>&nbsp;</TD>"
			Temp = Temp & "         <TD colspan=2 class=h>&nbsp;</TD>"
			Temp = Temp & "         <TD class=h>&nbsp;</TD>"
			Temp = Temp & "     </TR>"
			Temp = Temp & "     <TR>"
			Temp = Temp & "         <TD class=h>תאריך מדידה</TD>"
			' The four custom column titles come from GetTextGlobalDefault keys, so they follow
			' configured names.
			Temp = Temp & "         <TD class=h>" & GetTextGlobalDefault("CustomData4.Name") & "</TD>"
			Temp = Temp & "         <TD class=h>" & GetTextGlobalDefault("CustomData5.Name") & "</TD>"
			Temp = Temp & "         <TD class=h>" & GetTextGlobalDefault("CustomData6.Name") & "</TD>"
			Temp = Temp & "         <TD class=h>" & GetTextGlobalDefault("CustomData7.Name") & "</TD>"
			Temp = Temp & "         <TD class=h>תרופות</TD>"
			Temp = Temp & "         <TD class=h>תוספי מזון</TD>"
			Temp = Temp & "         <TD class=h>פרטים נוספים</TD>"
			Temp = Temp & "     </TR>"
			
			' Walking from the last index down to 0 writes rows in reverse collection order; with
			' three measurements the rows come from indexes 2, 1 and 0.
			For I = lstvwMeasurements.Items.Count - 1 To 0 Step -1
				
				With HealthCOL(I)
					
					Temp = Temp & "     <TR>"
					Temp = Temp & "         <TD class=c>" & .AddDate & "</TD>"
					' The trailing &nbsp; keeps empty cells from collapsing in the HTML table.
					Temp = Temp & "         <TD class=c>" & .CustomData4 & "&nbsp;</TD>"
					Temp = Temp & "         <TD class=c>" & .CustomData5 & "&nbsp;</TD>"
					Temp = Temp & "         <TD class=c>" & .CustomData6 & "&nbsp;</TD>"
					Temp = Temp & "         <TD class=c>" & .CustomData7 & "&nbsp;</TD>"
					' Line breaks between entries become <br>, so each drug or additive shows on
					' its own line in the cell; MoreDetails is inserted without this conversion.
					Temp = Temp & "         <TD class=c>" & Replace(.Drugs, vbCrLf, "<br>") & "&nbsp;</TD>"
					Temp = Temp & "         <TD class=c>" & Replace(.FoodAdditive, vbCrLf, "<br>") & "&nbsp;</TD>"
					Temp = Temp & "         <TD class=c>" & .MoreDetails & "&nbsp;</TD>"
					Temp = Temp & "     </TR>"
					
				End With
				
			Next
			
			Temp = Temp & " </Table>"
			
			ReplaceReportValue(Report, "Title", "מעקב נתונים")
			
			' The finished table replaces the ForAny placeholder, so the report shows the loaded
			' template with the table in its place.
			ReplaceReportValue(Report, "ForAny", Temp)
			
			ViewReport(Report)
			
		End If
		
	End Sub
	
	Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
		
		' The lists are rebuilt after HomeUser closes, whatever its result.
		With New HomeUser
			.CurrentUser = CurrentUser
			.ShowDialog()
			
			LoadMeasurements()
			UpdateMeasurementList()
		End With
		
	End Sub
	
	''' <summary>
	''' End stops the process at once, so no FormClosing or FormClosed events run.
	''' </summary>
	Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		End
	End Sub
	
	Private Sub mnuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUser.Click
		btnUser_Click(sender, e)
	End Sub
	
	''' <summary>
	''' No reload follows the backup dialog.
	''' </summary>
	Private Sub mnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackup.Click
		Dim F As New frmBackup
		F.ShowDialog(Me)
		
	End Sub
	
	''' <summary>
	''' The info reports are shown as loaded by key, with no values filled in.
	''' </summary>
	Private Sub mnuInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo1.Click
		
		Dim Report As String
		
		Report = GetReportContent("info1")
		ViewReport(Report)
		
	End Sub
	
	Private Sub mnuInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo2.Click
		
		Dim Report As String
		
		Report = GetReportContent("info2")
		ViewReport(Report)
		
	End Sub
	
	Private Sub mnuInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo3.Click
		
		Dim Report As String
		
		Report = GetReportContent("InfoFood")
		ViewReport(Report)
		
	End Sub
	
	Private Sub mnuUnreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnreg.Click
		
		' Only on Yes are both stored values cleared through clsService and the program ended; No
		' leaves everything unchanged.
		If MsgBox("?לא יהיה ניתן להשתמש בתוכנה ללא פרטי הרשמה ומספר סידורי, האם להמשיך", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
			clsService.SetPresetCodeWord("")
			clsService.SetProtectCode("")
			End
		End If
		
	End Sub
	
	Private Sub mnuHowto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHowto.Click
		ExecuteFile("Reports\help.html")
	End Sub
	
	Private Sub mnuSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSupport.Click
		Help.ShowHelp(Me, "http://www.support.example/Heb/index.asp?Frame=SUPPORT.HTM")
	End Sub
	
	Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
		
		MsgBox("גירסא : " & Application.ProductVersion & ControlChars.NewLine & GetAppType() & " :סוג התקנה")
		
	End Sub
	
	''' <summary>
	''' GetLastMeasurement is read without a Nothing check, so the empty-list guard must come first.
	''' </summary>
	Private Sub btnActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivities.Click
		
		If lstvwMeasurements.Items.Count = 0 Then
			MsgBox("יש להזין תחילה מדידה")
		Else
			Dim Ad As New AddMeasurement
			Ad.StartPosition = FormStartPosition.CenterScreen
			Ad.CurrentUser = CurrentUser
			Ad.OldBodyFat = GetLastMeasurement.BodyFat
			Ad.OldManuBMR = GetLastMeasurement.ManuBMR
			Ad.AddType = 3 'Activity
			
			' The lists are reloaded only when the dialog returns OK.
			If Ad.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				LoadMeasurements()
				UpdateMeasurementList()
			End If
			
			radShow3.Select()
		End If
		
	End Sub
	
	''' <summary>
	''' Unlike the activity button, this works with no earlier measurement: the old body fat and BMR
	''' are passed only when GetLastMeasurement is not Nothing.
	''' </summary>
	Private Sub btnAddMeasurement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMeasurement.Click
		
		Dim Ad As New AddMeasurement
		Ad.StartPosition = FormStartPosition.CenterScreen
		Ad.CurrentUser = CurrentUser
		If Not GetLastMeasurement Is Nothing Then
			Ad.OldBodyFat = GetLastMeasurement.BodyFat
			Ad.OldManuBMR = GetLastMeasurement.ManuBMR
		End If
		Ad.MenuCal = GetCalFood()
		Ad.CalAct = GetCalAct()
		Ad.AddType = 0 'New measurement
		
		' The menus and weeks the dialog keeps are listed even when the measurement is cancelled.
		Ad.ShowDialog()
		' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
		' before the lists are reloaded.
		Ad.Dispose()
		LoadMeasurements()
		UpdateMeasurementList()
		
	End Sub
	
	''' <summary>
	''' Only a right click starts deletion. The checks run in order: no measurements, nothing
	''' selected, more than one selected, then two separate confirmations. DeleteAllMyInfo runs only
	''' after both answers are Yes.
	''' </summary>
	Private Sub lstvwMeasurements_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstvwMeasurements.MouseDown
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			If MeasurementCOL.Count = 0 Then
				MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.NoMeasurementExists"))
			ElseIf GetSelectedMeasurement Is Nothing Then
				MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.NoMeasurementSelected"))
			ElseIf lstvwMeasurements.SelectedItems.Count <> 1 Then 
				MsgBox("יש לבחור מדידה אחת בלבד למחיקה")
			ElseIf MsgBox("?האם למחוק את המדידה המסומנת", MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then 
				MsgBox(GetSystemMessage("Action.Abort"))
			ElseIf MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.ConfirmAgain"), MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then 
				MsgBox(GetSystemMessage("Action.Abort"), MsgBoxStyle.Information, Nothing)
			Else
				GetSelectedMeasurement.DeleteAllMyInfo()
				MsgBox(GetSystemMessage("MeasurementsManagement.DeleteMeasurement.OK"), MsgBoxStyle.Information, Nothing)
				LoadMeasurements()
				UpdateMeasurementList()
			End If
		End If
	End Sub
	
	Private Sub btnDeleteMeasurement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMeasurement.Click
		' The delete button reuses the right-click path with a made-up right-button event (one
		' click, position 0,0, no wheel delta).
		lstvwMeasurements_MouseDown(sender, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
	End Sub
	
	Private Sub btnViewAkuma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Age is read from the user of the first measurement; exactly 18 does not trigger the
		' message.
		If MeasurementCOL.Count = 0 Then
			MsgBox("לא קיימות מדידות")
		ElseIf MeasurementCOL.Item(0).GetUser.Age > 18 Then 
			MsgBox("דו""ח זה מיועד לילדים עד גיל 18")
		Else
		End If
	End Sub
	
	Private Sub DrawGrowth(ByVal MeasurementCOL As clsMeasurementCOL, ByVal GraphName As String)
		
		' The background image name joins the graph name and the gender as an integer, e.g.
		' WEIGHT-HEIGHT-1.bmp when Gender converts to 1.
		BMP_Load(GraphName & "-" & CInt(MeasurementCOL.Item(0).GetUser.Gender) & ".bmp")
		
		For Each Measurement As clsMeasurement In MeasurementCOL
			
			' Only measurements with an empty Hidden are plotted; food menu records saved by this
			' form have Hidden set to FoodMenu and are skipped.
			If Measurement.Hidden = "" Then
				Dim B0, H0, BD, HD As Double
				
				Dim U, H, W, BMI As Double
				
				' U is the age in years on the measurement date: months from birth to today over
				' 12, minus months from the measurement to today over 12. Born 120 months ago and
				' measured 24 months ago gives 10 − 2 = 8.
				U = DateDiff(DateInterval.Month, Measurement.GetUser.BirthDate, Today) / 12 - _
		  DateDiff(DateInterval.Month, Measurement.AddDate, Today) / 12
				H = Measurement.Height
				W = Measurement.Weight
				BMI = Measurement.BMI
				
				Select Case GraphName
					Case "BMI-AGE"
						' x = 49 + (89/3)(U − 2) and y = 747 − (83/3)(BMI − 10), with BMI rounded
						' to one decimal; U = 5 and BMI = 16 give x = 138, y = 581.
						B0 = 49 : H0 = 0
						BD = (89 / 3) * (U - 2)
						
						HD = 747 - (83 / 3) * (Math.Round(BMI, 1) - 10)
						
						BMP_SetDot(B0 + BD, H0 + HD, Font, Brushes.Navy)
					Case "WEIGHT-HEIGHT"
						B0 = 94 : H0 = 10
						' x = 94 + 11.35(H − 80) and y = 10 + 686 − (686/29)(W − 7); H = 100 and W
						' = 16 give x ≈ 321, y ≈ 483.1.
						BD = 11.35 * (H - 80)
						HD = 686 - (686 / 29) * (W - 7)
						
						BMP_SetDot(B0 + BD, H0 + HD, Font, Brushes.Navy)
					Case "WNH-AGE" 'high and then weight 
						
						' Two dots share one x = 76 + (80/3)(U − 2): height at y = 53 + 551 −
						' (551/110)(H − 80), weight at y = 313 + 450 − 5(W − 13). U = 6, H = 110
						' and W = 20 give x ≈ 182.7, height y ≈ 453.7 and weight y = 728.
						B0 = 76 : H0 = 53
						BD = (80 / 3) * (U - 2)
						HD = 551 - (551 / 110) * (H - 80)
						BMP_SetDot(B0 + BD, H0 + HD, Font, Brushes.Navy)
						
						H0 = 313 : HD = 450 - 5 * (W - 13)
						BMP_SetDot(B0 + BD, H0 + HD, Font, Brushes.Navy)
						
					Case Else
						' Exit Sub leaves the whole method, so BMP_Save is skipped for an unknown
						' graph name.
						Exit Sub
				End Select
				
				
			End If
		Next
		BMP_Save()
		
	End Sub
	
	Private Sub mnuG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuG2.Click
		If MeasurementCOL.Count = 0 Then MsgBox("לא קיימות מדידות") : Exit Sub
		' The report is filled from the first measurement, and only the WEIGHT-HEIGHT graph is
		' drawn, before the report is shown.
		Dim Report As Object = GetReportContent("Growth")
		Report = ReplaceReportValues(Report, MeasurementCOL(0), "")
		DrawGrowth(MeasurementCOL, "WEIGHT-HEIGHT")
		ViewReport(Report)
	End Sub
	
	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		mnuSupport_Click(sender, e)
	End Sub
	
	Private Sub lstActivities_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub
	
	''' <summary>
	''' All five buttons share this handler. Every button is reset to maroon and white and the
	''' clicked one is highlighted, then all lists and both menu items are hidden and only the
	''' chosen list is shown. mnuUpdate and mnuPrint come back only for index 1, since their
	''' handlers act on lstvFoodMenus.
	''' </summary>
	Private Sub radShow1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radShow1.Click, radShow2.Click, radShow3.Click, radShow4.Click, radShow5.Click
		Dim To_Show, I As Integer
		Dim Sender_Index As Integer = GetIndexOf(sender, radShow)
		
		To_Show = Sender_Index
		
		' The loop expects radShow to hold five buttons, indexes 0 to 4.
		For I = 0 To 4
			radShow(I).BackColor = System.Drawing.Color.Maroon
			radShow(I).ForeColor = System.Drawing.Color.White
		Next
		
		radShow(Sender_Index).BackColor = System.Drawing.Color.Transparent
		radShow(Sender_Index).ForeColor = System.Drawing.Color.Black
		
		lstvMedical.Visible = False
		lstvFoodMenus.Visible = False
		lstvFitness.Visible = False
		lstvQuestionnaire.Visible = False
		lstvExercise.Visible = False
		
		mnuUpdate.Visible = False
		mnuPrint.Visible = False
		
		Select Case To_Show
			Case 0 'Show Medical
				lstvMedical.Visible = True
			Case 1 'Show FoodMenus
				lstvFoodMenus.Visible = True
				mnuUpdate.Visible = True
				mnuPrint.Visible = True
			Case 2 'Show Exercise
				lstvExercise.Visible = True
			Case 3 'Show Fitness
				lstvFitness.Visible = True
			Case 4
				lstvQuestionnaire.Visible = True
		End Select
	End Sub
	
	''' <summary>
	''' The panel follows the checked button. The designer checks radShow1 before MakeArrays has run.
	''' </summary>
	Private Sub radShow1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radShow1.CheckedChanged, radShow5.CheckedChanged
		' Only radShow1 and radShow5 are wired here; the other three reach the panel through their
		' Click events.
		If CType(sender, RadioButton).Checked AndAlso radShow(0) IsNot Nothing Then radShow1_Click(sender, e)
	End Sub
	
	Private Sub lstvQuestionnaire_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvQuestionnaire.DoubleClick
		If GetSelected(lstvQuestionnaire) Is Nothing Then Exit Sub
		
		' The form is disposed and the lists rebuilt whatever the questionnaire dialog returns.
		Dim F As New frmQuestionnaire(CurrentUser, GetSelected(lstvQuestionnaire))
		F.ShowDialog(Me)
		F.Dispose()
		LoadMeasurements()
		UpdateMeasurementList()
	End Sub
	
	Private Sub lstvQuestionnaire_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvQuestionnaire.SelectedIndexChanged
	End Sub
	
	''' <summary>
	''' Opens the selected medical measurement read-only: Locked is set, Save is hidden, Cancel is
	''' relabelled, and nothing is reloaded afterwards. Numeric fields go through Zero2Null; text
	''' fields are copied directly.
	''' </summary>
	Private Sub lstvMedical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvMedical.DoubleClick
		If GetSelectedMedical Is Nothing Then Exit Sub
		If GetSelectedMedicals.Count <> 1 Then Exit Sub
		
		Dim M As clsMeasurement = GetSelectedMedical
		
		With New AddMeasurement
			
			.CurrentUser = CurrentUser
			.Locked = True
			.AddType = 2
			
			.txtResponseTime.Text = Zero2Null(M.ResponseTime)
			.txtCO.Text = Zero2Null(M.Co)
			' The stored units must be a valid index of the combo box, or setting SelectedIndex
			' throws ArgumentOutOfRangeException.
			.cmbCoUnits.SelectedIndex = CInt(M.CoUnits)
			' DropDown style lets Text take a value that is not among the list items, which a
			' DropDownList box would not show.
			.cmbEcgRate.DropDownStyle = ComboBoxStyle.DropDown : .cmbEcgRate.Text = M.EcgRate
			.cmbEcgAxe.Text = M.EcgAxe
			.cmbEcgShape.DropDownStyle = ComboBoxStyle.DropDown : .cmbEcgShape.Text = M.EcgShape
			.txtCustomData1.Text = M.CustomData1
			.txtCustomData2.Text = M.CustomData2
			.txtCustomData3.Text = M.CustomData3
			
			.txtSystolicPressure.Text = Zero2Null(M.SystolicPressure)
			.txtDiastolicPressure.Text = Zero2Null(M.DiastolicPressure)
			.txtPulse.Text = Zero2Null(M.Pulse)
			.txtTrig.Text = Zero2Null(M.Trig)
			
			.txtB12.Text = Zero2Null(M.B12)
			.txtFolicAcid.Text = Zero2Null(M.FolicAcid)
			.txtFerritin.Text = Zero2Null(M.Ferritin)
			.txtVitaminD.Text = Zero2Null(M.VitaminD)
			
			.txtSitUps.Text = Zero2Null(M.SitUps)
			.txtHandGrip.Text = Zero2Null(M.HandGrip)
			.txtPushups.Text = Zero2Null(M.Pushups)
			.txtLungCapacity.Text = Zero2Null(M.LungCapacity)
			.txtElasticityRange.Text = Zero2Null(M.ElasticityRange)
			
			'<General>
			.txtCustomData4.Text = M.CustomData4
			.txtCustomData5.Text = M.CustomData5
			.txtCustomData6.Text = M.CustomData6
			.txtCustomData7.Text = M.CustomData7
			' The integer maps onto CheckState: 0 is Unchecked, 1 Checked, 2 Indeterminate.
			.chkHistory.CheckState = CInt(M.History)
			.chkSmoker.CheckState = CInt(M.Smoker)
			.txtGlucose.Text = Zero2Null(M.Glucose)
			.cmbGlucoseUnits.SelectedIndex = CInt(M.GlucoseUnits)
			.txtCholesterolTotal.Text = Zero2Null(M.CholesterolTotal)
			.txtCholesterolHDL.Text = Zero2Null(M.CholesterolHDL)
			.txtCholesterolLDL.Text = Zero2Null(M.CholesterolLDL)
			
			.txtHbA1c.Text = Zero2Null(M.HbA1c)
			.cmbHbA1cUnits.SelectedIndex = CInt(M.HbA1cUnits)
			
			.txtOxigen.Text = Zero2Null(M.Oxigen)
			
			Text2List(.lstDrugs, M.Drugs)
			Text2List(.lstFoodAdditive, M.FoodAdditive)
			.txtMoreDetails.Text = M.MoreDetails
			
			.txtAerobicVo2Max.Text = M.AerobicVo2Max
			.txtAerobicTargetPulse.Text = M.AerobicTargetPulse
			.txtAerobicRank.Text = M.AerobicRank
			
			.btnSave.Visible = False
			
			.btnCancel.Text = "סגור"
			
			'</General>
			
			.ShowDialog()
			
		End With
		
	End Sub
	
	''' <summary>
	''' Also handles mnuUpdate. The recommended intake is CIntake plus CalcOptimalK when the weight
	''' is below the optimal weight, minus it when above, and unchanged when equal; CIntake 2000 and
	''' K 500 under optimal weight give 2500.
	''' </summary>
	Private Sub lstvFoodMenus_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvFoodMenus.DoubleClick, mnuUpdate.Click
		
		If GetSelectedFood Is Nothing Then Exit Sub
		If GetSelectedFoods.Count <> 1 Then Exit Sub
		
		' The two early exits above return before the wait cursor is set; it is restored after the
		' dialog.
		Cursor = Cursors.WaitCursor
		
		Dim M As clsMeasurement = GetSelectedFood
		
		Dim Frm As New frmFoodBuild
		With Frm
			.txtDays = (GetSelectedFood.FoodMenu)
			.txtRecommendations.Text = GetSelectedFood.Summary
			If Not GetLastMeasurement Is Nothing Then
				.txtCalInt.Text = FormatNumber(GetLastMeasurement.CIntake, 0)
				Dim Temp As Double = GetLastMeasurement.CIntake
				If GetLastMeasurement.Weight < GetLastMeasurement.CalcOptimalWeight Then
					Temp = GetLastMeasurement.CIntake + GetLastMeasurement.CalcOptimalK
				End If
				If GetLastMeasurement.Weight > GetLastMeasurement.CalcOptimalWeight Then
					Temp = GetLastMeasurement.CIntake - GetLastMeasurement.CalcOptimalK
				End If
				.txtRecommend.Text = FormatNumber(Temp, 0)
			End If
			.CurrentUser = CurrentUser
			' The marker checked here is the one written below when mnuAnamnesis is checked, so
			' the setting carries over between edits.
			If InStr(GetSelectedFood.Recommendation, "(א)") <> 0 Then
				.mnuAnamnesis.Checked = True
				.lstBoxMedical.Visible = False
			End If
			.ShowDialog()
			
			If .DialogResult = System.Windows.Forms.DialogResult.OK Then
				
				' Comparing short date strings compares dates only. A menu from an earlier day is
				' kept and a new menu record is created; today's menu is changed in place.
				If GetSelectedFood.AddDate.ToShortDateString <> Today.ToShortDateString Then
					Dim NewM As New clsMeasurement(DBConnectUser, DBConnectStat)
					With NewM
						.UserID = CurrentUser.UserID
						.AddDate = Now
						' Insert runs with only UserID and AddDate set; the menu, Hidden flag,
						' recommendation and summary are assigned afterwards.
						.Insert()
						.FoodMenu = Frm.txtDays
						.Hidden = "FoodMenu"
						.Recommendation = ""
						If Frm.mnuAnamnesis.Checked Then .Recommendation = "(א)"
						' The imported suffix is added only to new records, never when today's
						' menu is updated.
						If Frm.Imported Then .Recommendation &= " מקובץ"
						.Summary = Frm.txtRecommendations.Text
					End With
					
					' The new record is also added to the user's collection in memory, before the
					' lists are rebuilt.
					CurrentUser.GetMeasurements().Add(NewM)
				Else
					With GetSelectedFood
						.FoodMenu = Frm.txtDays
						.Recommendation = ""
						If Frm.mnuAnamnesis.Checked Then .Recommendation = "(א)"
						.Summary = Frm.txtRecommendations.Text
					End With
				End If
				
				LoadMeasurements()
				UpdateMeasurementList()
			End If
			
		End With
		Cursor = Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Values 4, 3, 2 and 0 map to 40, 25, 15 and 5. Any other value, 1 included, reaches End
	''' Function and returns 0.
	''' </summary>
	Function ExerciseDuration_ValueToCalcValue(ByVal Value As Integer) As Single
		Select Case Value
			Case 4
				Return 40
			Case 3
				Return 25
			Case 2
				Return 15
			Case 0
				Return 5
		End Select
	End Function
	
End Class
