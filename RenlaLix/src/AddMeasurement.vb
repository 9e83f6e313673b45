Imports Dordania.Application.DB.Interface
Imports Dordania.Global.Types
Imports Dordania.Application.Protect
Imports System.Math

Partial Public Class AddMeasurement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public fields with no property wrapper. Any code holding the form can overwrite them at any
    ''' time, and nothing checks the value on assignment.
    ''' </summary>
    Public CurrentUser As clsUser
    Public Measurement As clsMeasurement
    ''' <summary>
    ''' Defaults to False when no caller sets it.
    ''' </summary>
    Public Locked As Boolean
    ''' <summary>
    ''' Defaults to 0 when no caller sets it.
    ''' </summary>
    Public AddType As Integer
    ''' <summary>
    ''' Stays 0.0 until assigned, so a zero here cannot be told apart from a stored reading of zero.
    ''' </summary>
    Public OldBodyFat As Double
    ''' <summary>
    ''' Same default as OldBodyFat. A value of 0.0 means either never set or a recorded zero.
    ''' </summary>
    Public OldManuBMR As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtB12 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTrig As System.Windows.Forms.TextBox
    Friend WithEvents txtFerritin As System.Windows.Forms.TextBox
    Friend WithEvents txtFolicAcid As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents grpECG As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEcgAxe As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEcgShape As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEcgRate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHbA1cUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lstDrugs As System.Windows.Forms.ListBox
    Friend WithEvents txtMoreDetails As System.Windows.Forms.TextBox
    Friend WithEvents lstFoodAdditive As System.Windows.Forms.ListBox
    Friend WithEvents txtRecommendation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtOptimalFat As System.Windows.Forms.TextBox
    Friend WithEvents grpCustom2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtScopeForearm As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtScopeButtox As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtWater As System.Windows.Forms.TextBox
    Friend WithEvents chkHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmoker As System.Windows.Forms.CheckBox
    Friend WithEvents Group2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpHW As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpBalance As System.Windows.Forms.GroupBox
    Friend WithEvents grpRecommend As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtBMR As System.Windows.Forms.TextBox
    Friend WithEvents txtCalcRMR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNewWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOldWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpNextVisit As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grpCustom1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomData3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData3 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData2 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData1 As System.Windows.Forms.Label
    Friend WithEvents grpAerobicAbility As System.Windows.Forms.GroupBox
    Friend WithEvents gpbStamina As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtElasticityRange As System.Windows.Forms.TextBox
    Friend WithEvents lblElasticityRange As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLungCapacity As System.Windows.Forms.TextBox
    Friend WithEvents lblLungCapacity As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtHandGrip As System.Windows.Forms.TextBox
    Friend WithEvents lblHandGrip As System.Windows.Forms.Label
    Friend WithEvents txtPushups As System.Windows.Forms.TextBox
    Friend WithEvents lblPushups As System.Windows.Forms.Label
    Friend WithEvents txtSitUps As System.Windows.Forms.TextBox
    Friend WithEvents lblSitUps As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtResponseTime As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOldFat As System.Windows.Forms.TextBox
    Friend WithEvents txtOptimalTime As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOldFoodCal As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtOldActCal As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtTotalEnergy As System.Windows.Forms.TextBox
    Friend WithEvents txtNewActCal As System.Windows.Forms.TextBox
    Friend WithEvents txtNewTotalEnergy As System.Windows.Forms.TextBox
    Friend WithEvents btnFoodMenu As System.Windows.Forms.Button
    Friend WithEvents btnFitness As System.Windows.Forms.Button
    Friend WithEvents txtNewFoodCal As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicVo2Max As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicTargetPulse As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicRank As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnFatPlus As System.Windows.Forms.Button
    Friend WithEvents btnFatMinus As System.Windows.Forms.Button
    Friend WithEvents btnFoodPlus As System.Windows.Forms.Button
    Friend WithEvents btnFoodMinus As System.Windows.Forms.Button
    Friend WithEvents btnActMinus As System.Windows.Forms.Button
    Friend WithEvents btnActPlus As System.Windows.Forms.Button
    Friend WithEvents btnFoodCopy As System.Windows.Forms.Button
    Friend WithEvents btnActCopy As System.Windows.Forms.Button
    Friend WithEvents btnFatCopy As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChangeRate As System.Windows.Forms.TextBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents grpSummary As System.Windows.Forms.GroupBox
    Friend WithEvents lblNextVisit As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMethods As System.Windows.Forms.ContextMenu
    Friend WithEvents grpMethods As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents lstvMethods As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public and defaults to 0.0. Code reading it before it is assigned gets zero, not an error.
    ''' </summary>
    Public MenuCal As Double
    Public CalAct As Double

    ''' <summary>
    ''' These Doubles all start at 0.0. Double division by zero yields Infinity or NaN instead of
    ''' throwing, so a zero here can pass silently into later arithmetic.
    ''' </summary>
    Private GapCal As Double
    Private ActivitiesCal As Double
    Private TotalEnergy As Double
    Private GapTotal As Double
    Private CalK As Double
    ''' <summary>
    ''' If this ratio is ever 0.0 or NaN, results derived from it will not raise an exception.
    ''' </summary>
    Private RatioRMR As Double
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts as Nothing and is a separate reference from Measurement. Members accessed through it
    ''' before assignment throw NullReferenceException.
    ''' </summary>
    Private TMP As clsMeasurement

    ''' <summary>
    ''' FatMin and FatMax bound the same quantity, so FatMin must stay below FatMax. Both are
    ''' Private Const, so changing them affects only this class.
    ''' </summary>
    Private Const FatMin As Integer = 1
    Private Const FatMax As Integer = 50
    ''' <summary>
    ''' FoodMin has no matching maximum here, unlike the fat pair above. As an Integer constant it
    ''' widens to Double without loss when mixed with the Double calorie fields.
    ''' </summary>
    Private Const FoodMin As Integer = 800

    ''' <summary>
    ''' AddType 0 adds a measurement and 1 edits Measurement, which the caller has put in the fields;
    ''' both show the measurement and recommendation tabs. Any other AddType is a medical record, on
    ''' the other three tabs; Locked, it is a view of one the caller has put in the fields.
    ''' </summary>
    Private Sub AddMeasurement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Labels() As Label = {lblCustomData1, lblCustomData2, lblCustomData3, lblCustomData4, lblCustomData5, lblCustomData6, lblCustomData7}
        For I As Integer = 0 To 6
            Dim Name As String = GetTextGlobalDefault("CustomData" & (I + 1) & ".Name")
            If Name <> "" Then Labels(I).Text = Name & ":"
        Next

        If AddType = 0 Or AddType = 1 Then
            tbcMain.TabPages.Remove(TabPage1)
            tbcMain.TabPages.Remove(tbpMedical)
            tbcMain.TabPages.Remove(tbpPhysicalCondition)
            tbcMain.SelectedTab = tbpMeasurement
        Else
            Me.Text = tbpMedical.Text
            tbcMain.TabPages.Remove(tbpTreatments)
            tbcMain.TabPages.Remove(tbpMeasurement)
            tbcMain.SelectedTab = tbpMedical
        End If

        If AddType = 1 Then
            Me.Text = "עדכון מדידה"
            btnSave.Text = "עדכון"
        ElseIf Not Locked Then
            ' A new record is of now, and the user's height is the likely one.
            dtpMeasurementAddDate.Value = Now
            dtpNextVisit.Value = Now
            txtHeight.Text = Zero2Null(CurrentUser.Height)
            DefaultComboIndex(cmbCoUnits, 0)
            DefaultComboIndex(cmbGlucoseUnits, 0)
            DefaultComboIndex(cmbHbA1cUnits, 0)
        End If

        If Locked Then LockControls(Me.Controls)
    End Sub

    ''' <summary>
    ''' A locked form is a view: nothing in it can be changed, it can only be closed.
    ''' </summary>
    Private Sub LockControls(ByVal Into As Control.ControlCollection)
        For Each Ctl As Control In Into
            If TypeOf Ctl Is TextBox Then
                CType(Ctl, TextBox).ReadOnly = True
            ElseIf TypeOf Ctl Is ComboBox Or TypeOf Ctl Is CheckBox Or TypeOf Ctl Is DateTimePicker _
                    Or (TypeOf Ctl Is Button And Not Ctl Is btnCancel) Then
                Ctl.Enabled = False
            End If
            LockControls(Ctl.Controls)
        Next
    End Sub

    ''' <summary>
    ''' A new record gets its base columns through Insert, then its object data, which is kept under
    ''' the new MeasurementID; an edited one is updated. A measurement also brings the user's height,
    ''' weight and measurement type up to date. An empty number field is stored as 0.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim IsMeasurement As Boolean = (AddType = 0 Or AddType = 1)
        Dim M As clsMeasurement = Measurement

        If AddType <> 1 Then
            M = New clsMeasurement(DBConnectUser, DBConnectStat)
            M.UserID = CurrentUser.UserID
            M.MeasurementType = CurrentUser.MeasurementType
        End If

        With M
            .AddDate = dtpMeasurementAddDate.Value
            If IsMeasurement Then
                .Height = Val(txtHeight.Text)
                .Weight = Val(txtWeight.Text)
                .BodyFat = Val(txtBodyFat.Text)
                .ScopeAbdomen = Val(txtScopeAbdomen.Text)
                .ScopeThighs = Val(txtScopeThighs.Text)
                .ScopeArmRested = Val(txtScopeArmRested.Text)
            End If
            If AddType = 1 Then .Update() Else .Insert()

            If IsMeasurement Then
                .ScopeForearm = Val(txtScopeForearm.Text)
                .ScopeButtox = Val(txtScopeButtox.Text)
                .ManuBMR = Val(txtBMR.Text)
                .ManuWater = Val(txtWater.Text)
                .ManuFoodCal = Val(txtNewFoodCal.Text)
                .NextVisit = dtpNextVisit.Value
                .Comments = txtComments.Text
                .Recommendation = txtRecommendation.Text
                .Summary = txtSummary.Text
                ' Only the latest measurement brings the user up to date.
                Dim Latest As Boolean = True
                For Each Other As clsMeasurement In CurrentUser.GetMeasurements()
                    If Other.Hidden = "" And Other.AddDate > .AddDate Then Latest = False
                Next
                If Latest Then CurrentUser.UpdateByMeasurement(M)
                CurrentUser.Update()
            Else
                SaveMedical(M)
                .Hidden = "Medical"
            End If
        End With

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The medical record's fields, as the main window reads them back.
    ''' </summary>
    Private Sub SaveMedical(ByVal M As clsMeasurement)
        With M
            .ResponseTime = Val(txtResponseTime.Text)
            .Co = Val(txtCO.Text)
            .CoUnits = cmbCoUnits.SelectedIndex
            .EcgRate = cmbEcgRate.Text
            .EcgAxe = cmbEcgAxe.Text
            .EcgShape = cmbEcgShape.Text
            .CustomData1 = txtCustomData1.Text
            .CustomData2 = txtCustomData2.Text
            .CustomData3 = txtCustomData3.Text
            .CustomData4 = txtCustomData4.Text
            .CustomData5 = txtCustomData5.Text
            .CustomData6 = txtCustomData6.Text
            .CustomData7 = txtCustomData7.Text

            .SystolicPressure = Val(txtSystolicPressure.Text)
            .DiastolicPressure = Val(txtDiastolicPressure.Text)
            .Pulse = Val(txtPulse.Text)
            .Trig = Val(txtTrig.Text)

            .B12 = Val(txtB12.Text)
            .FolicAcid = Val(txtFolicAcid.Text)
            .Ferritin = Val(txtFerritin.Text)
            .VitaminD = Val(txtVitaminD.Text)

            .SitUps = Val(txtSitUps.Text)
            .HandGrip = Val(txtHandGrip.Text)
            .Pushups = Val(txtPushups.Text)
            .LungCapacity = Val(txtLungCapacity.Text)
            .ElasticityRange = Val(txtElasticityRange.Text)

            .History = chkHistory.CheckState
            .Smoker = chkSmoker.CheckState
            .Glucose = Val(txtGlucose.Text)
            .GlucoseUnits = cmbGlucoseUnits.SelectedIndex
            .CholesterolTotal = Val(txtCholesterolTotal.Text)
            .CholesterolHDL = Val(txtCholesterolHDL.Text)
            .CholesterolLDL = Val(txtCholesterolLDL.Text)
            .HbA1c = Val(txtHbA1c.Text)
            .HbA1cUnits = cmbHbA1cUnits.SelectedIndex
            .Oxigen = Val(txtOxigen.Text)

            .Drugs = List2Text(lstDrugs)
            .FoodAdditive = List2Text(lstFoodAdditive)
            .MoreDetails = txtMoreDetails.Text

            .AerobicVo2Max = Val(txtAerobicVo2Max.Text)
            .AerobicTargetPulse = Val(txtAerobicTargetPulse.Text)
            .AerobicRank = txtAerobicRank.Text
        End With
    End Sub

    ''' <summary>
    ''' "הוספה" under a list adds the name typed; "מחיקה" deletes the selected one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click
        Dim List As ListBox = IIf(sender Is Button1, lstDrugs, lstFoodAdditive)
        Dim NewItem As String = InputBox("הוספה ל" & IIf(sender Is Button1, Label41, Label42).Text)

        If NewItem <> "" Then List.Items.Add(NewItem)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        Dim List As ListBox = IIf(sender Is Button2, lstDrugs, lstFoodAdditive)

        If List.SelectedIndex >= 0 Then List.Items.RemoveAt(List.SelectedIndex)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the body fat with the unit on the configured COM port, resetting the unit first when the
    ''' session has no zero yet, for the user and the weight typed. A reset that fails has shown its
    ''' message; a failed or cancelled reading leaves the field as it was.
    ''' </summary>
    Private Sub btnReadBodyFat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadBodyFat.Click
        Dim Fat As Double = ReadUnit()
        ' Str writes the decimal point that Val reads back.
        If Fat > 0 Then txtBodyFat.Text = Trim(Str(Fat))
    End Sub

    ''' <summary>
    ''' The unit's reading, rounded to 0.1, or 0 when it failed or was cancelled.
    ''' </summary>
    Private Function ReadUnit() As Double
        Dim Instrument As New frmInstrumentMeasurement

        TMP.UserID = CurrentUser.UserID
        TMP.Weight = Val(txtWeight.Text)
        TMP.MeasurementType = CurrentUser.MeasurementType
        If AddType = 1 Then TMP.MeasurementType = Measurement.MeasurementType

        Cursor = Cursors.WaitCursor
        If Instrument.InstrumentRead(TMP) Then ReadUnit = Round(Instrument.subjectData.sampleBF, 1)
        Cursor = Cursors.Default
        Instrument.Dispose()
    End Function

    ''' <summary>
    ''' The other measuring methods, on the right-click menu of btnReadBodyFat and of "x": the unit
    ''' (1100 or RenlaLix), the circumferences, the caliper, the 6100 and the Multi-Nurse. Each adds a
    ''' row to grpMethods.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click, MenuItem3.Click
        AddMethod(ReadUnit(), CType(sender, MenuItem).Text)
    End Sub

    ''' <summary>
    ''' With the forearm typed, the formula of the circumferences the user's gender and age call for;
    ''' else the one of the waist (abdomen) and the weight.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If Val(txtScopeForearm.Text) > 0 Then
            AddMethod(CalcFatFromScopes(CurrentUser.Gender, CurrentUser.Age, Val(txtScopeForearm.Text), Val(txtScopeAbdomen.Text), _
                Val(txtScopeButtox.Text), Val(txtScopeThighs.Text), Val(txtScopeArmRested.Text)), MenuItem4.Text)
        ElseIf Val(txtWeight.Text) > 0 Then
            AddMethod(CalcFatFromWaist(CurrentUser.Gender, Val(txtWeight.Text), Val(txtScopeAbdomen.Text)), MenuItem4.Text)
        End If
    End Sub

    ''' <summary>
    ''' The 6100 unit on the program's COM port, for the user's gender and birth date and the height
    ''' and weight in the dialog.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        AddMethod(Show6100(CurrentUser.Gender, txtHeight.Text, txtWeight.Text, CurrentUser.BirthDate), MenuItem1.Text)
    End Sub

    ''' <summary>
    ''' The Multi-Nurse scale and cuff, for the height in the dialog and the user's age, gender and
    ''' measurement type (an athletic one takes the athletes' fat); the weight it took goes to the
    ''' weight field.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Using Nurse As New MultiNurseMsr
            Dim Type As enmMeasurementType = If(AddType = 1, Measurement.MeasurementType, CurrentUser.MeasurementType)
            Nurse.xHeight = Val(txtHeight.Text)
            Nurse.xAge = CurrentUser.Age
            Nurse.xGender = CurrentUser.Gender
            Nurse.xAthlet = (Type = enmMeasurementType.Athletic_1 Or Type = enmMeasurementType.Athletic_3)
            If Nurse.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                AddMethod(Nurse.xFat, MenuItem6.Text)
                txtWeight.Text = Nurse.xWeight
            End If
        End Using
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        AddMethod(FromCaliper(CurrentUser.Gender, CurrentUser.Age, Me), MenuItem5.Text)
    End Sub

    ''' <summary>
    ''' A method's body fat, when it gave one, becomes a row of lstvMethods, and the rows' average is
    ''' shown for a double-click to take into the body fat.
    ''' </summary>
    Private Sub AddMethod(ByVal Fat As Double, ByVal Method As String)
        If Not Fat > 0 Then Exit Sub
        Dim Value As String = Trim(Str(Round(Fat, 1)))
        Dim Sum As Double

        lstvMethods.Items.Add(New ListViewItem(New String() {Value, Value, Method}))
        For Each Item As ListViewItem In lstvMethods.Items
            Sum += Val(Item.Text)
        Next
        txtMethodsAverage.Text = Trim(Str(Round(Sum / lstvMethods.Items.Count, 1)))
        If lstvMethods.Items.Count = 1 Then ShowMethods(True)
    End Sub

    ''' <summary>
    ''' "x": clears and hides the other measuring methods.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        lstvMethods.Items.Clear()
        txtMethodsAverage.Text = ""
        ShowMethods(False)
    End Sub

    ''' <summary>
    ''' grpMethods lies below the anthropometry's groups: shown, the anthropometry grows up into the
    ''' comments by its height; hidden, back.
    ''' </summary>
    Private Sub ShowMethods(ByVal Visible As Boolean)
        Dim Shift As Integer = IIf(Visible, grpMethods.Height, -grpMethods.Height)

        grpMethods.Visible = Visible
        txtComments.Height -= Shift
        grpComments.Height -= Shift
        Group2.Top -= Shift
        Group2.Height += Shift
    End Sub

    ''' <summary>
    ''' A menu anamnesis: what the user eats now, built in the food builder.
    ''' </summary>
    Private Sub btnFoodLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodLog.Click
        Dim Frm As New frmFoodBuild
        Frm.CurrentUser = CurrentUser
        Frm.mnuAnamnesis.Checked = True
        Frm.lstBoxMedical.Visible = False
        If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddFoodMenu(CurrentUser, Frm)
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the menu the food builder returns as a new "FoodMenu" record, marked "(א)" as an
    ''' anamnesis, the way the main window keeps an edited menu.
    ''' </summary>
    Public Shared Sub AddFoodMenu(ByVal User As clsUser, ByVal Frm As frmFoodBuild)
        With New clsMeasurement(DBConnectUser, DBConnectStat)
            .UserID = User.UserID
            .AddDate = Now
            .Insert()
            .FoodMenu = Frm.txtDays
            .Hidden = "FoodMenu"
            .Recommendation = ""
            If Frm.mnuAnamnesis.Checked Then .Recommendation = "(א)"
            If Frm.Imported Then .Recommendation &= " מקובץ"
            .Summary = Frm.txtRecommendations.Text
        End With
    End Sub

    ''' <summary>
    ''' A physical-activity anamnesis: the user's week of activities, built in the activities builder.
    ''' </summary>
    Private Sub btnActLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActLog.Click
        Dim Frm As New frmActivitiesBuild
        Frm.CurrentUser = CurrentUser
        If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddActivities(CurrentUser, Frm)
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' "תפריט" and "פעילות" on the recommendations tab: a recommended menu or week of activities, for
    ''' the recommended calories, kept without the anamnesis mark.
    ''' </summary>
    Private Sub btnFoodMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodMenu.Click
        Dim Frm As New frmFoodBuild
        Frm.CurrentUser = CurrentUser
        Frm.txtRecommend.Text = txtNewFoodCal.Text
        If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddFoodMenu(CurrentUser, Frm)
        Frm.Dispose()
    End Sub

    Private Sub btnFitness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFitness.Click
        Dim Frm As New frmActivitiesBuild
        Frm.CurrentUser = CurrentUser
        Frm.txtCalInt.Text = Format(TMP.CIntake * RatioRMR, "0")
        Frm.txtRecommended.Text = txtNewActCal.Text
        If Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then AddActivities(CurrentUser, Frm, "")
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the week the activities builder returns as a new "Fitness" record: its days joined by
    ''' "&lt;" in FoodMenu, as the builder exports them; an anamnesis unless told otherwise.
    ''' </summary>
    Public Shared Sub AddActivities(ByVal User As clsUser, ByVal Frm As frmActivitiesBuild, Optional ByVal Recommendation As String = "(א)")
        With New clsMeasurement(DBConnectUser, DBConnectStat)
            .UserID = User.UserID
            .AddDate = Now
            .Insert()
            .FoodMenu = Join(Frm.txtDays, "<")
            .Hidden = "Fitness"
            .Recommendation = Recommendation
        End With
    End Sub

    ''' <summary>
    ''' The general documents, kept in the Documents folder beside the program.
    ''' </summary>
    Private Sub cmdDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDocuments.Click
        ExecuteFile("Documents")
    End Sub

    ''' <summary>
    ''' The recommendation tab, when shown, works out its figures from what was typed: the current
    ''' weight, fat, RMR and calorie balance (food from the last menu, else the computed intake), the
    ''' recommended fat and weight, the food calories that lead there when none are typed, and the
    ''' weeks it takes. A typed RMR, else the last manual one, scales the computed calories.
    ''' </summary>
    Private Sub tbcMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbcMain.SelectedIndexChanged
        If Not tbcMain.SelectedTab Is tbpTreatments Then Exit Sub

        With TMP
            .UserID = CurrentUser.UserID
            .Height = Val(txtHeight.Text)
            .Weight = Val(txtWeight.Text)
            .BodyFat = Val(txtBodyFat.Text)
            If .BodyFat = 0 Then .BodyFat = OldBodyFat

            Dim RMR As Double = Val(txtBMR.Text)
            If RMR = 0 Then RMR = OldManuBMR
            If RMR = 0 Then RMR = .CalcBMRWithFat
            RatioRMR = RMR / .CalcBMRWithFat
            CalK = .CalcOptimalK * RatioRMR

            Dim FoodCal As Double = MenuCal
            If FoodCal = 0 Then FoodCal = .CIntake * RatioRMR
            TotalEnergy = FoodCal - (RMR + CalAct)
            txtOldWeight.Text = Format(.Weight, "0.0")
            txtOldFat.Text = Format(.BodyFat, "0.0")
            txtCalcRMR.Text = Format(RMR, "0")
            txtOldFoodCal.Text = Format(FoodCal, "0")
            txtOldActCal.Text = Format(CalAct, "0")
            txtTotalEnergy.Text = Format(TotalEnergy, "0")

            Dim OptimalWeight As Double = .CalcOptimalWeight
            txtOptimalFat.Text = Format(.CalcOptimalFat, "0.0")
            ' Toward the optimal weight by CalK a day, as the main window's menu recommendation does.
            If Val(txtNewFoodCal.Text) = 0 Then
                GapCal = .CIntake * RatioRMR
                If Round(.Weight) > Round(OptimalWeight) Then GapCal -= CalK
                If Round(.Weight) < Round(OptimalWeight) Then GapCal += CalK
                txtNewFoodCal.Text = Format(GapCal, "0")
            End If
            If Val(txtNewActCal.Text) = 0 Then txtNewActCal.Text = Format(CalAct, "0")
            txtChangeRate.Text = Format(CalK / 1101.3, "0.00") & " ק""ג בשבוע"
        End With
        UpdateRecommended()
    End Sub

    ''' <summary>
    ''' What follows the recommended fat, food and activity: the weight of that fat with the same lean
    ''' mass, the weeks to it at CalK a day, and the recommended calorie balance.
    ''' </summary>
    Private Sub UpdateRecommended()
        With TMP
            Dim OptimalWeight As Double = .Weight * .LeanPercent / 100 / (1 - Val(txtOptimalFat.Text) / 100)
            txtNewWeight.Text = Format(OptimalWeight, "0.0")
            txtOptimalTime.Text = Format(1101.3 * Abs(OptimalWeight - .Weight) / CalK, "0")
            ActivitiesCal = Val(txtNewActCal.Text)
            GapTotal = Val(txtNewFoodCal.Text) - (.CalcBMRWithFat * RatioRMR + ActivitiesCal)
            txtNewTotalEnergy.Text = Format(GapTotal, "0")
        End With
    End Sub

    ''' <summary>
    ''' "+" and "-" move a recommended value by a step, the fat within FatMin to FatMax, the food not
    ''' below FoodMin; "=>" takes the current value.
    ''' </summary>
    Private Sub btnFatPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFatPlus.Click, btnFatMinus.Click, btnFatCopy.Click
        txtOptimalFat.Text = Format(Min(FatMax, Max(FatMin, Stepped(sender, txtOptimalFat, txtOldFat, 1))), "0.0")
        UpdateRecommended()
    End Sub

    Private Sub btnFoodPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodPlus.Click, btnFoodMinus.Click, btnFoodCopy.Click
        txtNewFoodCal.Text = Format(Max(FoodMin, Stepped(sender, txtNewFoodCal, txtOldFoodCal, 50)), "0")
        UpdateRecommended()
    End Sub

    Private Sub btnActPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActPlus.Click, btnActMinus.Click, btnActCopy.Click
        txtNewActCal.Text = Format(Max(0, Stepped(sender, txtNewActCal, txtOldActCal, 50)), "0")
        UpdateRecommended()
    End Sub

    Private Function Stepped(ByVal Button As Button, ByVal Recommended As TextBox, ByVal Current As TextBox, ByVal [Step] As Double) As Double
        Select Case Button.Text
            Case "+" : Return Val(Recommended.Text) + [Step]
            Case "-" : Return Val(Recommended.Text) - [Step]
            Case Else : Return Val(Current.Text)
        End Select
    End Function

    ''' <summary>
    ''' "המלצת המערכת": the recommended values the system works out, in place of the user's.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        txtNewFoodCal.Text = ""
        txtNewActCal.Text = ""
        tbcMain_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps only the digits and one decimal point of a number field.
    ''' </summary>
    Private Sub NumberOnly(ByVal Box As TextBox)
        Dim Number As String = FloatOnly(Box.Text)
        If Number <> Box.Text Then
            Box.Text = Number
            Box.SelectionStart = Box.TextLength
        End If
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged, txtWeight.TextChanged, txtBodyFat.TextChanged, txtPulse.TextChanged, txtVitaminD.TextChanged
        NumberOnly(sender)
    End Sub

    ''' <summary>
    ''' A value past its bound in mdlGlobal is marked red: cholesterol above (as Has_HighCholesterol*),
    ''' HDL below the bound of the user's gender, pressure at or above (as Has_HighPressure). An empty
    ''' field is not marked.
    ''' </summary>
    Private Sub txtCholesterolTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCholesterolTotal.TextChanged, txtCholesterolLDL.TextChanged, txtCholesterolHDL.TextChanged, txtSystolicPressure.TextChanged, txtDiastolicPressure.TextChanged
        Dim Box As TextBox = sender
        Dim Value As Double
        Dim OutOfRange As Boolean

        NumberOnly(Box)
        Value = Val(Box.Text)
        If Box Is txtCholesterolTotal Then
            OutOfRange = Value > UBndCholesterolTotal
        ElseIf Box Is txtCholesterolLDL Then
            OutOfRange = Value > UBndCholesterolLDL
        ElseIf Box Is txtCholesterolHDL Then
            If CurrentUser.Gender = enmGender.Female Then
                OutOfRange = Value < LBndCholesterolHDLWomen
            Else
                OutOfRange = Value < LBndCholesterolHDLMen
            End If
            OutOfRange = OutOfRange And Value <> 0
        ElseIf Box Is txtSystolicPressure Then
            OutOfRange = Value >= UBndSystolic
        Else
            OutOfRange = Value >= UBndDiastolic
        End If

        If OutOfRange Then Box.ForeColor = Color.Red Else Box.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The average of the other measuring methods becomes the body fat.
    ''' </summary>
    Private Sub txtMethodsAverage_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMethodsAverage.DoubleClick
        txtBodyFat.Text = txtMethodsAverage.Text
    End Sub
End Class
