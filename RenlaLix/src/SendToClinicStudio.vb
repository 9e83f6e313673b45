' Copies locally stored patients into a remote clinic service through a ClinicStudioClient.
' ConnectButton_Click must run first: it builds the client from a GUID key and fills the clinic
' dropdown. SendButton_Click then reads the selected clinic and prepares food data through a
' FoodManager. For each user not already on the server, ProcessPatient creates the patient and
' then sends contact details, blood tests, and visits with their eating sheets. Every step writes
' to an on-screen log through LogAction, which pumps the message loop so the form stays responsive
' during the long synchronous run.
Imports Dordania.Application.DB.Interface

Public Class SendToClinicStudio

    ''' <summary>
    ''' Assigned only by ConnectButton_Click, so every sending method depends on a successful
    ''' connect first; it stays assigned even if fetching clinics then fails.
    ''' </summary>
    Private _clinicStudio As ClinicStudioClient
    ''' <summary>
    ''' Local user collection given at construction; it is the full set of candidates for sending.
    ''' </summary>
    Private ReadOnly _users As clsUserCOL

    Public Sub New(userCOL As clsUserCOL)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _users = userCOL

    End Sub

    Private Sub ConnectButton_Click(sender As Object, e As EventArgs) Handles ConnectButton.Click

        ' Returns an empty string when the dialog is cancelled, which the next check treats as "do
        ' nothing".
        Dim authorizationKey = InputBox("נא הדבק מפתח התחברות")
        If String.IsNullOrEmpty(authorizationKey) Then Exit Sub

        Dim clipboard = authorizationKey
        Dim isValid As Boolean
        Dim String_Guid = New Guid
        ' The key is accepted only if it parses as a GUID; the parsed value itself is not used,
        ' and the client receives the original string.
        isValid = Guid.TryParse(clipboard, String_Guid)

        If Not isValid Then
            MsgBox("מפתח התחברות לא תקין", vbExclamation)
            Exit Sub
        End If
        _clinicStudio = New ClinicStudioClient(authorizationKey)

        Try

            ' Any failure here lands in the catch below, leaving the status label, the dropdown
            ' and the connect button unchanged.
            Dim clinics = _clinicStudio.GetMyClinics()
            GroupBox1.Show()
            StatusLabel.BackColor = Color.LightGreen
            StatusLabel.Text = "מחובר"
            ConnectButton.Enabled = False
            ' DataSource is bound first, then display and value members, so SelectedValue returns
            ' a clinic Id that SendButton_Click converts with CInt.
            ClinicDropdown.DataSource = clinics.Clinics
            ClinicDropdown.DisplayMember = "DisplayName"
            ClinicDropdown.ValueMember = "Id"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SendButton_Click(sender As Object, e As EventArgs) Handles SendButton.Click

        ' Both controls stay disabled for the rest of the run so the clinic cannot change
        ' mid-send.
        SendButton.Enabled = False
        ClinicDropdown.Enabled = False

        Try

            Dim clinicId = CInt(ClinicDropdown.SelectedValue)
            LogAction("מוריד קבצים נחוצים")
            Dim foodManager As New FoodManager(_clinicStudio, clinicId)
            ' Resources are loaded before sending missing food items, and the same manager is
            ' reused for every patient's eating sheets.
            foodManager.LoadResources()
            LogAction("שולח פריטי מזון שנוצרו ידנית")
            Try
                foodManager.SendMissingClinicFoodItems()
            Catch ex As Exception
                LogAction($"    שגיאה במהלך שליחה: {ex.Message}")
                ' Answering No throws, which skips the remaining steps and ends in the outer catch
                ' as a critical error.
                Dim choice = MsgBox($"Error: {ex.Message}" & vbNewLine & "Continue?", vbYesNo)
                If choice = vbNo Then Throw New Exception("בוטל ע""י המשתמש")
            End Try
            LogAction("מושך מטופלים קיימים מקליניק-סטודיו")
            ' Patients are fetched once before the loop, so patients created during this run are
            ' not in this list.
            Dim getPatientsResponse = _clinicStudio.GetPatients(clinicId)
            ProgressBar.Maximum = _users.Count
            ProgressBar.Value = 0
            ' Users are processed newest AddDate first. The bar advances for skipped users too, so
            ' it reaches Maximum after the last user.
            For Each user As clsUser In _users.Cast(Of clsUser).OrderByDescending(Function(u) u.AddDate)
                ProgressBar.Value += 1
                Application.DoEvents()
                LogAction($"מתחיל שליחה עבור מטופל: {user.FirstName} {user.LastName}")
                ' A user counts as existing when a server patient's PatientNumber equals the
                ' user's IDNumber; a null Patients list means nothing is skipped.
                If getPatientsResponse.Patients IsNot Nothing AndAlso getPatientsResponse.Patients.Exists(Function(patient) patient.Patient.PatientNumber = user.IDNumber) Then
                    LogAction("   מטופל כבר קיים, מדלג.")
                    Continue For
                End If

                ' Errors for one patient are handled inside ProcessPatient; only a user's No
                ' answer escapes and stops the loop.
                ProcessPatient(clinicId, user, foodManager)

            Next

            LogAction("שליחת הנתונים הסתיימה")
        Catch ex As Exception
            LogAction($"שגיאה קריטית: {ex.Message}")
        End Try

    End Sub

    ''' <summary>
    ''' Maps a zero-based index to a day name: 0 gives the first case, 6 the seventh. Any other
    ''' value returns Nothing, so the sheet name built from it is just the prefix.
    ''' </summary>
    Private Function GetDayName(dayIndex As Integer) As String

        Select Case dayIndex + 1

            Case 1
                Return "ראשון"

            Case 2
                Return "שני"

            Case 3
                Return "שלישי"

            Case 4
                Return "רביעי"

            Case 5
                Return "חמישי"

            Case 6
                Return "שישי"

            Case 7
                Return "שבת"

        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the steps in a fixed order, because each later step needs the patientId returned by
    ''' creation. A failure at any step skips the rest for this patient. Yes continues with the next
    ''' user; No throws out to SendButton_Click.
    ''' </summary>
    Private Sub ProcessPatient(clinicId As Integer, user As clsUser, foodManager As FoodManager)
        Try
            LogAction("    יוצר מטופל חדש")
            Dim createPatientResponse = CreatePatient(clinicId, user)
            Dim patientId = createPatientResponse.PatientDetails.Id
            LogAction("    מעדכן פרטי קשר")
            EditPatientContactDetails(clinicId, patientId, user)
            LogAction("    יוצר בדיקות דם...")
            CreateBloodTests(clinicId, patientId, user)
            LogAction("    יוצר ביקורים...")
            CreateVisits(clinicId, patientId, user, foodManager)

        Catch ex As Exception
            LogAction($"    שגיאה במהלך שליחה: {ex.Message}")
            Dim choice = MsgBox($"Error: {ex.Message}" & vbNewLine & "Continue?", vbYesNo)
            If choice = vbNo Then Throw New Exception("בוטל ע""י המשתמש")
        End Try
    End Sub

    Private Function CreatePatient(clinicId As Integer, user As clsUser) As PatientDetailsResponse

        Dim request As New CreatePatientRequest
        request.ClinicId = clinicId
        request.FirstName = user.FirstName
        request.LastName = user.LastName
        ' Any gender other than Male is sent as Female.
        request.GenderKey = IIf(user.Gender = Global.Dordania.Global.Types.enmGender.Male, CreatePatientRequest.EGender.Male, CreatePatientRequest.EGender.Female)
        request.DateOfBirth = user.BirthDate
        request.PatientNumber = user.IDNumber

        Dim response = _clinicStudio.CreatePatient(request)
        Return response

    End Function

    Private Function EditPatientContactDetails(clinicId As Integer, patientId As Integer, user As clsUser) As PatientDetailsResponse

        Dim request As New EditPatientContactDetailsRequest()
        request.ClinicId = clinicId
        request.PatientId = patientId
        request.PrimaryPhoneNumber = user.Phone
        request.EmailAddress = user.Email

        Dim response = _clinicStudio.EditPatientContactDetails(request)
        Return response

    End Function

    Private Sub CreateVisits(clinicId As Integer, patientId As Integer, user As clsUser, foodManager As FoodManager)

        ' Measurements with an empty Hidden value are visits; other Hidden values mark blood tests
        ' ("Medical") or food menus ("FoodMenu"). Visits are created oldest first.
        For Each measurement In user.GetMeasurements.Cast(Of clsMeasurement).Where(Function(m) m.Hidden = "").OrderBy(Function(m) m.AddDate)
            LogAction($"      יוצר ביקור {measurement.AddDate}")
            ' A visit is created empty and filled afterwards, using the VisitId returned here.
            Dim visitResponse = _clinicStudio.CreateVisit(New CreateVisitRequest() With {.ClinicId = clinicId, .PatientId = patientId})
            Dim visitId = visitResponse.VisitId

            _clinicStudio.EditVisitDetails(New EditVisitDetailsRequest() With {
                                           .ClinicId = clinicId,
                                           .VisitId = visitId,
                                           .VisitDate = measurement.AddDate.Date,
                                           .VisitTime = measurement.AddDate.TimeOfDay,
                                           .VisitTitle = $"{measurement.AddDate:dd/MM/yyyy}"
                                   })

            ' Text fields that are blank are skipped inside SendTextField.
            SendTextField(clinicId, visitId, "OpeningComments", measurement.Comments)
            SendTextField(clinicId, visitId, "PatientGuidelines", measurement.Recommendation)
            SendTextField(clinicId, visitId, "ClosingComments", measurement.Summary)
            SendFigureField(clinicId, visitId, "Abdomen", measurement.ScopeAbdomen)
            SendFigureField(clinicId, visitId, "Thigh", measurement.ScopeThighs)
            SendFigureField(clinicId, visitId, "ArmFlexed", measurement.ScopeArmRested)
            SendFigureField(clinicId, visitId, "Hip", measurement.ScopeButtox)
            SendFigureField(clinicId, visitId, "Height", measurement.Height)
            SendFigureField(clinicId, visitId, "Weight", measurement.Weight)
            ' E1 and E2 pass skipIfZero False, so a zero is still sent; every other figure above
            ' and below is omitted when zero.
            SendFigureField(clinicId, visitId, "NeatFactor", measurement.E1, False)
            SendFigureField(clinicId, visitId, "TeaFactor", measurement.E2, False)

            ' A zero manual BMR means none was entered, so the server is told to compute it from
            ' its BmrByMcardle source instead of receiving a value.
            If measurement.ManuBMR = 0 Then
                SendFigureSource(clinicId, visitId, "Bmr", "BmrByMcardle")
            Else
                SendFigureField(clinicId, visitId, "Bmr", measurement.ManuBMR)
            End If

            SendFigureField(clinicId, visitId, "Tbwp", measurement.ManuWater)
            SendFigureField(clinicId, visitId, "Bfp", measurement.BodyFat)
            SendFigureField(clinicId, visitId, "TargetBfp", measurement.ManuFat)
            SendFigureField(clinicId, visitId, "TargetWeight", measurement.ManuWeight)
            SendFigureField(clinicId, visitId, "TargetCalIntake", measurement.ManuFoodCal)

            LogAction($"      יוצר גיליונות אכילה {measurement.AddDate}")
            ' Menus recorded on the same calendar day as this visit are split into anamnesis (sent
            ' as non-plan) and plan sheets.
            Dim anamnesisFoodMenus = GetRelevantFoodMenus(user, measurement, True)
            Dim planFoodMenus = GetRelevantFoodMenus(user, measurement, False)
            SendFoodMenus(anamnesisFoodMenus, clinicId, patientId, visitId, False, foodManager)
            SendFoodMenus(planFoodMenus, clinicId, patientId, visitId, True, foodManager)

        Next

    End Sub

    ''' <summary>
    ''' Within one menu, days with the same calorie sum produce only one sheet. For example, days
    ''' summing to 1800, 1800 and 2000 create two sheets. The set resets for each menu, so equal
    ''' sums in different menus still get separate sheets.
    ''' </summary>
    Private Sub SendFoodMenus(foodMenus As List(Of FoodMenu), clinicId As Integer, patientId As Integer, visitId As Integer, isPlan As Boolean, foodManager As FoodManager)
        For Each foodMenu In foodMenus
            Dim allSheets As New List(Of Integer)
            For Each day In foodMenu.Days
                Dim currentSheet = day.GetCaloriesSum
                If allSheets.Contains(currentSheet) Then Continue For
                allSheets.Add(currentSheet)
                Dim dayName = "תפריט יום " & GetDayName(day.DayIndex)
                Dim foodSheetManager = foodManager.CreateSheet(patientId, visitId, isPlan, dayName)
                foodSheetManager.SendEatingSheetItems(day.Meals)
            Next
        Next
        ' Called once per visit and kind, even when foodMenus is empty.
        foodManager.UpdateVisitSheetsFigures(visitId, isPlan)
    End Sub

    Private Function GetRelevantFoodMenus(user As clsUser, relevantMeasurement As clsMeasurement, isAnamnesis As Boolean) As List(Of FoodMenu)

        ' Keeps "FoodMenu" entries from the same date as the visit. A menu is anamnesis when its
        ' Recommendation equals the marker "(א)", and plan otherwise; comparing that result with
        ' isAnamnesis picks one group. Each entry's FoodMenu data is wrapped in a new FoodMenu.
        Return user.GetMeasurements.Cast(Of clsMeasurement).Where(Function(measurement) measurement.Hidden = "FoodMenu").ToList.Where(Function(foodMenu) foodMenu.AddDate.Date = relevantMeasurement.AddDate.Date And foodMenu.Recommendation = "(א)" = isAnamnesis).Select(Function(foodMenu) New FoodMenu(foodMenu.FoodMenu)).ToList()

    End Function

    Private Sub SendTextField(clinicId As Integer, visitId As Integer, fieldKey As String, fieldValue As String)
        ' Null, empty or whitespace-only values produce no request at all.
        If String.IsNullOrWhiteSpace(fieldValue) Then Exit Sub
        Dim request As New EditTextFieldRequest() With {
            .ClinicId = clinicId,
            .VisitId = visitId,
            .TextFieldKey = fieldKey,
            .TextFieldValue = fieldValue
            }
        _clinicStudio.EditTextField(request)
    End Sub

    Private Sub SendFigureField(clinicId As Integer, visitId As Integer, fieldKey As String, fieldValue As Decimal, Optional skipIfZero As Boolean = True)
        ' With the default skipIfZero, a zero is treated as "not entered" and nothing is sent.
        If fieldValue = 0 And skipIfZero Then Exit Sub
        Dim request As New EditFigureValueRequest() With {
            .ClinicId = clinicId,
            .VisitId = visitId,
            .FigureFieldKey = fieldKey,
            .FigureFieldValue = fieldValue
            }
        _clinicStudio.EditFigureValue(request)
    End Sub

    ''' <summary>
    ''' Sets where the server takes a figure from (a named source) instead of a literal value.
    ''' </summary>
    Private Sub SendFigureSource(clinicId As Integer, visitId As Integer, fieldKey As String, figureSource As String)

        Dim request As New EditFigureSourceRequest() With {
            .ClinicId = clinicId,
            .VisitId = visitId,
            .FigureFieldKey = fieldKey,
            .SourceKey = figureSource
            }
        _clinicStudio.EditFigureSource(request)
    End Sub

    Private Sub CreateBloodTests(clinicId As Integer, patientId As Integer, user As clsUser)

        ' Each "Medical" measurement becomes one external blood-test measurement dated by its
        ' AddDate.
        For Each measurement In user.GetMeasurements.Cast(Of clsMeasurement).Where(Function(m) m.Hidden = "Medical")
            LogAction($"      יוצר בדיקת דם {measurement.AddDate}")
            Dim request As New AddOrEditExternalMeasurementRequest()
            request.MeasurementTypeKey = AddOrEditExternalMeasurementRequest.EMeasurementType.BloodTest
            request.ClinicId = clinicId
            request.PatientId = patientId
            request.MeasurementDate = measurement.AddDate
            ' The list is created before being filled, so a request with every figure zero is
            ' still sent, with an empty list.
            request.FigureValues = New List(Of AddOrEditExternalMeasurementRequest.FigureKeyValueUnitObj)()

            Dim figureValues = request.FigureValues

            ' A units flag of 0 sends the HbA1c value under the hemoglobin key in g/dL; any other
            ' value sends it as A1c in percent.
            If measurement.HbA1cUnits = 0 Then
                AddFigureValueUnit(figureValues, "BloodHemoglobin", measurement.HbA1c, "GramDl")
            Else
                AddFigureValueUnit(figureValues, "BloodA1c", measurement.HbA1c, "Percent")
            End If

            AddFigureValueUnit(figureValues, "BloodFerritin", measurement.Ferritin, "NgMl")
            AddFigureValueUnit(figureValues, "BloodFolicAcid", measurement.FolicAcid, "NmolLiter")

            ' The glucose key stays the same, and only the unit changes with the flag: 0 means
            ' mmol/L, any other value means mg/dL.
            If measurement.GlucoseUnits = 0 Then
                AddFigureValueUnit(figureValues, "BloodGlucose", measurement.Glucose, "MmolLiter")
            Else
                AddFigureValueUnit(figureValues, "BloodGlucose", measurement.Glucose, "MgDl")
            End If

            AddFigureValueUnit(figureValues, "BloodHdlCholesterol", measurement.CholesterolHDL, "MgDl")
            AddFigureValueUnit(figureValues, "BloodLdlCholesterol", measurement.CholesterolLDL, "MgDl")
            AddFigureValueUnit(figureValues, "BloodTotalCholesterol", measurement.CholesterolTotal, "MgDl")
            AddFigureValueUnit(figureValues, "BloodTriglycerides", measurement.Trig, "MgDl")
            AddFigureValueUnit(figureValues, "BloodVitaminB12", measurement.B12, "PmolLiter")
            AddFigureValueUnit(figureValues, "BloodVitaminD", measurement.VitaminD, "NmolLiter")

            _clinicStudio.AddOrEditExternalMeasurement(request)

        Next

    End Sub

    Private Sub AddFigureValueUnit(list As List(Of AddOrEditExternalMeasurementRequest.FigureKeyValueUnitObj), figureKey As String, figureValue As Decimal, unitKey As String)

        ' Zero is treated as "not measured" and left out of the list.
        If figureValue = 0 Then Exit Sub

        Dim figureValueObj As New AddOrEditExternalMeasurementRequest.FigureKeyValueUnitObj()
        figureValueObj.FigureKey = figureKey
        figureValueObj.FigureValue = figureValue
        figureValueObj.UnitKey = unitKey

        list.Add(figureValueObj)

    End Sub

    Private Sub LogAction(action As String)

        ' Each entry is prefixed with the current time as HH:mm:ss.
        ActionsLog.AppendText($"{Date.Now:HH:mm:ss} {action}" & Environment.NewLine)
        ' Moving the caret to the end keeps the newest entry in view.
        ActionsLog.SelectionStart = ActionsLog.Text.Length
        ' Lets the form repaint the log and progress bar, since sending runs synchronously on the
        ' UI thread.
        Application.DoEvents()

    End Sub

End Class
