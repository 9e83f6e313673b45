Partial Class AddMeasurement
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddMeasurement))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.tbcMain = New System.Windows.Forms.TabControl
        Me.tbpTreatments = New System.Windows.Forms.TabPage
        Me.grpSummary = New System.Windows.Forms.GroupBox
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.grpRecommend = New System.Windows.Forms.GroupBox
        Me.lblNextVisit = New System.Windows.Forms.Label
        Me.dtpNextVisit = New System.Windows.Forms.DateTimePicker
        Me.txtRecommendation = New System.Windows.Forms.TextBox
        Me.cmdDocuments = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtOldFoodCal = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtOldActCal = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtTotalEnergy = New System.Windows.Forms.TextBox
        Me.txtNewActCal = New System.Windows.Forms.TextBox
        Me.txtNewTotalEnergy = New System.Windows.Forms.TextBox
        Me.btnFoodMenu = New System.Windows.Forms.Button
        Me.btnFitness = New System.Windows.Forms.Button
        Me.txtNewFoodCal = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.btnFoodPlus = New System.Windows.Forms.Button
        Me.btnFoodMinus = New System.Windows.Forms.Button
        Me.btnActMinus = New System.Windows.Forms.Button
        Me.btnActPlus = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnFoodCopy = New System.Windows.Forms.Button
        Me.btnActCopy = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtOptimalTime = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtChangeRate = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.grpBalance = New System.Windows.Forms.GroupBox
        Me.btnFatPlus = New System.Windows.Forms.Button
        Me.txtOldFat = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCalcRMR = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtOptimalFat = New System.Windows.Forms.TextBox
        Me.txtNewWeight = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOldWeight = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.btnFatMinus = New System.Windows.Forms.Button
        Me.btnFatCopy = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.tbpMeasurement = New System.Windows.Forms.TabPage
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.dtpMeasurementAddDate = New System.Windows.Forms.DateTimePicker
        Me.lblMeasurementAddDate = New System.Windows.Forms.Label
        Me.Group2 = New System.Windows.Forms.GroupBox
        Me.grpMethods = New System.Windows.Forms.GroupBox
        Me.lstvMethods = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Button7 = New System.Windows.Forms.Button
        Me.MenuMethods = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.txtMethodsAverage = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpScopes = New System.Windows.Forms.GroupBox
        Me.txtScopeButtox = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtScopeForearm = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtScopeThighs = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtScopeAbdomen = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtScopeArmRested = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gpbMeasurementDetails = New System.Windows.Forms.GroupBox
        Me.txtWater = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.btnReadBodyFat = New System.Windows.Forms.Button
        Me.txtBodyFat = New System.Windows.Forms.TextBox
        Me.lblBodyFat = New System.Windows.Forms.Label
        Me.grpHW = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtBMR = New System.Windows.Forms.TextBox
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblHeight = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblWeight = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpCustom1 = New System.Windows.Forms.GroupBox
        Me.txtCustomData3 = New System.Windows.Forms.TextBox
        Me.lblCustomData3 = New System.Windows.Forms.Label
        Me.txtCustomData2 = New System.Windows.Forms.TextBox
        Me.lblCustomData2 = New System.Windows.Forms.Label
        Me.txtCustomData1 = New System.Windows.Forms.TextBox
        Me.lblCustomData1 = New System.Windows.Forms.Label
        Me.grpAerobicAbility = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtAerobicVo2Max = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtAerobicTargetPulse = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtAerobicRank = New System.Windows.Forms.TextBox
        Me.gpbStamina = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtElasticityRange = New System.Windows.Forms.TextBox
        Me.lblElasticityRange = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtLungCapacity = New System.Windows.Forms.TextBox
        Me.lblLungCapacity = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtHandGrip = New System.Windows.Forms.TextBox
        Me.lblHandGrip = New System.Windows.Forms.Label
        Me.txtPushups = New System.Windows.Forms.TextBox
        Me.lblPushups = New System.Windows.Forms.Label
        Me.txtSitUps = New System.Windows.Forms.TextBox
        Me.lblSitUps = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtResponseTime = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbpMedical = New System.Windows.Forms.TabPage
        Me.grpLabTests = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtCholesterolLDL = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCholesterolTotal = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtCholesterolHDL = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtGlucose = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtHbA1c = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbGlucoseUnits = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTrig = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtB12 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtFerritin = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtVitaminD = New System.Windows.Forms.TextBox
        Me.txtFolicAcid = New System.Windows.Forms.TextBox
        Me.cmbHbA1cUnits = New System.Windows.Forms.ComboBox
        Me.grpECG = New System.Windows.Forms.GroupBox
        Me.cmbEcgAxe = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbEcgShape = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbEcgRate = New System.Windows.Forms.ComboBox
        Me.chkHistory = New System.Windows.Forms.CheckBox
        Me.gpbHeartAndBreath = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPulse = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblDiastolicPressureUnit = New System.Windows.Forms.Label
        Me.lblSystolicPressureUnit = New System.Windows.Forms.Label
        Me.txtDiastolicPressure = New System.Windows.Forms.TextBox
        Me.lblDiastolicPressure = New System.Windows.Forms.Label
        Me.txtSystolicPressure = New System.Windows.Forms.TextBox
        Me.lblSystolicPressure = New System.Windows.Forms.Label
        Me.txtOxigen = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.grpMedical = New System.Windows.Forms.GroupBox
        Me.chkSmoker = New System.Windows.Forms.CheckBox
        Me.txtCO = New System.Windows.Forms.TextBox
        Me.lblCo = New System.Windows.Forms.Label
        Me.cmbCoUnits = New System.Windows.Forms.ComboBox
        Me.tbpPhysicalCondition = New System.Windows.Forms.TabPage
        Me.grpCustom2 = New System.Windows.Forms.GroupBox
        Me.btnFoodLog = New System.Windows.Forms.Button
        Me.txtMoreDetails = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.lstDrugs = New System.Windows.Forms.ListBox
        Me.txtCustomData7 = New System.Windows.Forms.TextBox
        Me.lblCustomData7 = New System.Windows.Forms.Label
        Me.txtCustomData5 = New System.Windows.Forms.TextBox
        Me.lblCustomData5 = New System.Windows.Forms.Label
        Me.txtCustomData6 = New System.Windows.Forms.TextBox
        Me.lblCustomData6 = New System.Windows.Forms.Label
        Me.txtCustomData4 = New System.Windows.Forms.TextBox
        Me.lblCustomData4 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lstFoodAdditive = New System.Windows.Forms.ListBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.btnActLog = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbcMain.SuspendLayout()
        Me.tbpTreatments.SuspendLayout()
        Me.grpSummary.SuspendLayout()
        Me.grpRecommend.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpBalance.SuspendLayout()
        Me.tbpMeasurement.SuspendLayout()
        Me.grpComments.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.grpMethods.SuspendLayout()
        Me.grpScopes.SuspendLayout()
        Me.gpbMeasurementDetails.SuspendLayout()
        Me.grpHW.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpCustom1.SuspendLayout()
        Me.grpAerobicAbility.SuspendLayout()
        Me.gpbStamina.SuspendLayout()
        Me.tbpMedical.SuspendLayout()
        Me.grpLabTests.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpECG.SuspendLayout()
        Me.gpbHeartAndBreath.SuspendLayout()
        Me.grpMedical.SuspendLayout()
        Me.tbpPhysicalCondition.SuspendLayout()
        Me.grpCustom2.SuspendLayout()
        Me.SuspendLayout()
        'btnCancel
        Me.btnCancel.BackColor = System.Drawing.Color.Maroon
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(128, 568)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "ביטול"
        Me.btnCancel.UseVisualStyleBackColor = False
        'btnSave
        Me.btnSave.BackColor = System.Drawing.Color.Maroon
        Me.btnSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(328, 568)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 1
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "הוספה"
        Me.btnSave.UseVisualStyleBackColor = False
        'tbcMain
        Me.tbcMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcMain.Controls.Add(Me.tbpTreatments)
        Me.tbcMain.Controls.Add(Me.tbpMeasurement)
        Me.tbcMain.Controls.Add(Me.TabPage1)
        Me.tbcMain.Controls.Add(Me.tbpMedical)
        Me.tbcMain.Controls.Add(Me.tbpPhysicalCondition)
        Me.tbcMain.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.tbcMain.ItemSize = New System.Drawing.Size(174, 29)
        Me.tbcMain.Location = New System.Drawing.Point(8, 0)
        Me.tbcMain.Name = "tbcMain"
        Me.tbcMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tbcMain.SelectedIndex = 0
        Me.tbcMain.Size = New System.Drawing.Size(520, 560)
        Me.tbcMain.TabIndex = 0
        'tbpTreatments
        Me.tbpTreatments.BackColor = System.Drawing.Color.Gray
        Me.tbpTreatments.Controls.Add(Me.grpSummary)
        Me.tbpTreatments.Controls.Add(Me.grpRecommend)
        Me.tbpTreatments.Controls.Add(Me.GroupBox1)
        Me.tbpTreatments.Controls.Add(Me.GroupBox4)
        Me.tbpTreatments.Controls.Add(Me.grpBalance)
        Me.tbpTreatments.Location = New System.Drawing.Point(4, 33)
        Me.tbpTreatments.Name = "tbpTreatments"
        Me.tbpTreatments.Size = New System.Drawing.Size(512, 523)
        Me.tbpTreatments.TabIndex = 2
        Me.tbpTreatments.Text = " המלצות"
        'grpSummary
        Me.grpSummary.BackColor = System.Drawing.Color.Gainsboro
        Me.grpSummary.Controls.Add(Me.txtSummary)
        Me.grpSummary.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSummary.ForeColor = System.Drawing.Color.Black
        Me.grpSummary.Location = New System.Drawing.Point(8, 432)
        Me.grpSummary.Name = "grpSummary"
        Me.grpSummary.Size = New System.Drawing.Size(496, 88)
        Me.grpSummary.TabIndex = 4
        Me.grpSummary.TabStop = False
        Me.grpSummary.Text = "סיכום ביקור"
        'txtSummary
        Me.txtSummary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtSummary.Location = New System.Drawing.Point(8, 16)
        Me.txtSummary.Multiline = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSummary.Size = New System.Drawing.Size(480, 64)
        Me.txtSummary.TabIndex = 5
        'grpRecommend
        Me.grpRecommend.BackColor = System.Drawing.Color.Gainsboro
        Me.grpRecommend.Controls.Add(Me.lblNextVisit)
        Me.grpRecommend.Controls.Add(Me.dtpNextVisit)
        Me.grpRecommend.Controls.Add(Me.txtRecommendation)
        Me.grpRecommend.Controls.Add(Me.cmdDocuments)
        Me.grpRecommend.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRecommend.ForeColor = System.Drawing.Color.Black
        Me.grpRecommend.Location = New System.Drawing.Point(8, 304)
        Me.grpRecommend.Name = "grpRecommend"
        Me.grpRecommend.Size = New System.Drawing.Size(496, 128)
        Me.grpRecommend.TabIndex = 4
        Me.grpRecommend.TabStop = False
        Me.grpRecommend.Text = "המלצות כלליות למטופל"
        'lblNextVisit
        Me.lblNextVisit.BackColor = System.Drawing.Color.Transparent
        Me.lblNextVisit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblNextVisit.ForeColor = System.Drawing.Color.Black
        Me.lblNextVisit.Location = New System.Drawing.Point(224, 104)
        Me.lblNextVisit.Name = "lblNextVisit"
        Me.lblNextVisit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNextVisit.Size = New System.Drawing.Size(152, 20)
        Me.lblNextVisit.TabIndex = 54
        Me.lblNextVisit.Text = "תאריך הזמנה לביקור הבא:"
        Me.lblNextVisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'dtpNextVisit
        Me.dtpNextVisit.CustomFormat = "H:mm MMMM dd, yyyy - dddd"
        Me.dtpNextVisit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtpNextVisit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextVisit.Location = New System.Drawing.Point(8, 104)
        Me.dtpNextVisit.Name = "dtpNextVisit"
        Me.dtpNextVisit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dtpNextVisit.Size = New System.Drawing.Size(208, 20)
        Me.dtpNextVisit.TabIndex = 6
        Me.dtpNextVisit.Value = New Date(2007, 12, 23, 0, 0, 0, 0)
        'txtRecommendation
        Me.txtRecommendation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtRecommendation.Location = New System.Drawing.Point(8, 16)
        Me.txtRecommendation.Multiline = True
        Me.txtRecommendation.Name = "txtRecommendation"
        Me.txtRecommendation.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRecommendation.Size = New System.Drawing.Size(480, 88)
        Me.txtRecommendation.TabIndex = 5
        'cmdDocuments
        Me.cmdDocuments.BackColor = System.Drawing.Color.Maroon
        Me.cmdDocuments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdDocuments.ForeColor = System.Drawing.Color.White
        Me.cmdDocuments.Location = New System.Drawing.Point(384, 104)
        Me.cmdDocuments.Name = "cmdDocuments"
        Me.cmdDocuments.Size = New System.Drawing.Size(104, 20)
        Me.cmdDocuments.TabIndex = 69
        Me.cmdDocuments.TabStop = False
        Me.cmdDocuments.Text = "מסמכים כלליים"
        Me.ToolTip1.SetToolTip(Me.cmdDocuments, "הגדרת יומן פעילות מתאים")
        Me.cmdDocuments.UseCompatibleTextRendering = True
        Me.cmdDocuments.UseVisualStyleBackColor = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.txtOldFoodCal)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.txtOldActCal)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.txtTotalEnergy)
        Me.GroupBox1.Controls.Add(Me.txtNewActCal)
        Me.GroupBox1.Controls.Add(Me.txtNewTotalEnergy)
        Me.GroupBox1.Controls.Add(Me.btnFoodMenu)
        Me.GroupBox1.Controls.Add(Me.btnFitness)
        Me.GroupBox1.Controls.Add(Me.txtNewFoodCal)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.Label59)
        Me.GroupBox1.Controls.Add(Me.btnFoodPlus)
        Me.GroupBox1.Controls.Add(Me.btnFoodMinus)
        Me.GroupBox1.Controls.Add(Me.btnActMinus)
        Me.GroupBox1.Controls.Add(Me.btnActPlus)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.btnFoodCopy)
        Me.GroupBox1.Controls.Add(Me.btnActCopy)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 128)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "מאזן קלוריות"
        'GroupBox3
        Me.GroupBox3.Location = New System.Drawing.Point(176, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 8)
        Me.GroupBox3.TabIndex = 78
        Me.GroupBox3.TabStop = False
        'txtOldFoodCal
        Me.txtOldFoodCal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOldFoodCal.Location = New System.Drawing.Point(328, 64)
        Me.txtOldFoodCal.Name = "txtOldFoodCal"
        Me.txtOldFoodCal.ReadOnly = True
        Me.txtOldFoodCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldFoodCal.Size = New System.Drawing.Size(48, 22)
        Me.txtOldFoodCal.TabIndex = 67
        Me.txtOldFoodCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label49
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(384, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label49.Size = New System.Drawing.Size(104, 22)
        Me.Label49.TabIndex = 77
        Me.Label49.Text = "הוצאה אנרגטית:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtOldActCal
        Me.txtOldActCal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOldActCal.Location = New System.Drawing.Point(328, 40)
        Me.txtOldActCal.Name = "txtOldActCal"
        Me.txtOldActCal.ReadOnly = True
        Me.txtOldActCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldActCal.Size = New System.Drawing.Size(48, 22)
        Me.txtOldActCal.TabIndex = 65
        Me.txtOldActCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label50
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(384, 96)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(104, 22)
        Me.Label50.TabIndex = 76
        Me.Label50.Text = "הפרש:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtTotalEnergy
        Me.txtTotalEnergy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtTotalEnergy.Location = New System.Drawing.Point(328, 96)
        Me.txtTotalEnergy.Name = "txtTotalEnergy"
        Me.txtTotalEnergy.ReadOnly = True
        Me.txtTotalEnergy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalEnergy.Size = New System.Drawing.Size(48, 22)
        Me.txtTotalEnergy.TabIndex = 63
        Me.txtTotalEnergy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNewActCal
        Me.txtNewActCal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtNewActCal.Location = New System.Drawing.Point(176, 40)
        Me.txtNewActCal.Name = "txtNewActCal"
        Me.txtNewActCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewActCal.Size = New System.Drawing.Size(48, 22)
        Me.txtNewActCal.TabIndex = 79
        Me.txtNewActCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNewTotalEnergy
        Me.txtNewTotalEnergy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtNewTotalEnergy.Location = New System.Drawing.Point(176, 96)
        Me.txtNewTotalEnergy.Name = "txtNewTotalEnergy"
        Me.txtNewTotalEnergy.ReadOnly = True
        Me.txtNewTotalEnergy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewTotalEnergy.Size = New System.Drawing.Size(48, 22)
        Me.txtNewTotalEnergy.TabIndex = 80
        Me.txtNewTotalEnergy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'btnFoodMenu
        Me.btnFoodMenu.BackColor = System.Drawing.Color.Maroon
        Me.btnFoodMenu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFoodMenu.ForeColor = System.Drawing.Color.White
        Me.btnFoodMenu.Location = New System.Drawing.Point(8, 64)
        Me.btnFoodMenu.Name = "btnFoodMenu"
        Me.btnFoodMenu.Size = New System.Drawing.Size(128, 20)
        Me.btnFoodMenu.TabIndex = 71
        Me.btnFoodMenu.TabStop = False
        Me.btnFoodMenu.Text = "תפריט"
        Me.ToolTip1.SetToolTip(Me.btnFoodMenu, "הגדרת תפריט מזון מתאים")
        Me.btnFoodMenu.UseCompatibleTextRendering = True
        Me.btnFoodMenu.UseVisualStyleBackColor = False
        'btnFitness
        Me.btnFitness.BackColor = System.Drawing.Color.Maroon
        Me.btnFitness.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFitness.ForeColor = System.Drawing.Color.White
        Me.btnFitness.Location = New System.Drawing.Point(8, 40)
        Me.btnFitness.Name = "btnFitness"
        Me.btnFitness.Size = New System.Drawing.Size(128, 20)
        Me.btnFitness.TabIndex = 69
        Me.btnFitness.TabStop = False
        Me.btnFitness.Text = "פעילות"
        Me.ToolTip1.SetToolTip(Me.btnFitness, "הגדרת יומן פעילות מתאים")
        Me.btnFitness.UseCompatibleTextRendering = True
        Me.btnFitness.UseVisualStyleBackColor = False
        'txtNewFoodCal
        Me.txtNewFoodCal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtNewFoodCal.ForeColor = System.Drawing.Color.Black
        Me.txtNewFoodCal.Location = New System.Drawing.Point(176, 64)
        Me.txtNewFoodCal.Name = "txtNewFoodCal"
        Me.txtNewFoodCal.Size = New System.Drawing.Size(48, 22)
        Me.txtNewFoodCal.TabIndex = 70
        Me.txtNewFoodCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label56
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(384, 64)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label56.Size = New System.Drawing.Size(104, 22)
        Me.Label56.TabIndex = 75
        Me.Label56.Text = "הכנסה אנרגטית:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label58
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(176, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label58.Size = New System.Drawing.Size(48, 22)
        Me.Label58.TabIndex = 73
        Me.Label58.Text = "מומלץ"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label59
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(328, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label59.Size = New System.Drawing.Size(48, 22)
        Me.Label59.TabIndex = 74
        Me.Label59.Text = "נוכחי"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnFoodPlus
        Me.btnFoodPlus.BackColor = System.Drawing.Color.Maroon
        Me.btnFoodPlus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFoodPlus.ForeColor = System.Drawing.Color.White
        Me.btnFoodPlus.Location = New System.Drawing.Point(152, 64)
        Me.btnFoodPlus.Name = "btnFoodPlus"
        Me.btnFoodPlus.Size = New System.Drawing.Size(16, 16)
        Me.btnFoodPlus.TabIndex = 61
        Me.btnFoodPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnFoodPlus, "הוספה")
        Me.btnFoodPlus.UseCompatibleTextRendering = True
        Me.btnFoodPlus.UseVisualStyleBackColor = False
        'btnFoodMinus
        Me.btnFoodMinus.BackColor = System.Drawing.Color.Maroon
        Me.btnFoodMinus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFoodMinus.ForeColor = System.Drawing.Color.White
        Me.btnFoodMinus.Location = New System.Drawing.Point(232, 64)
        Me.btnFoodMinus.Name = "btnFoodMinus"
        Me.btnFoodMinus.Size = New System.Drawing.Size(16, 16)
        Me.btnFoodMinus.TabIndex = 61
        Me.btnFoodMinus.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnFoodMinus, "הפחתה")
        Me.btnFoodMinus.UseCompatibleTextRendering = True
        Me.btnFoodMinus.UseVisualStyleBackColor = False
        'btnActMinus
        Me.btnActMinus.BackColor = System.Drawing.Color.Maroon
        Me.btnActMinus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnActMinus.ForeColor = System.Drawing.Color.White
        Me.btnActMinus.Location = New System.Drawing.Point(232, 40)
        Me.btnActMinus.Name = "btnActMinus"
        Me.btnActMinus.Size = New System.Drawing.Size(16, 16)
        Me.btnActMinus.TabIndex = 61
        Me.btnActMinus.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnActMinus, "הפחתה")
        Me.btnActMinus.UseCompatibleTextRendering = True
        Me.btnActMinus.UseVisualStyleBackColor = False
        'btnActPlus
        Me.btnActPlus.BackColor = System.Drawing.Color.Maroon
        Me.btnActPlus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnActPlus.ForeColor = System.Drawing.Color.White
        Me.btnActPlus.Location = New System.Drawing.Point(152, 40)
        Me.btnActPlus.Name = "btnActPlus"
        Me.btnActPlus.Size = New System.Drawing.Size(16, 16)
        Me.btnActPlus.TabIndex = 61
        Me.btnActPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnActPlus, "הוספה")
        Me.btnActPlus.UseCompatibleTextRendering = True
        Me.btnActPlus.UseVisualStyleBackColor = False
        'lblStatus
        Me.lblStatus.Font = New System.Drawing.Font("Wingdings", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Green
        Me.lblStatus.Location = New System.Drawing.Point(136, 96)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblStatus.Size = New System.Drawing.Size(40, 22)
        Me.lblStatus.TabIndex = 73
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnFoodCopy
        Me.btnFoodCopy.BackColor = System.Drawing.Color.Maroon
        Me.btnFoodCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFoodCopy.ForeColor = System.Drawing.Color.White
        Me.btnFoodCopy.Location = New System.Drawing.Point(272, 64)
        Me.btnFoodCopy.Name = "btnFoodCopy"
        Me.btnFoodCopy.Size = New System.Drawing.Size(32, 16)
        Me.btnFoodCopy.TabIndex = 71
        Me.btnFoodCopy.TabStop = False
        Me.btnFoodCopy.Text = "=>"
        Me.ToolTip1.SetToolTip(Me.btnFoodCopy, "העתק ערך נוכחי")
        Me.btnFoodCopy.UseCompatibleTextRendering = True
        Me.btnFoodCopy.UseVisualStyleBackColor = False
        'btnActCopy
        Me.btnActCopy.BackColor = System.Drawing.Color.Maroon
        Me.btnActCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnActCopy.ForeColor = System.Drawing.Color.White
        Me.btnActCopy.Location = New System.Drawing.Point(272, 40)
        Me.btnActCopy.Name = "btnActCopy"
        Me.btnActCopy.Size = New System.Drawing.Size(32, 16)
        Me.btnActCopy.TabIndex = 71
        Me.btnActCopy.TabStop = False
        Me.btnActCopy.Text = "=>"
        Me.ToolTip1.SetToolTip(Me.btnActCopy, "העתק ערך נוכחי")
        Me.btnActCopy.UseCompatibleTextRendering = True
        Me.btnActCopy.UseVisualStyleBackColor = False
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.txtOptimalTime)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.txtChangeRate)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DarkGreen
        Me.GroupBox4.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(496, 56)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        'Label52
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(120, 24)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label52.Size = New System.Drawing.Size(104, 22)
        Me.Label52.TabIndex = 53
        Me.Label52.Text = "השגת המטרה:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtOptimalTime
        Me.txtOptimalTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOptimalTime.ForeColor = System.Drawing.Color.Black
        Me.txtOptimalTime.Location = New System.Drawing.Point(72, 24)
        Me.txtOptimalTime.Name = "txtOptimalTime"
        Me.txtOptimalTime.ReadOnly = True
        Me.txtOptimalTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOptimalTime.Size = New System.Drawing.Size(48, 22)
        Me.txtOptimalTime.TabIndex = 52
        Me.txtOptimalTime.Tag = ""
        Me.txtOptimalTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label29
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(416, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(72, 22)
        Me.Label29.TabIndex = 53
        Me.Label29.Text = "קצב שינוי:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtChangeRate
        Me.txtChangeRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtChangeRate.ForeColor = System.Drawing.Color.Black
        Me.txtChangeRate.Location = New System.Drawing.Point(240, 24)
        Me.txtChangeRate.Name = "txtChangeRate"
        Me.txtChangeRate.ReadOnly = True
        Me.txtChangeRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChangeRate.Size = New System.Drawing.Size(176, 22)
        Me.txtChangeRate.TabIndex = 52
        Me.txtChangeRate.Tag = ""
        Me.txtChangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label53
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(8, 24)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label53.Size = New System.Drawing.Size(48, 22)
        Me.Label53.TabIndex = 53
        Me.Label53.Text = "שבועות"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'grpBalance
        Me.grpBalance.BackColor = System.Drawing.Color.Gainsboro
        Me.grpBalance.Controls.Add(Me.btnFatPlus)
        Me.grpBalance.Controls.Add(Me.txtOldFat)
        Me.grpBalance.Controls.Add(Me.Label13)
        Me.grpBalance.Controls.Add(Me.txtCalcRMR)
        Me.grpBalance.Controls.Add(Me.Label44)
        Me.grpBalance.Controls.Add(Me.txtOptimalFat)
        Me.grpBalance.Controls.Add(Me.txtNewWeight)
        Me.grpBalance.Controls.Add(Me.Label16)
        Me.grpBalance.Controls.Add(Me.txtOldWeight)
        Me.grpBalance.Controls.Add(Me.Label22)
        Me.grpBalance.Controls.Add(Me.Label23)
        Me.grpBalance.Controls.Add(Me.btnFatMinus)
        Me.grpBalance.Controls.Add(Me.btnFatCopy)
        Me.grpBalance.Controls.Add(Me.Button6)
        Me.grpBalance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBalance.ForeColor = System.Drawing.Color.Black
        Me.grpBalance.Location = New System.Drawing.Point(8, 8)
        Me.grpBalance.Name = "grpBalance"
        Me.grpBalance.Size = New System.Drawing.Size(496, 120)
        Me.grpBalance.TabIndex = 3
        Me.grpBalance.TabStop = False
        Me.grpBalance.Text = "ריכוז מדדים"
        'btnFatPlus
        Me.btnFatPlus.BackColor = System.Drawing.Color.Maroon
        Me.btnFatPlus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFatPlus.ForeColor = System.Drawing.Color.White
        Me.btnFatPlus.Location = New System.Drawing.Point(152, 40)
        Me.btnFatPlus.Name = "btnFatPlus"
        Me.btnFatPlus.Size = New System.Drawing.Size(16, 16)
        Me.btnFatPlus.TabIndex = 61
        Me.btnFatPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnFatPlus, "הוספה")
        Me.btnFatPlus.UseCompatibleTextRendering = True
        Me.btnFatPlus.UseVisualStyleBackColor = False
        'txtOldFat
        Me.txtOldFat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOldFat.Location = New System.Drawing.Point(328, 40)
        Me.txtOldFat.Name = "txtOldFat"
        Me.txtOldFat.ReadOnly = True
        Me.txtOldFat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldFat.Size = New System.Drawing.Size(48, 22)
        Me.txtOldFat.TabIndex = 60
        Me.txtOldFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label13
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(384, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(96, 22)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "RMR:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCalcRMR
        Me.txtCalcRMR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtCalcRMR.Location = New System.Drawing.Point(328, 88)
        Me.txtCalcRMR.Name = "txtCalcRMR"
        Me.txtCalcRMR.ReadOnly = True
        Me.txtCalcRMR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCalcRMR.Size = New System.Drawing.Size(48, 22)
        Me.txtCalcRMR.TabIndex = 0
        Me.txtCalcRMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label44
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(384, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(96, 22)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "אחוז שומן:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtOptimalFat
        Me.txtOptimalFat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOptimalFat.ForeColor = System.Drawing.Color.Black
        Me.txtOptimalFat.Location = New System.Drawing.Point(176, 40)
        Me.txtOptimalFat.Name = "txtOptimalFat"
        Me.txtOptimalFat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOptimalFat.Size = New System.Drawing.Size(48, 22)
        Me.txtOptimalFat.TabIndex = 52
        Me.txtOptimalFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNewWeight
        Me.txtNewWeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtNewWeight.ForeColor = System.Drawing.Color.Black
        Me.txtNewWeight.Location = New System.Drawing.Point(176, 64)
        Me.txtNewWeight.Name = "txtNewWeight"
        Me.txtNewWeight.Size = New System.Drawing.Size(48, 22)
        Me.txtNewWeight.TabIndex = 52
        Me.txtNewWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label16
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(384, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(96, 22)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "משקל:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtOldWeight
        Me.txtOldWeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtOldWeight.Location = New System.Drawing.Point(328, 64)
        Me.txtOldWeight.Name = "txtOldWeight"
        Me.txtOldWeight.ReadOnly = True
        Me.txtOldWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldWeight.Size = New System.Drawing.Size(48, 22)
        Me.txtOldWeight.TabIndex = 60
        Me.txtOldWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(328, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(48, 22)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "נוכחי"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(176, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(48, 22)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "מומלץ"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnFatMinus
        Me.btnFatMinus.BackColor = System.Drawing.Color.Maroon
        Me.btnFatMinus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFatMinus.ForeColor = System.Drawing.Color.White
        Me.btnFatMinus.Location = New System.Drawing.Point(232, 40)
        Me.btnFatMinus.Name = "btnFatMinus"
        Me.btnFatMinus.Size = New System.Drawing.Size(16, 16)
        Me.btnFatMinus.TabIndex = 61
        Me.btnFatMinus.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnFatMinus, "הפחתה")
        Me.btnFatMinus.UseCompatibleTextRendering = True
        Me.btnFatMinus.UseVisualStyleBackColor = False
        'btnFatCopy
        Me.btnFatCopy.BackColor = System.Drawing.Color.Maroon
        Me.btnFatCopy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFatCopy.ForeColor = System.Drawing.Color.White
        Me.btnFatCopy.Location = New System.Drawing.Point(272, 40)
        Me.btnFatCopy.Name = "btnFatCopy"
        Me.btnFatCopy.Size = New System.Drawing.Size(32, 16)
        Me.btnFatCopy.TabIndex = 71
        Me.btnFatCopy.TabStop = False
        Me.btnFatCopy.Text = "=>"
        Me.ToolTip1.SetToolTip(Me.btnFatCopy, "העתק ערך נוכחי")
        Me.btnFatCopy.UseCompatibleTextRendering = True
        Me.btnFatCopy.UseVisualStyleBackColor = False
        'Button6
        Me.Button6.BackColor = System.Drawing.Color.Maroon
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(8, 40)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(128, 20)
        Me.Button6.TabIndex = 71
        Me.Button6.TabStop = False
        Me.Button6.Text = "המלצת המערכת"
        Me.ToolTip1.SetToolTip(Me.Button6, "העתק את המלצת המערכת")
        Me.Button6.UseCompatibleTextRendering = True
        Me.Button6.UseVisualStyleBackColor = False
        'tbpMeasurement
        Me.tbpMeasurement.BackColor = System.Drawing.Color.Gray
        Me.tbpMeasurement.Controls.Add(Me.grpComments)
        Me.tbpMeasurement.Controls.Add(Me.dtpMeasurementAddDate)
        Me.tbpMeasurement.Controls.Add(Me.lblMeasurementAddDate)
        Me.tbpMeasurement.Controls.Add(Me.Group2)
        Me.tbpMeasurement.Location = New System.Drawing.Point(4, 33)
        Me.tbpMeasurement.Name = "tbpMeasurement"
        Me.tbpMeasurement.Size = New System.Drawing.Size(512, 523)
        Me.tbpMeasurement.TabIndex = 0
        Me.tbpMeasurement.Text = "מדידות"
        'grpComments
        Me.grpComments.BackColor = System.Drawing.Color.Gainsboro
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpComments.ForeColor = System.Drawing.Color.Black
        Me.grpComments.Location = New System.Drawing.Point(8, 32)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(496, 240)
        Me.grpComments.TabIndex = 55
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "הערות"
        'txtComments
        Me.txtComments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtComments.Location = New System.Drawing.Point(8, 16)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComments.Size = New System.Drawing.Size(480, 216)
        Me.txtComments.TabIndex = 6
        'dtpMeasurementAddDate
        Me.dtpMeasurementAddDate.CustomFormat = "H:mm MMMM dd, yyyy - dddd"
        Me.dtpMeasurementAddDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtpMeasurementAddDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMeasurementAddDate.Location = New System.Drawing.Point(152, 8)
        Me.dtpMeasurementAddDate.Name = "dtpMeasurementAddDate"
        Me.dtpMeasurementAddDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dtpMeasurementAddDate.Size = New System.Drawing.Size(208, 20)
        Me.dtpMeasurementAddDate.TabIndex = 0
        Me.dtpMeasurementAddDate.Value = New Date(1990, 1, 1, 0, 0, 0, 0)
        'lblMeasurementAddDate
        Me.lblMeasurementAddDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMeasurementAddDate.Location = New System.Drawing.Point(376, 8)
        Me.lblMeasurementAddDate.Name = "lblMeasurementAddDate"
        Me.lblMeasurementAddDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMeasurementAddDate.Size = New System.Drawing.Size(88, 20)
        Me.lblMeasurementAddDate.TabIndex = 54
        Me.lblMeasurementAddDate.Text = "תאריך מדידה:"
        Me.lblMeasurementAddDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Group2
        Me.Group2.BackColor = System.Drawing.Color.Gainsboro
        Me.Group2.Controls.Add(Me.grpMethods)
        Me.Group2.Controls.Add(Me.grpScopes)
        Me.Group2.Controls.Add(Me.gpbMeasurementDetails)
        Me.Group2.Controls.Add(Me.grpHW)
        Me.Group2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group2.ForeColor = System.Drawing.Color.Black
        Me.Group2.Location = New System.Drawing.Point(8, 272)
        Me.Group2.Name = "Group2"
        Me.Group2.Size = New System.Drawing.Size(496, 256)
        Me.Group2.TabIndex = 1
        Me.Group2.TabStop = False
        Me.Group2.Text = "אנטרומפומטריה"
        'grpMethods
        Me.grpMethods.BackColor = System.Drawing.Color.Gainsboro
        Me.grpMethods.Controls.Add(Me.lstvMethods)
        Me.grpMethods.Controls.Add(Me.Button7)
        Me.grpMethods.Controls.Add(Me.txtMethodsAverage)
        Me.grpMethods.Controls.Add(Me.Label5)
        Me.grpMethods.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMethods.ForeColor = System.Drawing.Color.Black
        Me.grpMethods.Location = New System.Drawing.Point(8, 256)
        Me.grpMethods.Name = "grpMethods"
        Me.grpMethods.Size = New System.Drawing.Size(480, 128)
        Me.grpMethods.TabIndex = 3
        Me.grpMethods.TabStop = False
        Me.grpMethods.Text = "שיטות מדידה נוספות"
        Me.grpMethods.Visible = False
        'lstvMethods
        Me.lstvMethods.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.lstvMethods.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvMethods.FullRowSelect = True
        Me.lstvMethods.GridLines = True
        Me.lstvMethods.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvMethods.HideSelection = False
        Me.lstvMethods.Location = New System.Drawing.Point(216, 24)
        Me.lstvMethods.MultiSelect = False
        Me.lstvMethods.Name = "lstvMethods"
        Me.lstvMethods.Size = New System.Drawing.Size(200, 96)
        Me.lstvMethods.TabIndex = 0
        Me.lstvMethods.UseCompatibleStateImageBehavior = False
        Me.lstvMethods.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "ערך"
        Me.ColumnHeader1.Width = 0
        'ColumnHeader3
        Me.ColumnHeader3.Text = "ערך"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 49
        'ColumnHeader2
        Me.ColumnHeader2.Text = "שיטת מדידה"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 116
        'Button7
        Me.Button7.BackColor = System.Drawing.Color.Maroon
        Me.Button7.ContextMenu = Me.MenuMethods
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(8, 16)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 24)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "x"
        Me.ToolTip1.SetToolTip(Me.Button7, "נקה והסתר שיטות מדידה נוספות")
        Me.Button7.UseVisualStyleBackColor = False
        'MenuMethods
        Me.MenuMethods.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        'MenuItem1
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "6100"
        'MenuItem2
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "1100"
        'MenuItem3
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "RenlaLix"
        'MenuItem4
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "לפי היקפים"
        'MenuItem5
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "קליפר"
        'MenuItem6
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "Multi-Nurse"
        'txtMethodsAverage
        Me.txtMethodsAverage.ForeColor = System.Drawing.Color.Black
        Me.txtMethodsAverage.Location = New System.Drawing.Point(64, 88)
        Me.txtMethodsAverage.Name = "txtMethodsAverage"
        Me.txtMethodsAverage.ReadOnly = True
        Me.txtMethodsAverage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMethodsAverage.Size = New System.Drawing.Size(48, 25)
        Me.txtMethodsAverage.TabIndex = 1
        Me.txtMethodsAverage.TabStop = False
        Me.txtMethodsAverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(120, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(64, 22)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ממוצע:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpScopes
        Me.grpScopes.BackColor = System.Drawing.Color.Gainsboro
        Me.grpScopes.Controls.Add(Me.txtScopeButtox)
        Me.grpScopes.Controls.Add(Me.Label45)
        Me.grpScopes.Controls.Add(Me.txtScopeForearm)
        Me.grpScopes.Controls.Add(Me.Label46)
        Me.grpScopes.Controls.Add(Me.txtScopeThighs)
        Me.grpScopes.Controls.Add(Me.Label2)
        Me.grpScopes.Controls.Add(Me.txtScopeAbdomen)
        Me.grpScopes.Controls.Add(Me.Label10)
        Me.grpScopes.Controls.Add(Me.txtScopeArmRested)
        Me.grpScopes.Controls.Add(Me.Label12)
        Me.grpScopes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScopes.ForeColor = System.Drawing.Color.Black
        Me.grpScopes.Location = New System.Drawing.Point(8, 24)
        Me.grpScopes.Name = "grpScopes"
        Me.grpScopes.Size = New System.Drawing.Size(480, 96)
        Me.grpScopes.TabIndex = 0
        Me.grpScopes.TabStop = False
        Me.grpScopes.Text = "היקפים (ס""מ)"
        'txtScopeButtox
        Me.txtScopeButtox.ForeColor = System.Drawing.Color.Black
        Me.txtScopeButtox.Location = New System.Drawing.Point(216, 64)
        Me.txtScopeButtox.Name = "txtScopeButtox"
        Me.txtScopeButtox.Size = New System.Drawing.Size(48, 22)
        Me.txtScopeButtox.TabIndex = 4
        Me.txtScopeButtox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label45
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(272, 64)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(42, 22)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "ישבן:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtScopeForearm
        Me.txtScopeForearm.ForeColor = System.Drawing.Color.Black
        Me.txtScopeForearm.Location = New System.Drawing.Point(368, 24)
        Me.txtScopeForearm.Name = "txtScopeForearm"
        Me.txtScopeForearm.Size = New System.Drawing.Size(48, 22)
        Me.txtScopeForearm.TabIndex = 0
        Me.txtScopeForearm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label46
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(424, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(42, 22)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "אמה:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtScopeThighs
        Me.txtScopeThighs.ForeColor = System.Drawing.Color.Black
        Me.txtScopeThighs.Location = New System.Drawing.Point(64, 24)
        Me.txtScopeThighs.Name = "txtScopeThighs"
        Me.txtScopeThighs.Size = New System.Drawing.Size(48, 22)
        Me.txtScopeThighs.TabIndex = 2
        Me.txtScopeThighs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(120, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 22)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "ירך:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtScopeAbdomen
        Me.txtScopeAbdomen.ForeColor = System.Drawing.Color.Black
        Me.txtScopeAbdomen.Location = New System.Drawing.Point(216, 24)
        Me.txtScopeAbdomen.Name = "txtScopeAbdomen"
        Me.txtScopeAbdomen.Size = New System.Drawing.Size(48, 22)
        Me.txtScopeAbdomen.TabIndex = 1
        Me.txtScopeAbdomen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(272, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 22)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "בטן:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtScopeArmRested
        Me.txtScopeArmRested.ForeColor = System.Drawing.Color.Black
        Me.txtScopeArmRested.Location = New System.Drawing.Point(368, 64)
        Me.txtScopeArmRested.Name = "txtScopeArmRested"
        Me.txtScopeArmRested.Size = New System.Drawing.Size(48, 22)
        Me.txtScopeArmRested.TabIndex = 3
        Me.txtScopeArmRested.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label12
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(424, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 22)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "זרוע:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'gpbMeasurementDetails
        Me.gpbMeasurementDetails.BackColor = System.Drawing.Color.Gainsboro
        Me.gpbMeasurementDetails.Controls.Add(Me.txtWater)
        Me.gpbMeasurementDetails.Controls.Add(Me.Label47)
        Me.gpbMeasurementDetails.Controls.Add(Me.btnReadBodyFat)
        Me.gpbMeasurementDetails.Controls.Add(Me.txtBodyFat)
        Me.gpbMeasurementDetails.Controls.Add(Me.lblBodyFat)
        Me.gpbMeasurementDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbMeasurementDetails.ForeColor = System.Drawing.Color.Black
        Me.gpbMeasurementDetails.Location = New System.Drawing.Point(8, 192)
        Me.gpbMeasurementDetails.Name = "gpbMeasurementDetails"
        Me.gpbMeasurementDetails.Size = New System.Drawing.Size(480, 56)
        Me.gpbMeasurementDetails.TabIndex = 2
        Me.gpbMeasurementDetails.TabStop = False
        Me.gpbMeasurementDetails.Text = "הרכב גוף"
        'txtWater
        Me.txtWater.ForeColor = System.Drawing.Color.Black
        Me.txtWater.Location = New System.Drawing.Point(368, 24)
        Me.txtWater.Name = "txtWater"
        Me.txtWater.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtWater.Size = New System.Drawing.Size(48, 22)
        Me.txtWater.TabIndex = 0
        Me.txtWater.TabStop = False
        Me.txtWater.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label47
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(416, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label47.Size = New System.Drawing.Size(56, 22)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "אחוז מים:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnReadBodyFat
        Me.btnReadBodyFat.BackColor = System.Drawing.Color.Maroon
        Me.btnReadBodyFat.ContextMenu = Me.MenuMethods
        Me.btnReadBodyFat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnReadBodyFat.ForeColor = System.Drawing.Color.White
        Me.btnReadBodyFat.Location = New System.Drawing.Point(32, 24)
        Me.btnReadBodyFat.Name = "btnReadBodyFat"
        Me.btnReadBodyFat.Size = New System.Drawing.Size(144, 24)
        Me.btnReadBodyFat.TabIndex = 2
        Me.btnReadBodyFat.Text = "ביצוע מדידה ממכשיר"
        Me.ToolTip1.SetToolTip(Me.btnReadBodyFat, "קליק ימני לבחירת שיטת המדידה")
        Me.btnReadBodyFat.UseVisualStyleBackColor = False
        'txtBodyFat
        Me.txtBodyFat.ForeColor = System.Drawing.Color.Black
        Me.txtBodyFat.Location = New System.Drawing.Point(216, 24)
        Me.txtBodyFat.Name = "txtBodyFat"
        Me.txtBodyFat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBodyFat.Size = New System.Drawing.Size(48, 22)
        Me.txtBodyFat.TabIndex = 1
        Me.txtBodyFat.TabStop = False
        Me.txtBodyFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblBodyFat
        Me.lblBodyFat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBodyFat.ForeColor = System.Drawing.Color.Black
        Me.lblBodyFat.Location = New System.Drawing.Point(272, 24)
        Me.lblBodyFat.Name = "lblBodyFat"
        Me.lblBodyFat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBodyFat.Size = New System.Drawing.Size(64, 22)
        Me.lblBodyFat.TabIndex = 0
        Me.lblBodyFat.Text = "אחוז שומן:"
        Me.lblBodyFat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpHW
        Me.grpHW.BackColor = System.Drawing.Color.Gainsboro
        Me.grpHW.Controls.Add(Me.Label51)
        Me.grpHW.Controls.Add(Me.txtBMR)
        Me.grpHW.Controls.Add(Me.txtHeight)
        Me.grpHW.Controls.Add(Me.Label3)
        Me.grpHW.Controls.Add(Me.lblHeight)
        Me.grpHW.Controls.Add(Me.txtWeight)
        Me.grpHW.Controls.Add(Me.Label4)
        Me.grpHW.Controls.Add(Me.lblWeight)
        Me.grpHW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHW.ForeColor = System.Drawing.Color.Black
        Me.grpHW.Location = New System.Drawing.Point(8, 128)
        Me.grpHW.Name = "grpHW"
        Me.grpHW.Size = New System.Drawing.Size(480, 56)
        Me.grpHW.TabIndex = 1
        Me.grpHW.TabStop = False
        'Label51
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(120, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label51.Size = New System.Drawing.Size(48, 22)
        Me.Label51.TabIndex = 65
        Me.Label51.Text = "RMR:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtBMR
        Me.txtBMR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtBMR.ForeColor = System.Drawing.Color.Black
        Me.txtBMR.Location = New System.Drawing.Point(64, 24)
        Me.txtBMR.Name = "txtBMR"
        Me.txtBMR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBMR.Size = New System.Drawing.Size(48, 22)
        Me.txtBMR.TabIndex = 2
        Me.txtBMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtHeight
        Me.txtHeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtHeight.ForeColor = System.Drawing.Color.Black
        Me.txtHeight.Location = New System.Drawing.Point(368, 24)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHeight.Size = New System.Drawing.Size(48, 22)
        Me.txtHeight.TabIndex = 0
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(320, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(42, 22)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "ס""מ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblHeight
        Me.lblHeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHeight.ForeColor = System.Drawing.Color.Black
        Me.lblHeight.Location = New System.Drawing.Point(424, 24)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHeight.Size = New System.Drawing.Size(42, 22)
        Me.lblHeight.TabIndex = 51
        Me.lblHeight.Text = "גובה:"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtWeight
        Me.txtWeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtWeight.ForeColor = System.Drawing.Color.Black
        Me.txtWeight.Location = New System.Drawing.Point(216, 24)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtWeight.Size = New System.Drawing.Size(48, 22)
        Me.txtWeight.TabIndex = 1
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(168, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(42, 22)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "ק""ג"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblWeight
        Me.lblWeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWeight.ForeColor = System.Drawing.Color.Black
        Me.lblWeight.Location = New System.Drawing.Point(272, 24)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblWeight.Size = New System.Drawing.Size(48, 22)
        Me.lblWeight.TabIndex = 1
        Me.lblWeight.Text = "משקל:"
        Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.Gray
        Me.TabPage1.Controls.Add(Me.grpCustom1)
        Me.TabPage1.Controls.Add(Me.grpAerobicAbility)
        Me.TabPage1.Controls.Add(Me.gpbStamina)
        Me.TabPage1.Location = New System.Drawing.Point(4, 33)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(512, 523)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "מדדי כושר גופני"
        'grpCustom1
        Me.grpCustom1.BackColor = System.Drawing.Color.Gainsboro
        Me.grpCustom1.Controls.Add(Me.txtCustomData3)
        Me.grpCustom1.Controls.Add(Me.lblCustomData3)
        Me.grpCustom1.Controls.Add(Me.txtCustomData2)
        Me.grpCustom1.Controls.Add(Me.lblCustomData2)
        Me.grpCustom1.Controls.Add(Me.txtCustomData1)
        Me.grpCustom1.Controls.Add(Me.lblCustomData1)
        Me.grpCustom1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustom1.ForeColor = System.Drawing.Color.Black
        Me.grpCustom1.Location = New System.Drawing.Point(8, 344)
        Me.grpCustom1.Name = "grpCustom1"
        Me.grpCustom1.Size = New System.Drawing.Size(496, 80)
        Me.grpCustom1.TabIndex = 40
        Me.grpCustom1.TabStop = False
        Me.grpCustom1.Text = "מדדים נוספים"
        'txtCustomData3
        Me.txtCustomData3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtCustomData3.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData3.Location = New System.Drawing.Point(64, 32)
        Me.txtCustomData3.Name = "txtCustomData3"
        Me.txtCustomData3.Size = New System.Drawing.Size(48, 22)
        Me.txtCustomData3.TabIndex = 22
        Me.txtCustomData3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData3
        Me.lblCustomData3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData3.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData3.Location = New System.Drawing.Point(112, 32)
        Me.lblCustomData3.Name = "lblCustomData3"
        Me.lblCustomData3.Size = New System.Drawing.Size(56, 22)
        Me.lblCustomData3.TabIndex = 24
        Me.lblCustomData3.Text = "נתון:"
        Me.lblCustomData3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomData2
        Me.txtCustomData2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtCustomData2.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData2.Location = New System.Drawing.Point(216, 32)
        Me.txtCustomData2.Name = "txtCustomData2"
        Me.txtCustomData2.Size = New System.Drawing.Size(48, 22)
        Me.txtCustomData2.TabIndex = 21
        Me.txtCustomData2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData2
        Me.lblCustomData2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData2.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData2.Location = New System.Drawing.Point(264, 32)
        Me.lblCustomData2.Name = "lblCustomData2"
        Me.lblCustomData2.Size = New System.Drawing.Size(56, 22)
        Me.lblCustomData2.TabIndex = 23
        Me.lblCustomData2.Text = "נתון:"
        Me.lblCustomData2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomData1
        Me.txtCustomData1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtCustomData1.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData1.Location = New System.Drawing.Point(368, 32)
        Me.txtCustomData1.Name = "txtCustomData1"
        Me.txtCustomData1.Size = New System.Drawing.Size(48, 22)
        Me.txtCustomData1.TabIndex = 20
        Me.txtCustomData1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData1
        Me.lblCustomData1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData1.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData1.Location = New System.Drawing.Point(424, 32)
        Me.lblCustomData1.Name = "lblCustomData1"
        Me.lblCustomData1.Size = New System.Drawing.Size(56, 22)
        Me.lblCustomData1.TabIndex = 19
        Me.lblCustomData1.Text = "נתון:"
        Me.lblCustomData1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpAerobicAbility
        Me.grpAerobicAbility.BackColor = System.Drawing.Color.Gainsboro
        Me.grpAerobicAbility.Controls.Add(Me.Button5)
        Me.grpAerobicAbility.Controls.Add(Me.txtAerobicVo2Max)
        Me.grpAerobicAbility.Controls.Add(Me.Label48)
        Me.grpAerobicAbility.Controls.Add(Me.Label31)
        Me.grpAerobicAbility.Controls.Add(Me.txtAerobicTargetPulse)
        Me.grpAerobicAbility.Controls.Add(Me.Label32)
        Me.grpAerobicAbility.Controls.Add(Me.txtAerobicRank)
        Me.grpAerobicAbility.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAerobicAbility.ForeColor = System.Drawing.Color.Black
        Me.grpAerobicAbility.Location = New System.Drawing.Point(8, 200)
        Me.grpAerobicAbility.Name = "grpAerobicAbility"
        Me.grpAerobicAbility.Size = New System.Drawing.Size(496, 128)
        Me.grpAerobicAbility.TabIndex = 39
        Me.grpAerobicAbility.TabStop = False
        Me.grpAerobicAbility.Text = "יכולת אירובית"
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.Maroon
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(72, 80)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(160, 26)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "מבחן"
        Me.Button5.UseVisualStyleBackColor = False
        'txtAerobicVo2Max
        Me.txtAerobicVo2Max.ForeColor = System.Drawing.Color.Black
        Me.txtAerobicVo2Max.Location = New System.Drawing.Point(296, 32)
        Me.txtAerobicVo2Max.Name = "txtAerobicVo2Max"
        Me.txtAerobicVo2Max.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAerobicVo2Max.Size = New System.Drawing.Size(64, 25)
        Me.txtAerobicVo2Max.TabIndex = 4
        Me.txtAerobicVo2Max.TabStop = False
        Me.txtAerobicVo2Max.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label48
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(368, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label48.Size = New System.Drawing.Size(88, 26)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Vo2Max:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label31
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(144, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(120, 26)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "המלצה לדופק אימון :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtAerobicTargetPulse
        Me.txtAerobicTargetPulse.ForeColor = System.Drawing.Color.Black
        Me.txtAerobicTargetPulse.Location = New System.Drawing.Point(72, 32)
        Me.txtAerobicTargetPulse.Name = "txtAerobicTargetPulse"
        Me.txtAerobicTargetPulse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAerobicTargetPulse.Size = New System.Drawing.Size(64, 25)
        Me.txtAerobicTargetPulse.TabIndex = 4
        Me.txtAerobicTargetPulse.TabStop = False
        Me.txtAerobicTargetPulse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label32
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(368, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(88, 26)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "הערכה:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtAerobicRank
        Me.txtAerobicRank.ForeColor = System.Drawing.Color.Black
        Me.txtAerobicRank.Location = New System.Drawing.Point(296, 80)
        Me.txtAerobicRank.Name = "txtAerobicRank"
        Me.txtAerobicRank.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAerobicRank.Size = New System.Drawing.Size(64, 25)
        Me.txtAerobicRank.TabIndex = 4
        Me.txtAerobicRank.TabStop = False
        Me.txtAerobicRank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'gpbStamina
        Me.gpbStamina.BackColor = System.Drawing.Color.Gainsboro
        Me.gpbStamina.Controls.Add(Me.Label19)
        Me.gpbStamina.Controls.Add(Me.txtElasticityRange)
        Me.gpbStamina.Controls.Add(Me.lblElasticityRange)
        Me.gpbStamina.Controls.Add(Me.Label18)
        Me.gpbStamina.Controls.Add(Me.txtLungCapacity)
        Me.gpbStamina.Controls.Add(Me.lblLungCapacity)
        Me.gpbStamina.Controls.Add(Me.Label17)
        Me.gpbStamina.Controls.Add(Me.txtHandGrip)
        Me.gpbStamina.Controls.Add(Me.lblHandGrip)
        Me.gpbStamina.Controls.Add(Me.txtPushups)
        Me.gpbStamina.Controls.Add(Me.lblPushups)
        Me.gpbStamina.Controls.Add(Me.txtSitUps)
        Me.gpbStamina.Controls.Add(Me.lblSitUps)
        Me.gpbStamina.Controls.Add(Me.Label7)
        Me.gpbStamina.Controls.Add(Me.txtResponseTime)
        Me.gpbStamina.Controls.Add(Me.Label9)
        Me.gpbStamina.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbStamina.ForeColor = System.Drawing.Color.Black
        Me.gpbStamina.Location = New System.Drawing.Point(8, 16)
        Me.gpbStamina.Name = "gpbStamina"
        Me.gpbStamina.Size = New System.Drawing.Size(496, 167)
        Me.gpbStamina.TabIndex = 38
        Me.gpbStamina.TabStop = False
        Me.gpbStamina.Text = "כוח וסיבולת שרירי הגוף "
        'Label19
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(16, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 22)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "ס""מ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtElasticityRange
        Me.txtElasticityRange.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtElasticityRange.ForeColor = System.Drawing.Color.Black
        Me.txtElasticityRange.Location = New System.Drawing.Point(72, 112)
        Me.txtElasticityRange.Name = "txtElasticityRange"
        Me.txtElasticityRange.Size = New System.Drawing.Size(64, 22)
        Me.txtElasticityRange.TabIndex = 5
        Me.txtElasticityRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblElasticityRange
        Me.lblElasticityRange.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblElasticityRange.ForeColor = System.Drawing.Color.Black
        Me.lblElasticityRange.Location = New System.Drawing.Point(144, 112)
        Me.lblElasticityRange.Name = "lblElasticityRange"
        Me.lblElasticityRange.Size = New System.Drawing.Size(80, 22)
        Me.lblElasticityRange.TabIndex = 10
        Me.lblElasticityRange.Text = "טווח גמישות:"
        Me.lblElasticityRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label18
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(16, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 22)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "cc/100"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtLungCapacity
        Me.txtLungCapacity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtLungCapacity.ForeColor = System.Drawing.Color.Black
        Me.txtLungCapacity.Location = New System.Drawing.Point(72, 72)
        Me.txtLungCapacity.Name = "txtLungCapacity"
        Me.txtLungCapacity.Size = New System.Drawing.Size(64, 22)
        Me.txtLungCapacity.TabIndex = 3
        Me.txtLungCapacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblLungCapacity
        Me.lblLungCapacity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLungCapacity.ForeColor = System.Drawing.Color.Black
        Me.lblLungCapacity.Location = New System.Drawing.Point(144, 72)
        Me.lblLungCapacity.Name = "lblLungCapacity"
        Me.lblLungCapacity.Size = New System.Drawing.Size(80, 22)
        Me.lblLungCapacity.TabIndex = 7
        Me.lblLungCapacity.Text = "נפח ריאות:"
        Me.lblLungCapacity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label17
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(16, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 22)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "ק""ג"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtHandGrip
        Me.txtHandGrip.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtHandGrip.ForeColor = System.Drawing.Color.Black
        Me.txtHandGrip.Location = New System.Drawing.Point(72, 32)
        Me.txtHandGrip.Name = "txtHandGrip"
        Me.txtHandGrip.Size = New System.Drawing.Size(64, 22)
        Me.txtHandGrip.TabIndex = 1
        Me.txtHandGrip.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblHandGrip
        Me.lblHandGrip.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHandGrip.ForeColor = System.Drawing.Color.Black
        Me.lblHandGrip.Location = New System.Drawing.Point(144, 32)
        Me.lblHandGrip.Name = "lblHandGrip"
        Me.lblHandGrip.Size = New System.Drawing.Size(80, 22)
        Me.lblHandGrip.TabIndex = 4
        Me.lblHandGrip.Text = "אחיזת יד:"
        Me.lblHandGrip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPushups
        Me.txtPushups.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPushups.ForeColor = System.Drawing.Color.Black
        Me.txtPushups.Location = New System.Drawing.Point(296, 72)
        Me.txtPushups.Name = "txtPushups"
        Me.txtPushups.Size = New System.Drawing.Size(64, 22)
        Me.txtPushups.TabIndex = 2
        Me.txtPushups.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblPushups
        Me.lblPushups.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPushups.ForeColor = System.Drawing.Color.Black
        Me.lblPushups.Location = New System.Drawing.Point(368, 72)
        Me.lblPushups.Name = "lblPushups"
        Me.lblPushups.Size = New System.Drawing.Size(88, 22)
        Me.lblPushups.TabIndex = 2
        Me.lblPushups.Text = "שכיבות שמיכה:"
        Me.lblPushups.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtSitUps
        Me.txtSitUps.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtSitUps.ForeColor = System.Drawing.Color.Black
        Me.txtSitUps.Location = New System.Drawing.Point(296, 32)
        Me.txtSitUps.Name = "txtSitUps"
        Me.txtSitUps.Size = New System.Drawing.Size(64, 22)
        Me.txtSitUps.TabIndex = 0
        Me.txtSitUps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblSitUps
        Me.lblSitUps.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSitUps.ForeColor = System.Drawing.Color.Black
        Me.lblSitUps.Location = New System.Drawing.Point(368, 32)
        Me.lblSitUps.Name = "lblSitUps"
        Me.lblSitUps.Size = New System.Drawing.Size(88, 22)
        Me.lblSitUps.TabIndex = 0
        Me.lblSitUps.Text = "כפיפות בטן:"
        Me.lblSitUps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(240, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(56, 22)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "יחידות"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtResponseTime
        Me.txtResponseTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtResponseTime.ForeColor = System.Drawing.Color.Black
        Me.txtResponseTime.Location = New System.Drawing.Point(296, 112)
        Me.txtResponseTime.Name = "txtResponseTime"
        Me.txtResponseTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtResponseTime.Size = New System.Drawing.Size(64, 22)
        Me.txtResponseTime.TabIndex = 4
        Me.txtResponseTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label9
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(368, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(88, 22)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "זמן תגובה:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'tbpMedical
        Me.tbpMedical.BackColor = System.Drawing.Color.Gray
        Me.tbpMedical.Controls.Add(Me.grpLabTests)
        Me.tbpMedical.Controls.Add(Me.grpECG)
        Me.tbpMedical.Controls.Add(Me.gpbHeartAndBreath)
        Me.tbpMedical.Controls.Add(Me.grpMedical)
        Me.tbpMedical.Location = New System.Drawing.Point(4, 33)
        Me.tbpMedical.Name = "tbpMedical"
        Me.tbpMedical.Size = New System.Drawing.Size(512, 523)
        Me.tbpMedical.TabIndex = 3
        Me.tbpMedical.Text = "מדדים רפואיים"
        'grpLabTests
        Me.grpLabTests.BackColor = System.Drawing.Color.Gainsboro
        Me.grpLabTests.Controls.Add(Me.GroupBox2)
        Me.grpLabTests.Controls.Add(Me.txtGlucose)
        Me.grpLabTests.Controls.Add(Me.Label24)
        Me.grpLabTests.Controls.Add(Me.txtHbA1c)
        Me.grpLabTests.Controls.Add(Me.Label30)
        Me.grpLabTests.Controls.Add(Me.cmbGlucoseUnits)
        Me.grpLabTests.Controls.Add(Me.Label6)
        Me.grpLabTests.Controls.Add(Me.txtTrig)
        Me.grpLabTests.Controls.Add(Me.Label8)
        Me.grpLabTests.Controls.Add(Me.Label35)
        Me.grpLabTests.Controls.Add(Me.Label36)
        Me.grpLabTests.Controls.Add(Me.txtB12)
        Me.grpLabTests.Controls.Add(Me.Label37)
        Me.grpLabTests.Controls.Add(Me.txtFerritin)
        Me.grpLabTests.Controls.Add(Me.Label38)
        Me.grpLabTests.Controls.Add(Me.Label39)
        Me.grpLabTests.Controls.Add(Me.Label33)
        Me.grpLabTests.Controls.Add(Me.Label40)
        Me.grpLabTests.Controls.Add(Me.txtVitaminD)
        Me.grpLabTests.Controls.Add(Me.txtFolicAcid)
        Me.grpLabTests.Controls.Add(Me.cmbHbA1cUnits)
        Me.grpLabTests.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.grpLabTests.ForeColor = System.Drawing.Color.Black
        Me.grpLabTests.Location = New System.Drawing.Point(8, 196)
        Me.grpLabTests.Name = "grpLabTests"
        Me.grpLabTests.Size = New System.Drawing.Size(496, 230)
        Me.grpLabTests.TabIndex = 2
        Me.grpLabTests.TabStop = False
        Me.grpLabTests.Text = "בדיקות מעבדה"
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox2.Controls.Add(Me.txtCholesterolLDL)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtCholesterolTotal)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtCholesterolHDL)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 56)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "כולסטרול (mg/dL)"
        'txtCholesterolLDL
        Me.txtCholesterolLDL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCholesterolLDL.ForeColor = System.Drawing.Color.Black
        Me.txtCholesterolLDL.Location = New System.Drawing.Point(16, 24)
        Me.txtCholesterolLDL.Name = "txtCholesterolLDL"
        Me.txtCholesterolLDL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCholesterolLDL.Size = New System.Drawing.Size(56, 22)
        Me.txtCholesterolLDL.TabIndex = 2
        Me.txtCholesterolLDL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(80, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "LDL:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCholesterolTotal
        Me.txtCholesterolTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCholesterolTotal.ForeColor = System.Drawing.Color.Black
        Me.txtCholesterolTotal.Location = New System.Drawing.Point(320, 24)
        Me.txtCholesterolTotal.Name = "txtCholesterolTotal"
        Me.txtCholesterolTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCholesterolTotal.Size = New System.Drawing.Size(56, 22)
        Me.txtCholesterolTotal.TabIndex = 0
        Me.txtCholesterolTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(384, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(88, 22)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "כולסטרול כללי:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCholesterolHDL
        Me.txtCholesterolHDL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCholesterolHDL.ForeColor = System.Drawing.Color.Black
        Me.txtCholesterolHDL.Location = New System.Drawing.Point(176, 24)
        Me.txtCholesterolHDL.Name = "txtCholesterolHDL"
        Me.txtCholesterolHDL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCholesterolHDL.Size = New System.Drawing.Size(56, 22)
        Me.txtCholesterolHDL.TabIndex = 1
        Me.txtCholesterolHDL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(240, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(56, 20)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "HDL:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtGlucose
        Me.txtGlucose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtGlucose.ForeColor = System.Drawing.Color.Black
        Me.txtGlucose.Location = New System.Drawing.Point(80, 88)
        Me.txtGlucose.Name = "txtGlucose"
        Me.txtGlucose.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGlucose.Size = New System.Drawing.Size(56, 22)
        Me.txtGlucose.TabIndex = 1
        Me.txtGlucose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(144, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "גלוקוז:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtHbA1c
        Me.txtHbA1c.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtHbA1c.ForeColor = System.Drawing.Color.Black
        Me.txtHbA1c.Location = New System.Drawing.Point(328, 116)
        Me.txtHbA1c.Name = "txtHbA1c"
        Me.txtHbA1c.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHbA1c.Size = New System.Drawing.Size(56, 22)
        Me.txtHbA1c.TabIndex = 3
        Me.txtHbA1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label30
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(392, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(80, 22)
        Me.Label30.TabIndex = 39
        Me.Label30.Text = "המוגלובין:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbGlucoseUnits
        Me.cmbGlucoseUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlucoseUnits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbGlucoseUnits.ForeColor = System.Drawing.Color.Black
        Me.cmbGlucoseUnits.Items.AddRange(New Object() {"mg/dl", "mmol"})
        Me.cmbGlucoseUnits.Location = New System.Drawing.Point(24, 88)
        Me.cmbGlucoseUnits.Name = "cmbGlucoseUnits"
        Me.cmbGlucoseUnits.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbGlucoseUnits.Size = New System.Drawing.Size(56, 24)
        Me.cmbGlucoseUnits.TabIndex = 2
        Me.cmbGlucoseUnits.TabStop = False
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(144, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "B12:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtTrig
        Me.txtTrig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtTrig.ForeColor = System.Drawing.Color.Black
        Me.txtTrig.Location = New System.Drawing.Point(328, 88)
        Me.txtTrig.Name = "txtTrig"
        Me.txtTrig.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTrig.Size = New System.Drawing.Size(56, 22)
        Me.txtTrig.TabIndex = 0
        Me.txtTrig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(392, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(80, 22)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "טריגליצרידים:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label35
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(16, 116)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label35.Size = New System.Drawing.Size(56, 20)
        Me.Label35.TabIndex = 27
        Me.Label35.Text = "pmol/L"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label36
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(264, 88)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label36.Size = New System.Drawing.Size(56, 20)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "mg/dL"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtB12
        Me.txtB12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtB12.ForeColor = System.Drawing.Color.Black
        Me.txtB12.Location = New System.Drawing.Point(80, 116)
        Me.txtB12.Name = "txtB12"
        Me.txtB12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtB12.Size = New System.Drawing.Size(56, 22)
        Me.txtB12.TabIndex = 5
        Me.txtB12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label37
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(144, 144)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label37.Size = New System.Drawing.Size(64, 20)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "פריטין:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtFerritin
        Me.txtFerritin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFerritin.ForeColor = System.Drawing.Color.Black
        Me.txtFerritin.Location = New System.Drawing.Point(80, 144)
        Me.txtFerritin.Name = "txtFerritin"
        Me.txtFerritin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFerritin.Size = New System.Drawing.Size(56, 22)
        Me.txtFerritin.TabIndex = 7
        Me.txtFerritin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label38
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(264, 144)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(56, 20)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "nmol/L"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label39
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(16, 144)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(56, 20)
        Me.Label39.TabIndex = 27
        Me.Label39.Text = "ng/ml"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label33
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(392, 172)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(80, 22)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "ויטמין D:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label40
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(392, 144)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(80, 22)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "חומצה פולית:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtVitaminD
        Me.txtVitaminD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtVitaminD.ForeColor = System.Drawing.Color.Black
        Me.txtVitaminD.Location = New System.Drawing.Point(328, 172)
        Me.txtVitaminD.Name = "txtVitaminD"
        Me.txtVitaminD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVitaminD.Size = New System.Drawing.Size(56, 22)
        Me.txtVitaminD.TabIndex = 6
        Me.txtVitaminD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtFolicAcid
        Me.txtFolicAcid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFolicAcid.ForeColor = System.Drawing.Color.Black
        Me.txtFolicAcid.Location = New System.Drawing.Point(328, 144)
        Me.txtFolicAcid.Name = "txtFolicAcid"
        Me.txtFolicAcid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFolicAcid.Size = New System.Drawing.Size(56, 22)
        Me.txtFolicAcid.TabIndex = 6
        Me.txtFolicAcid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbHbA1cUnits
        Me.cmbHbA1cUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHbA1cUnits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbHbA1cUnits.ForeColor = System.Drawing.Color.Black
        Me.cmbHbA1cUnits.Items.AddRange(New Object() {"gr/dL", "%"})
        Me.cmbHbA1cUnits.Location = New System.Drawing.Point(272, 116)
        Me.cmbHbA1cUnits.Name = "cmbHbA1cUnits"
        Me.cmbHbA1cUnits.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbHbA1cUnits.Size = New System.Drawing.Size(56, 24)
        Me.cmbHbA1cUnits.TabIndex = 4
        Me.cmbHbA1cUnits.TabStop = False
        'grpECG
        Me.grpECG.BackColor = System.Drawing.Color.Gainsboro
        Me.grpECG.Controls.Add(Me.cmbEcgAxe)
        Me.grpECG.Controls.Add(Me.Label11)
        Me.grpECG.Controls.Add(Me.Label21)
        Me.grpECG.Controls.Add(Me.cmbEcgShape)
        Me.grpECG.Controls.Add(Me.Label20)
        Me.grpECG.Controls.Add(Me.cmbEcgRate)
        Me.grpECG.Controls.Add(Me.chkHistory)
        Me.grpECG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.grpECG.ForeColor = System.Drawing.Color.Black
        Me.grpECG.Location = New System.Drawing.Point(8, 432)
        Me.grpECG.Name = "grpECG"
        Me.grpECG.Size = New System.Drawing.Size(496, 88)
        Me.grpECG.TabIndex = 3
        Me.grpECG.TabStop = False
        Me.grpECG.Text = "א.ק.ג."
        'cmbEcgAxe
        Me.cmbEcgAxe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEcgAxe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbEcgAxe.ForeColor = System.Drawing.Color.Black
        Me.cmbEcgAxe.Items.AddRange(New Object() {"תקין", "ימני", "סגיטלי", "שמאלי"})
        Me.cmbEcgAxe.Location = New System.Drawing.Point(24, 24)
        Me.cmbEcgAxe.Name = "cmbEcgAxe"
        Me.cmbEcgAxe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbEcgAxe.Size = New System.Drawing.Size(152, 24)
        Me.cmbEcgAxe.TabIndex = 1
        Me.cmbEcgAxe.TabStop = False
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(416, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(40, 22)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "צורה:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(184, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(40, 22)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "ציר:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbEcgShape
        Me.cmbEcgShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEcgShape.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbEcgShape.ForeColor = System.Drawing.Color.Black
        Me.cmbEcgShape.Items.AddRange(New Object() {"תקינה", "IRBBB", "LBBB", "RBBB", "WPW", "הפרעות הולכה תוך חדריות לא ספציפיות", "קיצוץ גלי R", "הזנת הערה חדשה"})
        Me.cmbEcgShape.Location = New System.Drawing.Point(264, 56)
        Me.cmbEcgShape.Name = "cmbEcgShape"
        Me.cmbEcgShape.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbEcgShape.Size = New System.Drawing.Size(152, 24)
        Me.cmbEcgShape.TabIndex = 2
        Me.cmbEcgShape.TabStop = False
        'Label20
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(416, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(40, 22)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "קצב:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbEcgRate
        Me.cmbEcgRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEcgRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbEcgRate.ForeColor = System.Drawing.Color.Black
        Me.cmbEcgRate.Items.AddRange(New Object() {"NSR", "היפוך גלי T ב L3", "סינוס אריטמיה", "סינוס ברדיקרדיה", "סינוס טכיקרדיה", "הזנת הערה חדשה"})
        Me.cmbEcgRate.Location = New System.Drawing.Point(264, 24)
        Me.cmbEcgRate.Name = "cmbEcgRate"
        Me.cmbEcgRate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbEcgRate.Size = New System.Drawing.Size(152, 24)
        Me.cmbEcgRate.TabIndex = 0
        Me.cmbEcgRate.TabStop = False
        'chkHistory
        Me.chkHistory.BackColor = System.Drawing.Color.Red
        Me.chkHistory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHistory.ForeColor = System.Drawing.Color.Black
        Me.chkHistory.Location = New System.Drawing.Point(48, 64)
        Me.chkHistory.Name = "chkHistory"
        Me.chkHistory.Size = New System.Drawing.Size(144, 24)
        Me.chkHistory.TabIndex = 61
        Me.chkHistory.Text = "היסטוריה משפחתית"
        Me.chkHistory.UseVisualStyleBackColor = False
        Me.chkHistory.Visible = False
        'gpbHeartAndBreath
        Me.gpbHeartAndBreath.BackColor = System.Drawing.Color.Gainsboro
        Me.gpbHeartAndBreath.Controls.Add(Me.Label14)
        Me.gpbHeartAndBreath.Controls.Add(Me.txtPulse)
        Me.gpbHeartAndBreath.Controls.Add(Me.Label15)
        Me.gpbHeartAndBreath.Controls.Add(Me.lblDiastolicPressureUnit)
        Me.gpbHeartAndBreath.Controls.Add(Me.lblSystolicPressureUnit)
        Me.gpbHeartAndBreath.Controls.Add(Me.txtDiastolicPressure)
        Me.gpbHeartAndBreath.Controls.Add(Me.lblDiastolicPressure)
        Me.gpbHeartAndBreath.Controls.Add(Me.txtSystolicPressure)
        Me.gpbHeartAndBreath.Controls.Add(Me.lblSystolicPressure)
        Me.gpbHeartAndBreath.Controls.Add(Me.txtOxigen)
        Me.gpbHeartAndBreath.Controls.Add(Me.Label28)
        Me.gpbHeartAndBreath.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.gpbHeartAndBreath.ForeColor = System.Drawing.Color.Black
        Me.gpbHeartAndBreath.Location = New System.Drawing.Point(8, 8)
        Me.gpbHeartAndBreath.Name = "gpbHeartAndBreath"
        Me.gpbHeartAndBreath.Size = New System.Drawing.Size(496, 104)
        Me.gpbHeartAndBreath.TabIndex = 0
        Me.gpbHeartAndBreath.TabStop = False
        Me.gpbHeartAndBreath.Text = "לחץ דם ודופק"
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(240, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(80, 22)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "פעימות / דקה"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPulse
        Me.txtPulse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPulse.ForeColor = System.Drawing.Color.Black
        Me.txtPulse.Location = New System.Drawing.Point(328, 60)
        Me.txtPulse.Name = "txtPulse"
        Me.txtPulse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPulse.Size = New System.Drawing.Size(56, 22)
        Me.txtPulse.TabIndex = 2
        Me.txtPulse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label15
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(392, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(48, 22)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "דופק:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDiastolicPressureUnit
        Me.lblDiastolicPressureUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiastolicPressureUnit.ForeColor = System.Drawing.Color.Black
        Me.lblDiastolicPressureUnit.Location = New System.Drawing.Point(8, 32)
        Me.lblDiastolicPressureUnit.Name = "lblDiastolicPressureUnit"
        Me.lblDiastolicPressureUnit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDiastolicPressureUnit.Size = New System.Drawing.Size(64, 22)
        Me.lblDiastolicPressureUnit.TabIndex = 27
        Me.lblDiastolicPressureUnit.Text = "מ""מ כספית"
        Me.lblDiastolicPressureUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblSystolicPressureUnit
        Me.lblSystolicPressureUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSystolicPressureUnit.ForeColor = System.Drawing.Color.Black
        Me.lblSystolicPressureUnit.Location = New System.Drawing.Point(240, 32)
        Me.lblSystolicPressureUnit.Name = "lblSystolicPressureUnit"
        Me.lblSystolicPressureUnit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSystolicPressureUnit.Size = New System.Drawing.Size(80, 22)
        Me.lblSystolicPressureUnit.TabIndex = 26
        Me.lblSystolicPressureUnit.Text = "מ""מ כספית"
        Me.lblSystolicPressureUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtDiastolicPressure
        Me.txtDiastolicPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtDiastolicPressure.ForeColor = System.Drawing.Color.Black
        Me.txtDiastolicPressure.Location = New System.Drawing.Point(80, 32)
        Me.txtDiastolicPressure.Name = "txtDiastolicPressure"
        Me.txtDiastolicPressure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDiastolicPressure.Size = New System.Drawing.Size(56, 22)
        Me.txtDiastolicPressure.TabIndex = 1
        Me.txtDiastolicPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblDiastolicPressure
        Me.lblDiastolicPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiastolicPressure.ForeColor = System.Drawing.Color.Black
        Me.lblDiastolicPressure.Location = New System.Drawing.Point(144, 32)
        Me.lblDiastolicPressure.Name = "lblDiastolicPressure"
        Me.lblDiastolicPressure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDiastolicPressure.Size = New System.Drawing.Size(64, 22)
        Me.lblDiastolicPressure.TabIndex = 24
        Me.lblDiastolicPressure.Text = "דיאסטולי:"
        Me.lblDiastolicPressure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtSystolicPressure
        Me.txtSystolicPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtSystolicPressure.ForeColor = System.Drawing.Color.Black
        Me.txtSystolicPressure.Location = New System.Drawing.Point(328, 32)
        Me.txtSystolicPressure.Name = "txtSystolicPressure"
        Me.txtSystolicPressure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSystolicPressure.Size = New System.Drawing.Size(56, 22)
        Me.txtSystolicPressure.TabIndex = 0
        Me.txtSystolicPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblSystolicPressure
        Me.lblSystolicPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSystolicPressure.ForeColor = System.Drawing.Color.Black
        Me.lblSystolicPressure.Location = New System.Drawing.Point(392, 32)
        Me.lblSystolicPressure.Name = "lblSystolicPressure"
        Me.lblSystolicPressure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSystolicPressure.Size = New System.Drawing.Size(48, 22)
        Me.lblSystolicPressure.TabIndex = 22
        Me.lblSystolicPressure.Text = "סיסטולי:"
        Me.lblSystolicPressure.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtOxigen
        Me.txtOxigen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtOxigen.ForeColor = System.Drawing.Color.Black
        Me.txtOxigen.Location = New System.Drawing.Point(80, 60)
        Me.txtOxigen.Name = "txtOxigen"
        Me.txtOxigen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtOxigen.Size = New System.Drawing.Size(56, 22)
        Me.txtOxigen.TabIndex = 3
        Me.txtOxigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label28
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(144, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(80, 22)
        Me.Label28.TabIndex = 56
        Me.Label28.Text = "ריוויון חמצן:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpMedical
        Me.grpMedical.BackColor = System.Drawing.Color.Gainsboro
        Me.grpMedical.Controls.Add(Me.chkSmoker)
        Me.grpMedical.Controls.Add(Me.txtCO)
        Me.grpMedical.Controls.Add(Me.lblCo)
        Me.grpMedical.Controls.Add(Me.cmbCoUnits)
        Me.grpMedical.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.grpMedical.ForeColor = System.Drawing.Color.Black
        Me.grpMedical.Location = New System.Drawing.Point(8, 118)
        Me.grpMedical.Name = "grpMedical"
        Me.grpMedical.Size = New System.Drawing.Size(496, 72)
        Me.grpMedical.TabIndex = 1
        Me.grpMedical.TabStop = False
        Me.grpMedical.Text = "עישון והיסטוריה"
        'chkSmoker
        Me.chkSmoker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSmoker.ForeColor = System.Drawing.Color.Black
        Me.chkSmoker.Location = New System.Drawing.Point(312, 32)
        Me.chkSmoker.Name = "chkSmoker"
        Me.chkSmoker.Size = New System.Drawing.Size(152, 24)
        Me.chkSmoker.TabIndex = 0
        Me.chkSmoker.Text = "מעשן"
        'txtCO
        Me.txtCO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCO.ForeColor = System.Drawing.Color.Black
        Me.txtCO.Location = New System.Drawing.Point(80, 32)
        Me.txtCO.Name = "txtCO"
        Me.txtCO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCO.Size = New System.Drawing.Size(56, 22)
        Me.txtCO.TabIndex = 1
        Me.txtCO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCo
        Me.lblCo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCo.ForeColor = System.Drawing.Color.Black
        Me.lblCo.Location = New System.Drawing.Point(144, 32)
        Me.lblCo.Name = "lblCo"
        Me.lblCo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCo.Size = New System.Drawing.Size(88, 22)
        Me.lblCo.TabIndex = 39
        Me.lblCo.Text = "C.O למעשנים:"
        Me.lblCo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbCoUnits
        Me.cmbCoUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoUnits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbCoUnits.ForeColor = System.Drawing.Color.Black
        Me.cmbCoUnits.Items.AddRange(New Object() {"ppm", "%"})
        Me.cmbCoUnits.Location = New System.Drawing.Point(24, 32)
        Me.cmbCoUnits.Name = "cmbCoUnits"
        Me.cmbCoUnits.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbCoUnits.Size = New System.Drawing.Size(56, 24)
        Me.cmbCoUnits.TabIndex = 2
        Me.cmbCoUnits.TabStop = False
        'tbpPhysicalCondition
        Me.tbpPhysicalCondition.BackColor = System.Drawing.Color.Gray
        Me.tbpPhysicalCondition.Controls.Add(Me.grpCustom2)
        Me.tbpPhysicalCondition.Location = New System.Drawing.Point(4, 33)
        Me.tbpPhysicalCondition.Name = "tbpPhysicalCondition"
        Me.tbpPhysicalCondition.Size = New System.Drawing.Size(512, 523)
        Me.tbpPhysicalCondition.TabIndex = 1
        Me.tbpPhysicalCondition.Text = "רקע רפואי"
        'grpCustom2
        Me.grpCustom2.BackColor = System.Drawing.Color.Gainsboro
        Me.grpCustom2.Controls.Add(Me.btnFoodLog)
        Me.grpCustom2.Controls.Add(Me.txtMoreDetails)
        Me.grpCustom2.Controls.Add(Me.Button1)
        Me.grpCustom2.Controls.Add(Me.lstDrugs)
        Me.grpCustom2.Controls.Add(Me.txtCustomData7)
        Me.grpCustom2.Controls.Add(Me.lblCustomData7)
        Me.grpCustom2.Controls.Add(Me.txtCustomData5)
        Me.grpCustom2.Controls.Add(Me.lblCustomData5)
        Me.grpCustom2.Controls.Add(Me.txtCustomData6)
        Me.grpCustom2.Controls.Add(Me.lblCustomData6)
        Me.grpCustom2.Controls.Add(Me.txtCustomData4)
        Me.grpCustom2.Controls.Add(Me.lblCustomData4)
        Me.grpCustom2.Controls.Add(Me.Label41)
        Me.grpCustom2.Controls.Add(Me.lstFoodAdditive)
        Me.grpCustom2.Controls.Add(Me.Label42)
        Me.grpCustom2.Controls.Add(Me.Button2)
        Me.grpCustom2.Controls.Add(Me.Button3)
        Me.grpCustom2.Controls.Add(Me.Button4)
        Me.grpCustom2.Controls.Add(Me.Label43)
        Me.grpCustom2.Controls.Add(Me.btnActLog)
        Me.grpCustom2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustom2.ForeColor = System.Drawing.Color.Black
        Me.grpCustom2.Location = New System.Drawing.Point(8, 16)
        Me.grpCustom2.Name = "grpCustom2"
        Me.grpCustom2.Size = New System.Drawing.Size(496, 496)
        Me.grpCustom2.TabIndex = 2
        Me.grpCustom2.TabStop = False
        Me.grpCustom2.Text = "מדדים נוספים"
        'btnFoodLog
        Me.btnFoodLog.BackColor = System.Drawing.Color.Maroon
        Me.btnFoodLog.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFoodLog.ForeColor = System.Drawing.Color.White
        Me.btnFoodLog.Location = New System.Drawing.Point(272, 448)
        Me.btnFoodLog.Name = "btnFoodLog"
        Me.btnFoodLog.Size = New System.Drawing.Size(184, 24)
        Me.btnFoodLog.TabIndex = 15
        Me.btnFoodLog.Text = "הוספת אנמנזת תפריט"
        Me.btnFoodLog.UseVisualStyleBackColor = False
        'txtMoreDetails
        Me.txtMoreDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoreDetails.Location = New System.Drawing.Point(16, 328)
        Me.txtMoreDetails.Multiline = True
        Me.txtMoreDetails.Name = "txtMoreDetails"
        Me.txtMoreDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMoreDetails.Size = New System.Drawing.Size(440, 104)
        Me.txtMoreDetails.TabIndex = 14
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Maroon
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(392, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "הוספה"
        Me.Button1.UseVisualStyleBackColor = False
        'lstDrugs
        Me.lstDrugs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDrugs.HorizontalScrollbar = True
        Me.lstDrugs.ItemHeight = 16
        Me.lstDrugs.Location = New System.Drawing.Point(264, 120)
        Me.lstDrugs.Name = "lstDrugs"
        Me.lstDrugs.ScrollAlwaysVisible = True
        Me.lstDrugs.Size = New System.Drawing.Size(192, 132)
        Me.lstDrugs.TabIndex = 12
        'txtCustomData7
        Me.txtCustomData7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomData7.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData7.Location = New System.Drawing.Point(16, 64)
        Me.txtCustomData7.Name = "txtCustomData7"
        Me.txtCustomData7.Size = New System.Drawing.Size(72, 22)
        Me.txtCustomData7.TabIndex = 3
        Me.txtCustomData7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData7
        Me.lblCustomData7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData7.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData7.Location = New System.Drawing.Point(104, 64)
        Me.lblCustomData7.Name = "lblCustomData7"
        Me.lblCustomData7.Size = New System.Drawing.Size(88, 20)
        Me.lblCustomData7.TabIndex = 10
        Me.lblCustomData7.Text = "נתון:"
        Me.lblCustomData7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomData5
        Me.txtCustomData5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomData5.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData5.Location = New System.Drawing.Point(264, 64)
        Me.txtCustomData5.Name = "txtCustomData5"
        Me.txtCustomData5.Size = New System.Drawing.Size(80, 22)
        Me.txtCustomData5.TabIndex = 2
        Me.txtCustomData5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData5
        Me.lblCustomData5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData5.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData5.Location = New System.Drawing.Point(352, 64)
        Me.lblCustomData5.Name = "lblCustomData5"
        Me.lblCustomData5.Size = New System.Drawing.Size(88, 20)
        Me.lblCustomData5.TabIndex = 8
        Me.lblCustomData5.Text = "נתון:"
        Me.lblCustomData5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomData6
        Me.txtCustomData6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomData6.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData6.Location = New System.Drawing.Point(16, 32)
        Me.txtCustomData6.Name = "txtCustomData6"
        Me.txtCustomData6.Size = New System.Drawing.Size(72, 22)
        Me.txtCustomData6.TabIndex = 1
        Me.txtCustomData6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData6
        Me.lblCustomData6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData6.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData6.Location = New System.Drawing.Point(104, 32)
        Me.lblCustomData6.Name = "lblCustomData6"
        Me.lblCustomData6.Size = New System.Drawing.Size(88, 20)
        Me.lblCustomData6.TabIndex = 6
        Me.lblCustomData6.Text = "נתון:"
        Me.lblCustomData6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomData4
        Me.txtCustomData4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomData4.ForeColor = System.Drawing.Color.Black
        Me.txtCustomData4.Location = New System.Drawing.Point(264, 32)
        Me.txtCustomData4.Name = "txtCustomData4"
        Me.txtCustomData4.Size = New System.Drawing.Size(80, 22)
        Me.txtCustomData4.TabIndex = 0
        Me.txtCustomData4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblCustomData4
        Me.lblCustomData4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCustomData4.ForeColor = System.Drawing.Color.Black
        Me.lblCustomData4.Location = New System.Drawing.Point(352, 32)
        Me.lblCustomData4.Name = "lblCustomData4"
        Me.lblCustomData4.Size = New System.Drawing.Size(88, 20)
        Me.lblCustomData4.TabIndex = 4
        Me.lblCustomData4.Text = "נתון:"
        Me.lblCustomData4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label41
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label41.Location = New System.Drawing.Point(368, 104)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 16)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "תרופות:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lstFoodAdditive
        Me.lstFoodAdditive.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFoodAdditive.HorizontalScrollbar = True
        Me.lstFoodAdditive.ItemHeight = 16
        Me.lstFoodAdditive.Location = New System.Drawing.Point(16, 120)
        Me.lstFoodAdditive.Name = "lstFoodAdditive"
        Me.lstFoodAdditive.ScrollAlwaysVisible = True
        Me.lstFoodAdditive.Size = New System.Drawing.Size(192, 132)
        Me.lstFoodAdditive.TabIndex = 12
        'Label42
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label42.Location = New System.Drawing.Point(120, 104)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 16)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "תוספי תזונה:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Maroon
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(312, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "מחיקה"
        Me.Button2.UseVisualStyleBackColor = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.Maroon
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(64, 264)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "מחיקה"
        Me.Button3.UseVisualStyleBackColor = False
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.Maroon
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(144, 264)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 24)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "הוספה"
        Me.Button4.UseVisualStyleBackColor = False
        'Label43
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label43.Location = New System.Drawing.Point(368, 312)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 20)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "פרטים נוספים:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnActLog
        Me.btnActLog.BackColor = System.Drawing.Color.Maroon
        Me.btnActLog.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActLog.ForeColor = System.Drawing.Color.White
        Me.btnActLog.Location = New System.Drawing.Point(16, 448)
        Me.btnActLog.Name = "btnActLog"
        Me.btnActLog.Size = New System.Drawing.Size(184, 24)
        Me.btnActLog.TabIndex = 15
        Me.btnActLog.Text = "הוספת אנמנזת פעילות גופנית"
        Me.btnActLog.UseVisualStyleBackColor = False
        'ToolTip1
        Me.ToolTip1.ShowAlways = True
        'AddMeasurement
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(538, 600)
        Me.Controls.Add(Me.tbcMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AddMeasurement"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "מדידה חדשה"
        Me.tbcMain.ResumeLayout(False)
        Me.tbpTreatments.ResumeLayout(False)
        Me.grpSummary.ResumeLayout(False)
        Me.grpSummary.PerformLayout()
        Me.grpRecommend.ResumeLayout(False)
        Me.grpRecommend.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpBalance.ResumeLayout(False)
        Me.grpBalance.PerformLayout()
        Me.tbpMeasurement.ResumeLayout(False)
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.grpMethods.ResumeLayout(False)
        Me.grpMethods.PerformLayout()
        Me.grpScopes.ResumeLayout(False)
        Me.grpScopes.PerformLayout()
        Me.gpbMeasurementDetails.ResumeLayout(False)
        Me.gpbMeasurementDetails.PerformLayout()
        Me.grpHW.ResumeLayout(False)
        Me.grpHW.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.grpCustom1.ResumeLayout(False)
        Me.grpCustom1.PerformLayout()
        Me.grpAerobicAbility.ResumeLayout(False)
        Me.grpAerobicAbility.PerformLayout()
        Me.gpbStamina.ResumeLayout(False)
        Me.gpbStamina.PerformLayout()
        Me.tbpMedical.ResumeLayout(False)
        Me.grpLabTests.ResumeLayout(False)
        Me.grpLabTests.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpECG.ResumeLayout(False)
        Me.gpbHeartAndBreath.ResumeLayout(False)
        Me.gpbHeartAndBreath.PerformLayout()
        Me.grpMedical.ResumeLayout(False)
        Me.grpMedical.PerformLayout()
        Me.tbpPhysicalCondition.ResumeLayout(False)
        Me.grpCustom2.ResumeLayout(False)
        Me.grpCustom2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
