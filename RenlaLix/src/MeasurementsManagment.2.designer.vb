Partial Class MeasurementsManagment
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeasurementsManagment))
        Me.lstvwMeasurements = New System.Windows.Forms.ListView()
        Me.clmhBlank = New System.Windows.Forms.ColumnHeader()
        Me.clmSummery = New System.Windows.Forms.ColumnHeader()
        Me.clmTreatment = New System.Windows.Forms.ColumnHeader()
        Me.clmhBMR = New System.Windows.Forms.ColumnHeader()
        Me.clmhOptimalFat = New System.Windows.Forms.ColumnHeader()
        Me.clmhBodyFat = New System.Windows.Forms.ColumnHeader()
        Me.clmhBMI = New System.Windows.Forms.ColumnHeader()
        Me.clmhOptimalWeight = New System.Windows.Forms.ColumnHeader()
        Me.clmhWeight = New System.Windows.Forms.ColumnHeader()
        Me.clmhMeasurementDate = New System.Windows.Forms.ColumnHeader()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblTotalMeasurements = New System.Windows.Forms.Label()
        Me.txtTotalMeasurements = New System.Windows.Forms.TextBox()
        Me.grpReports = New System.Windows.Forms.GroupBox()
        Me.lnkReportTargets = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkReportNoTargets = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkReportFood = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkReportCompare = New System.Windows.Forms.LinkLabel()
        Me.lnkReportProgress = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkReportGrowth1 = New System.Windows.Forms.LinkLabel()
        Me.lnkReportGrowth2 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkReportBalance = New System.Windows.Forms.LinkLabel()
        Me.lnkReportDetailed = New System.Windows.Forms.LinkLabel()
        Me.lnkReportPhysical = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lnkReportDataLab = New System.Windows.Forms.LinkLabel()
        Me.lnkReportDataMedical = New System.Windows.Forms.LinkLabel()
        Me.lnkReportDataMore = New System.Windows.Forms.LinkLabel()
        Me.lnkReportDataRecommend = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.lnkReportEvaluation = New System.Windows.Forms.LinkLabel()
        Me.lnkReportRisks = New System.Windows.Forms.LinkLabel()
        Me.btnKiosk = New System.Windows.Forms.Button()
        Me.MenuPOPGrowth = New System.Windows.Forms.ContextMenu()
        Me.mnuG3 = New System.Windows.Forms.MenuItem()
        Me.mnuG1 = New System.Windows.Forms.MenuItem()
        Me.mnuG2 = New System.Windows.Forms.MenuItem()
        Me.btnViewBasicReport = New System.Windows.Forms.Button()
        Me.grbTreatmentManagement = New System.Windows.Forms.GroupBox()
        Me.btnTreatmentNotesManagement = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpInput = New System.Windows.Forms.GroupBox()
        Me.btnAddMeasurement = New System.Windows.Forms.Button()
        Me.btnDeleteMeasurement = New System.Windows.Forms.Button()
        Me.btnUser = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.radSummery = New System.Windows.Forms.RadioButton()
        Me.radComments = New System.Windows.Forms.RadioButton()
        Me.radRecommendations = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnActivities = New System.Windows.Forms.Button()
        Me.btnFoodMenu = New System.Windows.Forms.Button()
        Me.btnFitness = New System.Windows.Forms.Button()
        Me.btnMedical = New System.Windows.Forms.Button()
        Me.picHomeLogo = New System.Windows.Forms.PictureBox()
        Me.MenuHome = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuUser = New System.Windows.Forms.MenuItem()
        Me.mnuBackup = New System.Windows.Forms.MenuItem()
        Me.mnuUnreg = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuInfo1 = New System.Windows.Forms.MenuItem()
        Me.mnuInfo2 = New System.Windows.Forms.MenuItem()
        Me.mnuInfo3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuDeviceNone = New System.Windows.Forms.MenuItem()
        Me.mnuDevice6100 = New System.Windows.Forms.MenuItem()
        Me.mnuDevice1100 = New System.Windows.Forms.MenuItem()
        Me.mnuDeviceBode = New System.Windows.Forms.MenuItem()
        Me.mnuDeviceWaist = New System.Windows.Forms.MenuItem()
        Me.mnuDeviceClipper = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuHowto = New System.Windows.Forms.MenuItem()
        Me.mnuSupport = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSummary = New System.Windows.Forms.TextBox()
        Me.txtRecommendations = New System.Windows.Forms.TextBox()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.radShow1 = New System.Windows.Forms.RadioButton()
        Me.radShow2 = New System.Windows.Forms.RadioButton()
        Me.radShow3 = New System.Windows.Forms.RadioButton()
        Me.radShow4 = New System.Windows.Forms.RadioButton()
        Me.lstvMedical = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.mnuFood = New System.Windows.Forms.ContextMenu()
        Me.mnuAdd = New System.Windows.Forms.MenuItem()
        Me.mnuUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuDel = New System.Windows.Forms.MenuItem()
        Me.lstvFoodMenus = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.lstvExercise = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.lstvFitness = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.radShow5 = New System.Windows.Forms.RadioButton()
        Me.btnReports = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lstvQuestionnaire = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.grpReports.SuspendLayout()
        Me.grbTreatmentManagement.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInput.SuspendLayout()
        CType(Me.picHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstvwMeasurements
        '
        Me.lstvwMeasurements.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhBlank, Me.clmSummery, Me.clmTreatment, Me.clmhBMR, Me.clmhOptimalFat, Me.clmhBodyFat, Me.clmhBMI, Me.clmhOptimalWeight, Me.clmhWeight, Me.clmhMeasurementDate})
        Me.lstvwMeasurements.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lstvwMeasurements.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvwMeasurements.FullRowSelect = True
        Me.lstvwMeasurements.GridLines = True
        Me.lstvwMeasurements.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvwMeasurements.HideSelection = False
        Me.lstvwMeasurements.Location = New System.Drawing.Point(3, 21)
        Me.lstvwMeasurements.Name = "lstvwMeasurements"
        Me.lstvwMeasurements.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvwMeasurements.Size = New System.Drawing.Size(506, 128)
        Me.lstvwMeasurements.TabIndex = 0
        Me.lstvwMeasurements.UseCompatibleStateImageBehavior = False
        Me.lstvwMeasurements.View = System.Windows.Forms.View.Details
        '
        'clmhBlank
        '
        Me.clmhBlank.Text = ""
        Me.clmhBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBlank.Width = 0
        '
        'clmSummery
        '
        Me.clmSummery.Text = "סיכום"
        Me.clmSummery.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmSummery.Width = 45
        '
        'clmTreatment
        '
        Me.clmTreatment.Text = "המלצה"
        Me.clmTreatment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmTreatment.Width = 45
        '
        'clmhBMR
        '
        Me.clmhBMR.Text = "RMR"
        Me.clmhBMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBMR.Width = 48
        '
        'clmhOptimalFat
        '
        Me.clmhOptimalFat.Text = "מומלץ"
        Me.clmhOptimalFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhOptimalFat.Width = 50
        '
        'clmhBodyFat
        '
        Me.clmhBodyFat.Text = "א.שומן"
        Me.clmhBodyFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBodyFat.Width = 50
        '
        'clmhBMI
        '
        Me.clmhBMI.Text = "BMI"
        Me.clmhBMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBMI.Width = 38
        '
        'clmhOptimalWeight
        '
        Me.clmhOptimalWeight.Text = "יעד"
        Me.clmhOptimalWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhOptimalWeight.Width = 37
        '
        'clmhWeight
        '
        Me.clmhWeight.Text = "משקל"
        Me.clmhWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhWeight.Width = 40
        '
        'clmhMeasurementDate
        '
        Me.clmhMeasurementDate.Text = "תאריך מדידה"
        Me.clmhMeasurementDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhMeasurementDate.Width = 125
        '
        'lblUsername
        '
        Me.lblUsername.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblUsername.Location = New System.Drawing.Point(136, 8)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblUsername.Size = New System.Drawing.Size(496, 24)
        Me.lblUsername.TabIndex = 37
        Me.lblUsername.Text = "שם המטופל"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalMeasurements
        '
        Me.lblTotalMeasurements.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTotalMeasurements.Location = New System.Drawing.Point(168, 192)
        Me.lblTotalMeasurements.Name = "lblTotalMeasurements"
        Me.lblTotalMeasurements.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalMeasurements.Size = New System.Drawing.Size(144, 20)
        Me.lblTotalMeasurements.TabIndex = 38
        Me.lblTotalMeasurements.Text = "מספר מדידות שבוצעו:"
        Me.lblTotalMeasurements.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalMeasurements
        '
        Me.txtTotalMeasurements.Location = New System.Drawing.Point(128, 192)
        Me.txtTotalMeasurements.Name = "txtTotalMeasurements"
        Me.txtTotalMeasurements.ReadOnly = True
        Me.txtTotalMeasurements.Size = New System.Drawing.Size(40, 20)
        Me.txtTotalMeasurements.TabIndex = 39
        Me.txtTotalMeasurements.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpReports
        '
        Me.grpReports.BackColor = System.Drawing.Color.Gainsboro
        Me.grpReports.Controls.Add(Me.lnkReportTargets)
        Me.grpReports.Controls.Add(Me.Label1)
        Me.grpReports.Controls.Add(Me.lnkReportNoTargets)
        Me.grpReports.Controls.Add(Me.Label2)
        Me.grpReports.Controls.Add(Me.lnkReportFood)
        Me.grpReports.Controls.Add(Me.Label3)
        Me.grpReports.Controls.Add(Me.lnkReportCompare)
        Me.grpReports.Controls.Add(Me.lnkReportProgress)
        Me.grpReports.Controls.Add(Me.Label4)
        Me.grpReports.Controls.Add(Me.lnkReportGrowth1)
        Me.grpReports.Controls.Add(Me.lnkReportGrowth2)
        Me.grpReports.Controls.Add(Me.Label5)
        Me.grpReports.Controls.Add(Me.lnkReportBalance)
        Me.grpReports.Controls.Add(Me.lnkReportDetailed)
        Me.grpReports.Controls.Add(Me.lnkReportPhysical)
        Me.grpReports.Controls.Add(Me.Label6)
        Me.grpReports.Controls.Add(Me.lnkReportDataLab)
        Me.grpReports.Controls.Add(Me.lnkReportDataMedical)
        Me.grpReports.Controls.Add(Me.lnkReportDataMore)
        Me.grpReports.Controls.Add(Me.lnkReportDataRecommend)
        Me.grpReports.Controls.Add(Me.LinkLabel2)
        Me.grpReports.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.grpReports.ForeColor = System.Drawing.Color.Black
        Me.grpReports.Location = New System.Drawing.Point(8, 40)
        Me.grpReports.Name = "grpReports"
        Me.grpReports.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grpReports.Size = New System.Drawing.Size(112, 456)
        Me.grpReports.TabIndex = 40
        Me.grpReports.TabStop = False
        Me.grpReports.Text = "דו""חות"
        '
        'lnkReportTargets
        '
        Me.lnkReportTargets.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportTargets.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportTargets.ForeColor = System.Drawing.Color.Black
        Me.lnkReportTargets.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportTargets.LinkColor = System.Drawing.Color.Black
        Me.lnkReportTargets.Location = New System.Drawing.Point(8, 48)
        Me.lnkReportTargets.Name = "lnkReportTargets"
        Me.lnkReportTargets.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportTargets.TabIndex = 51
        Me.lnkReportTargets.TabStop = True
        Me.lnkReportTargets.Text = "עם יעדים"
        Me.lnkReportTargets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportTargets.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 24)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "סיכום ביקור"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportNoTargets
        '
        Me.lnkReportNoTargets.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportNoTargets.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportNoTargets.ForeColor = System.Drawing.Color.Black
        Me.lnkReportNoTargets.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportNoTargets.LinkColor = System.Drawing.Color.Black
        Me.lnkReportNoTargets.Location = New System.Drawing.Point(8, 64)
        Me.lnkReportNoTargets.Name = "lnkReportNoTargets"
        Me.lnkReportNoTargets.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportNoTargets.TabIndex = 51
        Me.lnkReportNoTargets.TabStop = True
        Me.lnkReportNoTargets.Text = "בלי יעדים"
        Me.lnkReportNoTargets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportNoTargets.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "תפריטי מזון"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportFood
        '
        Me.lnkReportFood.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportFood.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportFood.ForeColor = System.Drawing.Color.Black
        Me.lnkReportFood.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportFood.LinkColor = System.Drawing.Color.Black
        Me.lnkReportFood.Location = New System.Drawing.Point(8, 144)
        Me.lnkReportFood.Name = "lnkReportFood"
        Me.lnkReportFood.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportFood.TabIndex = 51
        Me.lnkReportFood.TabStop = True
        Me.lnkReportFood.Text = "תפריט מומלץ"
        Me.lnkReportFood.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportFood.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "השוואות"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportCompare
        '
        Me.lnkReportCompare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportCompare.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportCompare.ForeColor = System.Drawing.Color.Black
        Me.lnkReportCompare.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportCompare.LinkColor = System.Drawing.Color.Black
        Me.lnkReportCompare.Location = New System.Drawing.Point(8, 192)
        Me.lnkReportCompare.Name = "lnkReportCompare"
        Me.lnkReportCompare.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportCompare.TabIndex = 51
        Me.lnkReportCompare.TabStop = True
        Me.lnkReportCompare.Text = "השוואה"
        Me.lnkReportCompare.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportCompare.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportProgress
        '
        Me.lnkReportProgress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportProgress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportProgress.ForeColor = System.Drawing.Color.Black
        Me.lnkReportProgress.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportProgress.LinkColor = System.Drawing.Color.Black
        Me.lnkReportProgress.Location = New System.Drawing.Point(8, 208)
        Me.lnkReportProgress.Name = "lnkReportProgress"
        Me.lnkReportProgress.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportProgress.TabIndex = 51
        Me.lnkReportProgress.TabStop = True
        Me.lnkReportProgress.Text = "מגמות השתנות"
        Me.lnkReportProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportProgress.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 24)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "עקומות גדילה"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportGrowth1
        '
        Me.lnkReportGrowth1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportGrowth1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportGrowth1.ForeColor = System.Drawing.Color.Black
        Me.lnkReportGrowth1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportGrowth1.LinkColor = System.Drawing.Color.Black
        Me.lnkReportGrowth1.Location = New System.Drawing.Point(8, 256)
        Me.lnkReportGrowth1.Name = "lnkReportGrowth1"
        Me.lnkReportGrowth1.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportGrowth1.TabIndex = 51
        Me.lnkReportGrowth1.TabStop = True
        Me.lnkReportGrowth1.Text = "גובה/משקל לפי גיל"
        Me.lnkReportGrowth1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lnkReportGrowth1, "גובה/משקל לפי גיל")
        Me.lnkReportGrowth1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportGrowth2
        '
        Me.lnkReportGrowth2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportGrowth2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportGrowth2.ForeColor = System.Drawing.Color.Black
        Me.lnkReportGrowth2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportGrowth2.LinkColor = System.Drawing.Color.Black
        Me.lnkReportGrowth2.Location = New System.Drawing.Point(8, 272)
        Me.lnkReportGrowth2.Name = "lnkReportGrowth2"
        Me.lnkReportGrowth2.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportGrowth2.TabIndex = 51
        Me.lnkReportGrowth2.TabStop = True
        Me.lnkReportGrowth2.Text = "BMI לפי גיל"
        Me.lnkReportGrowth2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportGrowth2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 24)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "הערכה"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportBalance
        '
        Me.lnkReportBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportBalance.ForeColor = System.Drawing.Color.Black
        Me.lnkReportBalance.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportBalance.LinkColor = System.Drawing.Color.Black
        Me.lnkReportBalance.Location = New System.Drawing.Point(8, 320)
        Me.lnkReportBalance.Name = "lnkReportBalance"
        Me.lnkReportBalance.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportBalance.TabIndex = 51
        Me.lnkReportBalance.TabStop = True
        Me.lnkReportBalance.Text = "מאזן קלוריות"
        Me.lnkReportBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportBalance.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportDetailed
        '
        Me.lnkReportDetailed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportDetailed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportDetailed.ForeColor = System.Drawing.Color.Black
        Me.lnkReportDetailed.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportDetailed.LinkColor = System.Drawing.Color.Black
        Me.lnkReportDetailed.Location = New System.Drawing.Point(8, HLOGOBAR)
        Me.lnkReportDetailed.Name = "lnkReportDetailed"
        Me.lnkReportDetailed.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportDetailed.TabIndex = 51
        Me.lnkReportDetailed.TabStop = True
        Me.lnkReportDetailed.Text = "מפורט"
        Me.lnkReportDetailed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportDetailed.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportPhysical
        '
        Me.lnkReportPhysical.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportPhysical.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportPhysical.ForeColor = System.Drawing.Color.Black
        Me.lnkReportPhysical.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportPhysical.LinkColor = System.Drawing.Color.Black
        Me.lnkReportPhysical.Location = New System.Drawing.Point(8, 336)
        Me.lnkReportPhysical.Name = "lnkReportPhysical"
        Me.lnkReportPhysical.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportPhysical.TabIndex = 51
        Me.lnkReportPhysical.TabStop = True
        Me.lnkReportPhysical.Text = "מצב גופני"
        Me.lnkReportPhysical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportPhysical.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 360)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "נתונים פנימיים"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkReportDataLab
        '
        Me.lnkReportDataLab.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportDataLab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportDataLab.ForeColor = System.Drawing.Color.Black
        Me.lnkReportDataLab.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportDataLab.LinkColor = System.Drawing.Color.Black
        Me.lnkReportDataLab.Location = New System.Drawing.Point(8, 400)
        Me.lnkReportDataLab.Name = "lnkReportDataLab"
        Me.lnkReportDataLab.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportDataLab.TabIndex = 51
        Me.lnkReportDataLab.TabStop = True
        Me.lnkReportDataLab.Text = "בדיקות מעבדה"
        Me.lnkReportDataLab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportDataLab.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportDataMedical
        '
        Me.lnkReportDataMedical.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportDataMedical.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportDataMedical.ForeColor = System.Drawing.Color.Black
        Me.lnkReportDataMedical.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportDataMedical.LinkColor = System.Drawing.Color.Black
        Me.lnkReportDataMedical.Location = New System.Drawing.Point(8, 416)
        Me.lnkReportDataMedical.Name = "lnkReportDataMedical"
        Me.lnkReportDataMedical.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportDataMedical.TabIndex = 51
        Me.lnkReportDataMedical.TabStop = True
        Me.lnkReportDataMedical.Text = "מדדים רפואיים"
        Me.lnkReportDataMedical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportDataMedical.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportDataMore
        '
        Me.lnkReportDataMore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportDataMore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportDataMore.ForeColor = System.Drawing.Color.Black
        Me.lnkReportDataMore.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportDataMore.LinkColor = System.Drawing.Color.Black
        Me.lnkReportDataMore.Location = New System.Drawing.Point(8, 432)
        Me.lnkReportDataMore.Name = "lnkReportDataMore"
        Me.lnkReportDataMore.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportDataMore.TabIndex = 51
        Me.lnkReportDataMore.TabStop = True
        Me.lnkReportDataMore.Text = "נתונים נוספים"
        Me.lnkReportDataMore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportDataMore.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportDataRecommend
        '
        Me.lnkReportDataRecommend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lnkReportDataRecommend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportDataRecommend.ForeColor = System.Drawing.Color.Black
        Me.lnkReportDataRecommend.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportDataRecommend.LinkColor = System.Drawing.Color.Black
        Me.lnkReportDataRecommend.Location = New System.Drawing.Point(8, 384)
        Me.lnkReportDataRecommend.Name = "lnkReportDataRecommend"
        Me.lnkReportDataRecommend.Size = New System.Drawing.Size(96, 16)
        Me.lnkReportDataRecommend.TabIndex = 51
        Me.lnkReportDataRecommend.TabStop = True
        Me.lnkReportDataRecommend.Text = "מעקב המלצות"
        Me.lnkReportDataRecommend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportDataRecommend.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'LinkLabel2
        '
        Me.LinkLabel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Black
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel2.Location = New System.Drawing.Point(8, 96)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(96, 16)
        Me.LinkLabel2.TabIndex = 51
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "המלצות בלבד"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportEvaluation
        '
        Me.lnkReportEvaluation.BackColor = System.Drawing.Color.Red
        Me.lnkReportEvaluation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportEvaluation.ForeColor = System.Drawing.Color.Black
        Me.lnkReportEvaluation.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportEvaluation.LinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.lnkReportEvaluation.Location = New System.Drawing.Point(56, 16)
        Me.lnkReportEvaluation.Name = "lnkReportEvaluation"
        Me.lnkReportEvaluation.Size = New System.Drawing.Size(48, 16)
        Me.lnkReportEvaluation.TabIndex = 51
        Me.lnkReportEvaluation.TabStop = True
        Me.lnkReportEvaluation.Text = "הערכה בריאותית"
        Me.lnkReportEvaluation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lnkReportEvaluation, "הערכה בריאותית")
        Me.lnkReportEvaluation.Visible = False
        Me.lnkReportEvaluation.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'lnkReportRisks
        '
        Me.lnkReportRisks.BackColor = System.Drawing.Color.Red
        Me.lnkReportRisks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReportRisks.ForeColor = System.Drawing.Color.Black
        Me.lnkReportRisks.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkReportRisks.LinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.lnkReportRisks.Location = New System.Drawing.Point(8, 16)
        Me.lnkReportRisks.Name = "lnkReportRisks"
        Me.lnkReportRisks.Size = New System.Drawing.Size(48, 16)
        Me.lnkReportRisks.TabIndex = 51
        Me.lnkReportRisks.TabStop = True
        Me.lnkReportRisks.Text = "סיכונים"
        Me.lnkReportRisks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkReportRisks.Visible = False
        Me.lnkReportRisks.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'btnKiosk
        '
        Me.btnKiosk.BackColor = System.Drawing.Color.Gray
        Me.btnKiosk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnKiosk.ForeColor = System.Drawing.Color.Silver
        Me.btnKiosk.Location = New System.Drawing.Point(8, 72)
        Me.btnKiosk.Name = "btnKiosk"
        Me.btnKiosk.Size = New System.Drawing.Size(88, 16)
        Me.btnKiosk.TabIndex = 47
        Me.btnKiosk.Text = "דו""ח קיוסק"
        Me.btnKiosk.UseVisualStyleBackColor = False
        Me.btnKiosk.Visible = False
        '
        'MenuPOPGrowth
        '
        Me.MenuPOPGrowth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuG3, Me.mnuG1, Me.mnuG2})
        '
        'mnuG3
        '
        Me.mnuG3.Index = 0
        Me.mnuG3.Text = "גובה/משקל לפי גיל"
        '
        'mnuG1
        '
        Me.mnuG1.Index = 1
        Me.mnuG1.Text = "BMI לפי גיל"
        '
        'mnuG2
        '
        Me.mnuG2.Index = 2
        Me.mnuG2.Text = "משקל לפי גובה"
        '
        'btnViewBasicReport
        '
        Me.btnViewBasicReport.BackColor = System.Drawing.Color.Red
        Me.btnViewBasicReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnViewBasicReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnViewBasicReport.Location = New System.Drawing.Point(16, 536)
        Me.btnViewBasicReport.Name = "btnViewBasicReport"
        Me.btnViewBasicReport.Size = New System.Drawing.Size(104, 24)
        Me.btnViewBasicReport.TabIndex = 41
        Me.btnViewBasicReport.Text = "צפה בדו""ח בסיסי"
        Me.btnViewBasicReport.UseVisualStyleBackColor = False
        Me.btnViewBasicReport.Visible = False
        '
        'grbTreatmentManagement
        '
        Me.grbTreatmentManagement.BackColor = System.Drawing.Color.Red
        Me.grbTreatmentManagement.Controls.Add(Me.btnTreatmentNotesManagement)
        Me.grbTreatmentManagement.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grbTreatmentManagement.ForeColor = System.Drawing.Color.DarkBlue
        Me.grbTreatmentManagement.Location = New System.Drawing.Point(136, 536)
        Me.grbTreatmentManagement.Name = "grbTreatmentManagement"
        Me.grbTreatmentManagement.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grbTreatmentManagement.Size = New System.Drawing.Size(120, 56)
        Me.grbTreatmentManagement.TabIndex = 42
        Me.grbTreatmentManagement.TabStop = False
        Me.grbTreatmentManagement.Text = "המלצות"
        Me.grbTreatmentManagement.Visible = False
        '
        'btnTreatmentNotesManagement
        '
        Me.btnTreatmentNotesManagement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnTreatmentNotesManagement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTreatmentNotesManagement.Location = New System.Drawing.Point(8, 24)
        Me.btnTreatmentNotesManagement.Name = "btnTreatmentNotesManagement"
        Me.btnTreatmentNotesManagement.Size = New System.Drawing.Size(104, 24)
        Me.btnTreatmentNotesManagement.TabIndex = 1
        Me.btnTreatmentNotesManagement.Text = "מעקב"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(88, 88)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "לחץ כאן כדי להחליף תמונה")
        '
        'grpInput
        '
        Me.grpInput.BackColor = System.Drawing.Color.Gainsboro
        Me.grpInput.Controls.Add(Me.PictureBox1)
        Me.grpInput.Controls.Add(Me.btnAddMeasurement)
        Me.grpInput.Controls.Add(Me.btnDeleteMeasurement)
        Me.grpInput.Controls.Add(Me.btnUser)
        Me.grpInput.Controls.Add(Me.btnKiosk)
        Me.grpInput.Controls.Add(Me.Button1)
        Me.grpInput.Controls.Add(Me.radSummery)
        Me.grpInput.Controls.Add(Me.radComments)
        Me.grpInput.Controls.Add(Me.radRecommendations)
        Me.grpInput.Controls.Add(Me.Button2)
        Me.grpInput.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.grpInput.ForeColor = System.Drawing.Color.Black
        Me.grpInput.Location = New System.Drawing.Point(648, 40)
        Me.grpInput.Name = "grpInput"
        Me.grpInput.Size = New System.Drawing.Size(104, 280)
        Me.grpInput.TabIndex = 46
        Me.grpInput.TabStop = False
        '
        'btnAddMeasurement
        '
        Me.btnAddMeasurement.BackColor = System.Drawing.Color.Maroon
        Me.btnAddMeasurement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddMeasurement.ForeColor = System.Drawing.Color.Black
        Me.btnAddMeasurement.Image = CType(resources.GetObject("btnAddMeasurement.Image"), System.Drawing.Image)
        Me.btnAddMeasurement.Location = New System.Drawing.Point(8, 112)
        Me.btnAddMeasurement.Name = "btnAddMeasurement"
        Me.btnAddMeasurement.Size = New System.Drawing.Size(88, 64)
        Me.btnAddMeasurement.TabIndex = 46
        Me.btnAddMeasurement.UseVisualStyleBackColor = False
        '
        'btnDeleteMeasurement
        '
        Me.btnDeleteMeasurement.BackColor = System.Drawing.Color.Red
        Me.btnDeleteMeasurement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteMeasurement.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteMeasurement.Location = New System.Drawing.Point(8, 48)
        Me.btnDeleteMeasurement.Name = "btnDeleteMeasurement"
        Me.btnDeleteMeasurement.Size = New System.Drawing.Size(88, 24)
        Me.btnDeleteMeasurement.TabIndex = 48
        Me.btnDeleteMeasurement.Text = "מחיקה"
        Me.btnDeleteMeasurement.UseVisualStyleBackColor = False
        Me.btnDeleteMeasurement.Visible = False
        '
        'btnUser
        '
        Me.btnUser.BackColor = System.Drawing.Color.ForestGreen
        Me.btnUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.ForeColor = System.Drawing.Color.Black
        Me.btnUser.Location = New System.Drawing.Point(8, 16)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(88, 24)
        Me.btnUser.TabIndex = 54
        Me.btnUser.Text = "פרטים אישיים"
        Me.btnUser.UseVisualStyleBackColor = False
        Me.btnUser.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(8, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 16)
        Me.Button1.TabIndex = 56
        Me.Button1.Text = "מאמן כושר"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'radSummery
        '
        Me.radSummery.Appearance = System.Windows.Forms.Appearance.Button
        Me.radSummery.BackColor = System.Drawing.Color.Transparent
        Me.radSummery.Checked = True
        Me.radSummery.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radSummery.ForeColor = System.Drawing.Color.Black
        Me.radSummery.Location = New System.Drawing.Point(8, 248)
        Me.radSummery.Name = "radSummery"
        Me.radSummery.Size = New System.Drawing.Size(88, 24)
        Me.radSummery.TabIndex = 51
        Me.radSummery.TabStop = True
        Me.radSummery.Text = "סיכום ביקור"
        Me.radSummery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radSummery.UseVisualStyleBackColor = False
        '
        'radComments
        '
        Me.radComments.Appearance = System.Windows.Forms.Appearance.Button
        Me.radComments.BackColor = System.Drawing.Color.Maroon
        Me.radComments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radComments.ForeColor = System.Drawing.Color.White
        Me.radComments.Location = New System.Drawing.Point(8, 200)
        Me.radComments.Name = "radComments"
        Me.radComments.Size = New System.Drawing.Size(88, 24)
        Me.radComments.TabIndex = 51
        Me.radComments.Text = "הערות"
        Me.radComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radComments.UseVisualStyleBackColor = False
        '
        'radRecommendations
        '
        Me.radRecommendations.Appearance = System.Windows.Forms.Appearance.Button
        Me.radRecommendations.BackColor = System.Drawing.Color.Maroon
        Me.radRecommendations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radRecommendations.ForeColor = System.Drawing.Color.White
        Me.radRecommendations.Location = New System.Drawing.Point(8, 224)
        Me.radRecommendations.Name = "radRecommendations"
        Me.radRecommendations.Size = New System.Drawing.Size(88, 24)
        Me.radRecommendations.TabIndex = 51
        Me.radRecommendations.Text = "המלצות"
        Me.radRecommendations.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radRecommendations.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(8, 192)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 16)
        Me.Button2.TabIndex = 56
        Me.Button2.Text = "תשלומים"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'btnActivities
        '
        Me.btnActivities.BackColor = System.Drawing.Color.Red
        Me.btnActivities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivities.ForeColor = System.Drawing.Color.Black
        Me.btnActivities.Location = New System.Drawing.Point(128, 456)
        Me.btnActivities.Name = "btnActivities"
        Me.btnActivities.Size = New System.Drawing.Size(88, 24)
        Me.btnActivities.TabIndex = 55
        Me.btnActivities.Text = "כככ"
        Me.btnActivities.UseVisualStyleBackColor = False
        Me.btnActivities.Visible = False
        '
        'btnFoodMenu
        '
        Me.btnFoodMenu.BackColor = System.Drawing.Color.Red
        Me.btnFoodMenu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFoodMenu.ForeColor = System.Drawing.Color.Black
        Me.btnFoodMenu.Location = New System.Drawing.Point(128, 408)
        Me.btnFoodMenu.Name = "btnFoodMenu"
        Me.btnFoodMenu.Size = New System.Drawing.Size(88, 24)
        Me.btnFoodMenu.TabIndex = 52
        Me.btnFoodMenu.Text = "תפריט"
        Me.btnFoodMenu.UseVisualStyleBackColor = False
        Me.btnFoodMenu.Visible = False
        '
        'btnFitness
        '
        Me.btnFitness.BackColor = System.Drawing.Color.Red
        Me.btnFitness.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFitness.ForeColor = System.Drawing.Color.Black
        Me.btnFitness.Location = New System.Drawing.Point(128, 432)
        Me.btnFitness.Name = "btnFitness"
        Me.btnFitness.Size = New System.Drawing.Size(88, 24)
        Me.btnFitness.TabIndex = 55
        Me.btnFitness.Text = "פעילויות"
        Me.btnFitness.UseVisualStyleBackColor = False
        Me.btnFitness.Visible = False
        '
        'btnMedical
        '
        Me.btnMedical.BackColor = System.Drawing.Color.Red
        Me.btnMedical.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMedical.ForeColor = System.Drawing.Color.Black
        Me.btnMedical.Location = New System.Drawing.Point(128, 384)
        Me.btnMedical.Name = "btnMedical"
        Me.btnMedical.Size = New System.Drawing.Size(88, 24)
        Me.btnMedical.TabIndex = 55
        Me.btnMedical.Text = "בדיקות"
        Me.btnMedical.UseVisualStyleBackColor = False
        Me.btnMedical.Visible = False
        '
        'picHomeLogo
        '
        Me.picHomeLogo.BackColor = System.Drawing.SystemColors.Control
        Me.picHomeLogo.Image = CType(resources.GetObject("picHomeLogo.Image"), System.Drawing.Image)
        Me.picHomeLogo.Location = New System.Drawing.Point(0, 536)
        Me.picHomeLogo.Name = "picHomeLogo"
        Me.picHomeLogo.Size = New System.Drawing.Size(768, 100)
        Me.picHomeLogo.TabIndex = 48
        Me.picHomeLogo.TabStop = False
        Me.picHomeLogo.Visible = False
        '
        'MenuHome
        '
        Me.MenuHome.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem1, Me.MenuItem2, Me.MenuItem5})
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUser, Me.mnuBackup, Me.mnuUnreg, Me.mnuExit})
        Me.MenuItem9.Text = "נתונים"
        '
        'mnuUser
        '
        Me.mnuUser.Index = 0
        Me.mnuUser.Text = "עדכון פרטים אישיים"
        '
        'mnuBackup
        '
        Me.mnuBackup.Index = 1
        Me.mnuBackup.Text = "גיבוי ושחזור"
        '
        'mnuUnreg
        '
        Me.mnuUnreg.Index = 2
        Me.mnuUnreg.Text = "ביטול הרשמה"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuExit.Text = "יציאה"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInfo1, Me.mnuInfo2, Me.mnuInfo3})
        Me.MenuItem1.Text = "דפי מידע"
        '
        'mnuInfo1
        '
        Me.mnuInfo1.Index = 0
        Me.mnuInfo1.Text = "דף מידע 1"
        '
        'mnuInfo2
        '
        Me.mnuInfo2.Index = 1
        Me.mnuInfo2.Text = "דף מידע 2"
        '
        'mnuInfo3
        '
        Me.mnuInfo3.Index = 2
        Me.mnuInfo3.Text = "מרכיבי תזונה"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDeviceNone, Me.mnuDevice6100, Me.mnuDevice1100, Me.mnuDeviceBode, Me.mnuDeviceWaist, Me.mnuDeviceClipper})
        Me.MenuItem2.Text = "בחירת שיטת מדידה"
        '
        'mnuDeviceNone
        '
        Me.mnuDeviceNone.Index = 0
        Me.mnuDeviceNone.Text = "ללא מכשיר"
        '
        'mnuDevice6100
        '
        Me.mnuDevice6100.Index = 1
        Me.mnuDevice6100.Text = "6100"
        Me.mnuDevice6100.Visible = False
        '
        'mnuDevice1100
        '
        Me.mnuDevice1100.Index = 2
        Me.mnuDevice1100.Text = "1100"
        '
        'mnuDeviceBode
        '
        Me.mnuDeviceBode.Index = 3
        Me.mnuDeviceBode.Text = "RenlaLix"
        Me.mnuDeviceBode.Visible = False
        '
        'mnuDeviceWaist
        '
        Me.mnuDeviceWaist.Index = 4
        Me.mnuDeviceWaist.Text = "לפי היקף מותניים"
        '
        'mnuDeviceClipper
        '
        Me.mnuDeviceClipper.Index = 5
        Me.mnuDeviceClipper.Text = "קליפר"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHowto, Me.mnuSupport, Me.mnuAbout})
        Me.MenuItem5.Text = "עזרה"
        '
        'mnuHowto
        '
        Me.mnuHowto.Index = 0
        Me.mnuHowto.Text = "שימוש בתוכנה"
        '
        'mnuSupport
        '
        Me.mnuSupport.Index = 1
        Me.mnuSupport.Text = "תמיכה"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "אודות"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(696, -5)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(72, 37)
        Me.LinkLabel1.TabIndex = 49
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "תמיכה"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel1.Visible = False
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox1.Controls.Add(Me.lstvwMeasurements)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(128, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(512, 152)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "מדידות"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox2.Controls.Add(Me.txtSummary)
        Me.GroupBox2.Controls.Add(Me.txtRecommendations)
        Me.GroupBox2.Controls.Add(Me.txtComments)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(128, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(512, 96)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "סיכום ביקור"
        '
        'txtSummary
        '
        Me.txtSummary.BackColor = System.Drawing.Color.White
        Me.txtSummary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSummary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummary.ForeColor = System.Drawing.Color.Gray
        Me.txtSummary.Location = New System.Drawing.Point(168, 16)
        Me.txtSummary.Multiline = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSummary.Size = New System.Drawing.Size(104, 72)
        Me.txtSummary.TabIndex = 0
        Me.txtSummary.Text = "סיכום ביקור"
        '
        'txtRecommendations
        '
        Me.txtRecommendations.BackColor = System.Drawing.Color.White
        Me.txtRecommendations.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecommendations.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecommendations.ForeColor = System.Drawing.Color.Gray
        Me.txtRecommendations.Location = New System.Drawing.Point(280, 16)
        Me.txtRecommendations.Multiline = True
        Me.txtRecommendations.Name = "txtRecommendations"
        Me.txtRecommendations.ReadOnly = True
        Me.txtRecommendations.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRecommendations.Size = New System.Drawing.Size(104, 72)
        Me.txtRecommendations.TabIndex = 0
        Me.txtRecommendations.Text = "המלצות"
        '
        'txtComments
        '
        Me.txtComments.BackColor = System.Drawing.Color.White
        Me.txtComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.ForeColor = System.Drawing.Color.Gray
        Me.txtComments.Location = New System.Drawing.Point(392, 16)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ReadOnly = True
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(104, 72)
        Me.txtComments.TabIndex = 0
        Me.txtComments.Text = "הערות"
        '
        'radShow1
        '
        Me.radShow1.Appearance = System.Windows.Forms.Appearance.Button
        Me.radShow1.BackColor = System.Drawing.Color.Transparent
        Me.radShow1.Checked = True
        Me.radShow1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radShow1.ForeColor = System.Drawing.Color.Black
        Me.radShow1.Location = New System.Drawing.Point(8, 18)
        Me.radShow1.Name = "radShow1"
        Me.radShow1.Size = New System.Drawing.Size(88, 24)
        Me.radShow1.TabIndex = 51
        Me.radShow1.TabStop = True
        Me.radShow1.Text = "בדיקות"
        Me.radShow1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radShow1.UseVisualStyleBackColor = False
        '
        'radShow2
        '
        Me.radShow2.Appearance = System.Windows.Forms.Appearance.Button
        Me.radShow2.BackColor = System.Drawing.Color.Maroon
        Me.radShow2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radShow2.ForeColor = System.Drawing.Color.White
        Me.radShow2.Location = New System.Drawing.Point(8, 42)
        Me.radShow2.Name = "radShow2"
        Me.radShow2.Size = New System.Drawing.Size(88, 24)
        Me.radShow2.TabIndex = 51
        Me.radShow2.Text = "תפריט"
        Me.radShow2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radShow2.UseVisualStyleBackColor = False
        '
        'radShow3
        '
        Me.radShow3.Appearance = System.Windows.Forms.Appearance.Button
        Me.radShow3.BackColor = System.Drawing.Color.Red
        Me.radShow3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radShow3.ForeColor = System.Drawing.Color.Black
        Me.radShow3.Location = New System.Drawing.Point(128, 360)
        Me.radShow3.Name = "radShow3"
        Me.radShow3.Size = New System.Drawing.Size(104, 24)
        Me.radShow3.TabIndex = 51
        Me.radShow3.Text = "כככ"
        Me.radShow3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radShow3.UseVisualStyleBackColor = False
        Me.radShow3.Visible = False
        '
        'radShow4
        '
        Me.radShow4.Appearance = System.Windows.Forms.Appearance.Button
        Me.radShow4.BackColor = System.Drawing.Color.Maroon
        Me.radShow4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radShow4.ForeColor = System.Drawing.Color.White
        Me.radShow4.Location = New System.Drawing.Point(8, 66)
        Me.radShow4.Name = "radShow4"
        Me.radShow4.Size = New System.Drawing.Size(88, 24)
        Me.radShow4.TabIndex = 51
        Me.radShow4.Text = "פעילויות"
        Me.radShow4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radShow4.UseVisualStyleBackColor = False
        '
        'lstvMedical
        '
        Me.lstvMedical.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader16, Me.ColumnHeader2, Me.ColumnHeader14, Me.ColumnHeader13, Me.ColumnHeader26, Me.ColumnHeader12, Me.ColumnHeader11})
        Me.lstvMedical.ContextMenu = Me.mnuFood
        Me.lstvMedical.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvMedical.FullRowSelect = True
        Me.lstvMedical.GridLines = True
        Me.lstvMedical.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvMedical.HideSelection = False
        Me.lstvMedical.Location = New System.Drawing.Point(544, 328)
        Me.lstvMedical.MultiSelect = False
        Me.lstvMedical.Name = "lstvMedical"
        Me.lstvMedical.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvMedical.Size = New System.Drawing.Size(HLOGOBAR, 168)
        Me.lstvMedical.TabIndex = 0
        Me.lstvMedical.UseCompatibleStateImageBehavior = False
        Me.lstvMedical.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "לחץ דם"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "דופק"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "טריגליצרידים"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = HLOGOBAR
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "גלוקוז"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "LDL"
        Me.ColumnHeader26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "כולסטרול"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "תאריך"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 125
        '
        'mnuFood
        '
        Me.mnuFood.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdd, Me.mnuUpdate, Me.mnuPrint, Me.mnuDel})
        '
        'mnuAdd
        '
        Me.mnuAdd.Index = 0
        Me.mnuAdd.Text = "הוסף חדש"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Index = 1
        Me.mnuUpdate.Text = "הוסף עדכון"
        Me.mnuUpdate.Visible = False
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 2
        Me.mnuPrint.Text = "הדפס בדו""ח"
        Me.mnuPrint.Visible = False
        '
        'mnuDel
        '
        Me.mnuDel.Index = 3
        Me.mnuDel.Text = "מחק"
        '
        'lstvFoodMenus
        '
        Me.lstvFoodMenus.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader15, Me.ColumnHeader10, Me.ColumnHeader9})
        Me.lstvFoodMenus.ContextMenu = Me.mnuFood
        Me.lstvFoodMenus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvFoodMenus.FullRowSelect = True
        Me.lstvFoodMenus.GridLines = True
        Me.lstvFoodMenus.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvFoodMenus.HideSelection = False
        Me.lstvFoodMenus.Location = New System.Drawing.Point(458, 328)
        Me.lstvFoodMenus.MultiSelect = False
        Me.lstvFoodMenus.Name = "lstvFoodMenus"
        Me.lstvFoodMenus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvFoodMenus.Size = New System.Drawing.Size(HLOGOBAR, 168)
        Me.lstvFoodMenus.TabIndex = 51
        Me.lstvFoodMenus.UseCompatibleStateImageBehavior = False
        Me.lstvFoodMenus.View = System.Windows.Forms.View.Details
        Me.lstvFoodMenus.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "סידן"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ברזל"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "שומן"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "פחמימות"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "חלבון"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 50
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "קלוריות"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "אנמנזה"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "תאריך"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 125
        '
        'lstvExercise
        '
        Me.lstvExercise.BackColor = System.Drawing.Color.Red
        Me.lstvExercise.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.lstvExercise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvExercise.FullRowSelect = True
        Me.lstvExercise.GridLines = True
        Me.lstvExercise.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvExercise.HideSelection = False
        Me.lstvExercise.Location = New System.Drawing.Point(200, 328)
        Me.lstvExercise.MultiSelect = False
        Me.lstvExercise.Name = "lstvExercise"
        Me.lstvExercise.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvExercise.Size = New System.Drawing.Size(HLOGOBAR, 168)
        Me.lstvExercise.TabIndex = 0
        Me.lstvExercise.UseCompatibleStateImageBehavior = False
        Me.lstvExercise.View = System.Windows.Forms.View.Details
        Me.lstvExercise.Visible = False
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "קלוריות"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "יומית"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 55
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "משך"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = HLOGOBAR
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "עוצמה"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 70
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "תדירות"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader22.Width = 105
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "תאריך"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader23.Width = 115
        '
        'lstvFitness
        '
        Me.lstvFitness.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader30})
        Me.lstvFitness.ContextMenu = Me.mnuFood
        Me.lstvFitness.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvFitness.FullRowSelect = True
        Me.lstvFitness.GridLines = True
        Me.lstvFitness.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvFitness.HideSelection = False
        Me.lstvFitness.Location = New System.Drawing.Point(372, 328)
        Me.lstvFitness.MultiSelect = False
        Me.lstvFitness.Name = "lstvFitness"
        Me.lstvFitness.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvFitness.Size = New System.Drawing.Size(HLOGOBAR, 168)
        Me.lstvFitness.TabIndex = 0
        Me.lstvFitness.UseCompatibleStateImageBehavior = False
        Me.lstvFitness.View = System.Windows.Forms.View.Details
        Me.lstvFitness.Visible = False
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = ""
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "קלוריות"
        Me.ColumnHeader25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "תאריך"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 315
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.radShow1)
        Me.GroupBox3.Controls.Add(Me.radShow2)
        Me.GroupBox3.Controls.Add(Me.radShow5)
        Me.GroupBox3.Controls.Add(Me.radShow4)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(648, 377)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 119)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ניהול"
        '
        'radShow5
        '
        Me.radShow5.Appearance = System.Windows.Forms.Appearance.Button
        Me.radShow5.BackColor = System.Drawing.Color.Maroon
        Me.radShow5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.radShow5.ForeColor = System.Drawing.Color.White
        Me.radShow5.Location = New System.Drawing.Point(8, 90)
        Me.radShow5.Name = "radShow5"
        Me.radShow5.Size = New System.Drawing.Size(88, 24)
        Me.radShow5.TabIndex = 51
        Me.radShow5.Text = "שאלון"
        Me.radShow5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radShow5.UseVisualStyleBackColor = False
        '
        'btnReports
        '
        Me.btnReports.BackColor = System.Drawing.Color.Maroon
        Me.btnReports.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.ForeColor = System.Drawing.Color.White
        Me.btnReports.Location = New System.Drawing.Point(8, 18)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(88, 24)
        Me.btnReports.TabIndex = 55
        Me.btnReports.Text = "הצג"
        Me.btnReports.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Jpeg Files|*.jpg"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.Location = New System.Drawing.Point(496, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(144, 20)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "* ערך מחושב"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.btnReports)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(648, 326)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 45)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "דו""חות"
        '
        'lstvQuestionnaire
        '
        Me.lstvQuestionnaire.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.lstvQuestionnaire.ContextMenu = Me.mnuFood
        Me.lstvQuestionnaire.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstvQuestionnaire.FullRowSelect = True
        Me.lstvQuestionnaire.GridLines = True
        Me.lstvQuestionnaire.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvQuestionnaire.HideSelection = False
        Me.lstvQuestionnaire.Location = New System.Drawing.Point(286, 328)
        Me.lstvQuestionnaire.MultiSelect = False
        Me.lstvQuestionnaire.Name = "lstvQuestionnaire"
        Me.lstvQuestionnaire.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvQuestionnaire.Size = New System.Drawing.Size(HLOGOBAR, 168)
        Me.lstvQuestionnaire.TabIndex = 0
        Me.lstvQuestionnaire.UseCompatibleStateImageBehavior = False
        Me.lstvQuestionnaire.View = System.Windows.Forms.View.Details
        Me.lstvQuestionnaire.Visible = False
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = ""
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader27.Width = 0
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "כותרת"
        Me.ColumnHeader28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader28.Width = 450
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "תאריך"
        Me.ColumnHeader29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader29.Width = 125
        '
        'MeasurementsManagment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(762, 499)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lstvMedical)
        Me.Controls.Add(Me.lstvQuestionnaire)
        Me.Controls.Add(Me.lstvFitness)
        Me.Controls.Add(Me.lstvExercise)
        Me.Controls.Add(Me.lstvFoodMenus)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.picHomeLogo)
        Me.Controls.Add(Me.grbTreatmentManagement)
        Me.Controls.Add(Me.btnViewBasicReport)
        Me.Controls.Add(Me.grpReports)
        Me.Controls.Add(Me.txtTotalMeasurements)
        Me.Controls.Add(Me.lblTotalMeasurements)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.grpInput)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lnkReportRisks)
        Me.Controls.Add(Me.lnkReportEvaluation)
        Me.Controls.Add(Me.btnFoodMenu)
        Me.Controls.Add(Me.btnFitness)
        Me.Controls.Add(Me.btnMedical)
        Me.Controls.Add(Me.radShow3)
        Me.Controls.Add(Me.btnActivities)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MenuHome
        Me.Name = "MeasurementsManagment"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ניהול מדידות ודו""חות"
        Me.grpReports.ResumeLayout(False)
        Me.grbTreatmentManagement.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInput.ResumeLayout(False)
        CType(Me.picHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
