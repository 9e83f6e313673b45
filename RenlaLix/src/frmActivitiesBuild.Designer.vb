Partial Class frmActivitiesBuild
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents clmhBlank As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmActivity As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmTheme As System.Windows.Forms.ColumnHeader
	Friend WithEvents btnCopy As System.Windows.Forms.Button
	Friend WithEvents rdbDay7 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay6 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay5 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay4 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay3 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay2 As System.Windows.Forms.RadioButton
	Friend WithEvents rdbDay1 As System.Windows.Forms.RadioButton
	Friend WithEvents clmCal As System.Windows.Forms.ColumnHeader
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents ListView2 As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents lblCal As System.Windows.Forms.Label
	Friend WithEvents cmbActivity As System.Windows.Forms.ComboBox
	Friend WithEvents cmbTheme As System.Windows.Forms.ComboBox
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents btnDel As System.Windows.Forms.Button
	Friend WithEvents btnChange As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents clmDuration As System.Windows.Forms.ColumnHeader
	Friend WithEvents numDuration As System.Windows.Forms.NumericUpDown
	Friend WithEvents grpActions As System.Windows.Forms.GroupBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtDayCalSum As System.Windows.Forms.TextBox
	Friend WithEvents txtWeekCalAverage As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtCalInt As System.Windows.Forms.TextBox
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuImport As System.Windows.Forms.MenuItem
	Friend WithEvents mnuExport As System.Windows.Forms.MenuItem
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtRecommended As System.Windows.Forms.TextBox
	Friend WithEvents ListView3 As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents lstvIcons As System.Windows.Forms.ListView

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 0)
		Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 1)
		Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 2)
		Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 3)
		Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 4)
		Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 5)
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmActivitiesBuild))
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.clmhBlank = New System.Windows.Forms.ColumnHeader
		Me.clmCal = New System.Windows.Forms.ColumnHeader
		Me.clmDuration = New System.Windows.Forms.ColumnHeader
		Me.clmActivity = New System.Windows.Forms.ColumnHeader
		Me.clmTheme = New System.Windows.Forms.ColumnHeader
		Me.btnCopy = New System.Windows.Forms.Button
		Me.rdbDay7 = New System.Windows.Forms.RadioButton
		Me.rdbDay6 = New System.Windows.Forms.RadioButton
		Me.rdbDay5 = New System.Windows.Forms.RadioButton
		Me.rdbDay4 = New System.Windows.Forms.RadioButton
		Me.rdbDay3 = New System.Windows.Forms.RadioButton
		Me.rdbDay2 = New System.Windows.Forms.RadioButton
		Me.rdbDay1 = New System.Windows.Forms.RadioButton
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.btnOK = New System.Windows.Forms.Button
		Me.ListView2 = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.lblCal = New System.Windows.Forms.Label
		Me.numDuration = New System.Windows.Forms.NumericUpDown
		Me.cmbActivity = New System.Windows.Forms.ComboBox
		Me.cmbTheme = New System.Windows.Forms.ComboBox
		Me.btnCancel = New System.Windows.Forms.Button
		Me.lstvIcons = New System.Windows.Forms.ListView
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.grpActions = New System.Windows.Forms.GroupBox
		Me.btnChange = New System.Windows.Forms.Button
		Me.btnAdd = New System.Windows.Forms.Button
		Me.btnDel = New System.Windows.Forms.Button
		Me.btnClose = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.txtDayCalSum = New System.Windows.Forms.TextBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.txtWeekCalAverage = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtCalInt = New System.Windows.Forms.TextBox
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.mnuImport = New System.Windows.Forms.MenuItem
		Me.mnuExport = New System.Windows.Forms.MenuItem
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtRecommended = New System.Windows.Forms.TextBox
		Me.ListView3 = New System.Windows.Forms.ListView
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
		Me.Panel1.SuspendLayout()
		CType(Me.numDuration, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpActions.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ListView1
		'
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhBlank, Me.clmCal, Me.clmDuration, Me.clmActivity, Me.clmTheme})
		Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.ListView1.FullRowSelect = True
		Me.ListView1.GridLines = True
		Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListView1.HideSelection = False
		Me.ListView1.Location = New System.Drawing.Point(16, 48)
		Me.ListView1.MultiSelect = False
		Me.ListView1.Name = "ListView1"
		Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ListView1.Size = New System.Drawing.Size(608, 248)
		Me.ListView1.TabIndex = 1
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'clmhBlank
		'
		Me.clmhBlank.Text = ""
		Me.clmhBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.clmhBlank.Width = 0
		'
		'clmCal
		'
		Me.clmCal.Text = "קלוריות"
		Me.clmCal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'clmDuration
		'
		Me.clmDuration.Text = "משך"
		Me.clmDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'clmActivity
		'
		Me.clmActivity.Text = "פעילות"
		Me.clmActivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.clmActivity.Width = 300
		'
		'clmTheme
		'
		Me.clmTheme.Text = "נושא"
		Me.clmTheme.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.clmTheme.Width = 160
		'
		'btnCopy
		'
		Me.btnCopy.BackColor = System.Drawing.Color.Maroon
		Me.btnCopy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnCopy.ForeColor = System.Drawing.Color.White
		Me.btnCopy.Location = New System.Drawing.Point(208, 440)
		Me.btnCopy.Name = "btnCopy"
		Me.btnCopy.Size = New System.Drawing.Size(56, 40)
		Me.btnCopy.TabIndex = 21
		Me.btnCopy.Text = "העתקת יום"
		'
		'rdbDay7
		'
		Me.rdbDay7.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay7.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay7.Location = New System.Drawing.Point(272, 440)
		Me.rdbDay7.Name = "rdbDay7"
		Me.rdbDay7.Size = New System.Drawing.Size(72, 40)
		Me.rdbDay7.TabIndex = 20
		Me.rdbDay7.Text = "יום שבת"
		Me.rdbDay7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay6
		'
		Me.rdbDay6.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay6.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay6.Location = New System.Drawing.Point(344, 440)
		Me.rdbDay6.Name = "rdbDay6"
		Me.rdbDay6.Size = New System.Drawing.Size(72, 40)
		Me.rdbDay6.TabIndex = 19
		Me.rdbDay6.Text = "יום שישי"
		Me.rdbDay6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay5
		'
		Me.rdbDay5.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay5.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay5.Location = New System.Drawing.Point(416, 440)
		Me.rdbDay5.Name = "rdbDay5"
		Me.rdbDay5.Size = New System.Drawing.Size(72, 40)
		Me.rdbDay5.TabIndex = 18
		Me.rdbDay5.Text = "יום חמישי"
		Me.rdbDay5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay4
		'
		Me.rdbDay4.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay4.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay4.Location = New System.Drawing.Point(488, 440)
		Me.rdbDay4.Name = "rdbDay4"
		Me.rdbDay4.Size = New System.Drawing.Size(64, 40)
		Me.rdbDay4.TabIndex = 17
		Me.rdbDay4.Text = "יום רביעי"
		Me.rdbDay4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay3
		'
		Me.rdbDay3.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay3.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay3.Location = New System.Drawing.Point(552, 440)
		Me.rdbDay3.Name = "rdbDay3"
		Me.rdbDay3.Size = New System.Drawing.Size(64, 40)
		Me.rdbDay3.TabIndex = 16
		Me.rdbDay3.Text = "יום שלישי"
		Me.rdbDay3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay2
		'
		Me.rdbDay2.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay2.BackColor = System.Drawing.Color.LightSteelBlue
		Me.rdbDay2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay2.Location = New System.Drawing.Point(616, 440)
		Me.rdbDay2.Name = "rdbDay2"
		Me.rdbDay2.Size = New System.Drawing.Size(64, 40)
		Me.rdbDay2.TabIndex = 15
		Me.rdbDay2.Text = "יום שני"
		Me.rdbDay2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'rdbDay1
		'
		Me.rdbDay1.Appearance = System.Windows.Forms.Appearance.Button
		Me.rdbDay1.BackColor = System.Drawing.Color.SteelBlue
		Me.rdbDay1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.rdbDay1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.rdbDay1.Location = New System.Drawing.Point(680, 440)
		Me.rdbDay1.Name = "rdbDay1"
		Me.rdbDay1.Size = New System.Drawing.Size(64, 40)
		Me.rdbDay1.TabIndex = 14
		Me.rdbDay1.Text = "יום ראשון"
		Me.rdbDay1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.btnOK)
		Me.Panel1.Controls.Add(Me.ListView2)
		Me.Panel1.Controls.Add(Me.lblCal)
		Me.Panel1.Controls.Add(Me.numDuration)
		Me.Panel1.Controls.Add(Me.cmbActivity)
		Me.Panel1.Controls.Add(Me.cmbTheme)
		Me.Panel1.Controls.Add(Me.btnCancel)
		Me.Panel1.Controls.Add(Me.lstvIcons)
		Me.Panel1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Panel1.ForeColor = System.Drawing.Color.Black
		Me.Panel1.Location = New System.Drawing.Point(16, 304)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(608, 112)
		Me.Panel1.TabIndex = 22
		Me.Panel1.Visible = False
		'
		'btnOK
		'
		Me.btnOK.BackColor = System.Drawing.Color.Maroon
		Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnOK.ForeColor = System.Drawing.Color.White
		Me.btnOK.Location = New System.Drawing.Point(8, 80)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(56, 23)
		Me.btnOK.TabIndex = 24
		Me.btnOK.Text = "אישור"
		'
		'ListView2
		'
		Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
		Me.ListView2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView2.FullRowSelect = True
		Me.ListView2.GridLines = True
		Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListView2.HideSelection = False
		Me.ListView2.Location = New System.Drawing.Point(0, 0)
		Me.ListView2.MultiSelect = False
		Me.ListView2.Name = "ListView2"
		Me.ListView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ListView2.Size = New System.Drawing.Size(608, 20)
		Me.ListView2.TabIndex = 31
		Me.ListView2.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = ""
		Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader1.Width = 0
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "קלוריות"
		Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "משך"
		Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "פעילות"
		Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader4.Width = 300
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "נושא"
		Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader5.Width = 160
		'
		'lblCal
		'
		Me.lblCal.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.lblCal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblCal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCal.Location = New System.Drawing.Point(0, 24)
		Me.lblCal.Name = "lblCal"
		Me.lblCal.Size = New System.Drawing.Size(60, 20)
		Me.lblCal.TabIndex = 30
		Me.lblCal.Text = "0"
		Me.lblCal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'numDuration
		'
		Me.numDuration.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numDuration.Increment = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDuration.Location = New System.Drawing.Point(60, 24)
		Me.numDuration.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
		Me.numDuration.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
		Me.numDuration.Name = "numDuration"
		Me.numDuration.Size = New System.Drawing.Size(60, 22)
		Me.numDuration.TabIndex = 29
		Me.numDuration.Value = New Decimal(New Integer() {5, 0, 0, 0})
		'
		'cmbActivity
		'
		Me.cmbActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbActivity.Location = New System.Drawing.Point(120, 24)
		Me.cmbActivity.Name = "cmbActivity"
		Me.cmbActivity.Size = New System.Drawing.Size(300, 26)
		Me.cmbActivity.TabIndex = 28
		'
		'cmbTheme
		'
		Me.cmbTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTheme.Location = New System.Drawing.Point(420, 24)
		Me.cmbTheme.Name = "cmbTheme"
		Me.cmbTheme.Size = New System.Drawing.Size(160, 26)
		Me.cmbTheme.TabIndex = 27
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.Color.Maroon
		Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnCancel.ForeColor = System.Drawing.Color.White
		Me.btnCancel.Location = New System.Drawing.Point(72, 80)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(56, 23)
		Me.btnCancel.TabIndex = 25
		Me.btnCancel.Text = "ביטול"
		'
		'lstvIcons
		'
		Me.lstvIcons.BackColor = System.Drawing.Color.Gainsboro
		Me.lstvIcons.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lstvIcons.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.lstvIcons.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6})
		Me.lstvIcons.LargeImageList = Me.ImageList1
		Me.lstvIcons.Location = New System.Drawing.Point(144, 48)
		Me.lstvIcons.MultiSelect = False
		Me.lstvIcons.Name = "lstvIcons"
		Me.lstvIcons.Scrollable = False
		Me.lstvIcons.Size = New System.Drawing.Size(456, 56)
		Me.lstvIcons.TabIndex = 32
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'grpActions
		'
		Me.grpActions.BackColor = System.Drawing.Color.Gainsboro
		Me.grpActions.Controls.Add(Me.btnChange)
		Me.grpActions.Controls.Add(Me.btnAdd)
		Me.grpActions.Controls.Add(Me.btnDel)
		Me.grpActions.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpActions.ForeColor = System.Drawing.Color.Black
		Me.grpActions.Location = New System.Drawing.Point(632, 48)
		Me.grpActions.Name = "grpActions"
		Me.grpActions.Size = New System.Drawing.Size(112, 248)
		Me.grpActions.TabIndex = 23
		Me.grpActions.TabStop = False
		Me.grpActions.Text = "פעילויות"
		'
		'btnChange
		'
		Me.btnChange.BackColor = System.Drawing.Color.Maroon
		Me.btnChange.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnChange.ForeColor = System.Drawing.Color.White
		Me.btnChange.Location = New System.Drawing.Point(8, 88)
		Me.btnChange.Name = "btnChange"
		Me.btnChange.Size = New System.Drawing.Size(96, 24)
		Me.btnChange.TabIndex = 2
		Me.btnChange.Text = "שינוי משך"
		'
		'btnAdd
		'
		Me.btnAdd.BackColor = System.Drawing.Color.Maroon
		Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnAdd.ForeColor = System.Drawing.Color.White
		Me.btnAdd.Location = New System.Drawing.Point(8, 24)
		Me.btnAdd.Name = "btnAdd"
		Me.btnAdd.Size = New System.Drawing.Size(96, 24)
		Me.btnAdd.TabIndex = 0
		Me.btnAdd.Text = "הוספה"
		'
		'btnDel
		'
		Me.btnDel.BackColor = System.Drawing.Color.Maroon
		Me.btnDel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnDel.ForeColor = System.Drawing.Color.White
		Me.btnDel.Location = New System.Drawing.Point(8, 56)
		Me.btnDel.Name = "btnDel"
		Me.btnDel.Size = New System.Drawing.Size(96, 24)
		Me.btnDel.TabIndex = 1
		Me.btnDel.Text = "מחיקה"
		'
		'btnClose
		'
		Me.btnClose.BackColor = System.Drawing.Color.Maroon
		Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnClose.ForeColor = System.Drawing.Color.White
		Me.btnClose.Location = New System.Drawing.Point(16, 440)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(56, 40)
		Me.btnClose.TabIndex = 26
		Me.btnClose.Text = "סגור"
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(16, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(80, 20)
		Me.Label8.TabIndex = 27
		Me.Label8.Text = "ליום זה:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtDayCalSum
		'
		Me.txtDayCalSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.txtDayCalSum.Location = New System.Drawing.Point(16, 32)
		Me.txtDayCalSum.Name = "txtDayCalSum"
		Me.txtDayCalSum.ReadOnly = True
		Me.txtDayCalSum.Size = New System.Drawing.Size(80, 20)
		Me.txtDayCalSum.TabIndex = 28
		Me.txtDayCalSum.TabStop = False
		Me.txtDayCalSum.Text = ""
		Me.txtDayCalSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
		Me.GroupBox1.Controls.Add(Me.txtWeekCalAverage)
		Me.GroupBox1.Controls.Add(Me.txtDayCalSum)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.Black
		Me.GroupBox1.Location = New System.Drawing.Point(632, 304)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(112, 112)
		Me.GroupBox1.TabIndex = 29
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "סיכום קלוריות"
		'
		'txtWeekCalAverage
		'
		Me.txtWeekCalAverage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.txtWeekCalAverage.Location = New System.Drawing.Point(16, 80)
		Me.txtWeekCalAverage.Name = "txtWeekCalAverage"
		Me.txtWeekCalAverage.ReadOnly = True
		Me.txtWeekCalAverage.Size = New System.Drawing.Size(80, 20)
		Me.txtWeekCalAverage.TabIndex = 28
		Me.txtWeekCalAverage.TabStop = False
		Me.txtWeekCalAverage.Text = ""
		Me.txtWeekCalAverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(16, 64)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(80, 20)
		Me.Label1.TabIndex = 27
		Me.Label1.Text = "ממוצע שבועי:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(104, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(320, 22)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "RMR + פקטור התנהלות יומית (ללא פעילות גופנית)"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtCalInt
		'
		Me.txtCalInt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCalInt.Location = New System.Drawing.Point(16, 16)
		Me.txtCalInt.Name = "txtCalInt"
		Me.txtCalInt.ReadOnly = True
		Me.txtCalInt.Size = New System.Drawing.Size(80, 22)
		Me.txtCalInt.TabIndex = 31
		Me.txtCalInt.TabStop = False
		Me.txtCalInt.Text = ""
		Me.txtCalInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 0
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImport, Me.mnuExport})
		Me.MenuItem1.Text = "יומן פעילויות"
		'
		'mnuImport
		'
		Me.mnuImport.Index = 0
		Me.mnuImport.Text = "קליטה מקובץ..."
		'
		'mnuExport
		'
		Me.mnuExport.Index = 1
		Me.mnuExport.Text = "יצוא אל קובץ..."
		'
		'SaveFileDialog1
		'
		Me.SaveFileDialog1.Filter = "Bio-Fat Files|*.bfa"
		Me.SaveFileDialog1.RestoreDirectory = True
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.Filter = "Bio-Fat Files|*.bfa"
		Me.OpenFileDialog1.RestoreDirectory = True
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(568, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(192, 22)
		Me.Label6.TabIndex = 30
		Me.Label6.Text = "הוצאה אנרגטית מומלצת:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRecommended
		'
		Me.txtRecommended.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRecommended.Location = New System.Drawing.Point(472, 16)
		Me.txtRecommended.Name = "txtRecommended"
		Me.txtRecommended.ReadOnly = True
		Me.txtRecommended.Size = New System.Drawing.Size(88, 22)
		Me.txtRecommended.TabIndex = 31
		Me.txtRecommended.TabStop = False
		Me.txtRecommended.Text = ""
		Me.txtRecommended.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'ListView3
		'
		Me.ListView3.BackColor = System.Drawing.Color.Ivory
		Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
		Me.ListView3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.ListView3.FullRowSelect = True
		Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView3.Location = New System.Drawing.Point(16, 304)
		Me.ListView3.MultiSelect = False
		Me.ListView3.Name = "ListView3"
		Me.ListView3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ListView3.Scrollable = False
		Me.ListView3.Size = New System.Drawing.Size(608, 24)
		Me.ListView3.TabIndex = 1
		Me.ListView3.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader6
		'
		Me.ColumnHeader6.Text = ""
		Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader6.Width = 0
		'
		'ColumnHeader7
		'
		Me.ColumnHeader7.Text = "קלוריות"
		Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnHeader8
		'
		Me.ColumnHeader8.Text = "משך"
		Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ColumnHeader9
		'
		Me.ColumnHeader9.Text = "פעילות"
		Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader9.Width = 300
		'
		'ColumnHeader10
		'
		Me.ColumnHeader10.Text = "נושא"
		Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader10.Width = 200
		'
		'frmActivitiesBuild
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(762, 499)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.txtCalInt)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.grpActions)
		Me.Controls.Add(Me.btnCopy)
		Me.Controls.Add(Me.rdbDay7)
		Me.Controls.Add(Me.rdbDay6)
		Me.Controls.Add(Me.rdbDay5)
		Me.Controls.Add(Me.rdbDay4)
		Me.Controls.Add(Me.rdbDay3)
		Me.Controls.Add(Me.rdbDay2)
		Me.Controls.Add(Me.rdbDay1)
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtRecommended)
		Me.Controls.Add(Me.ListView3)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Menu = Me.MainMenu1
		Me.Name = "frmActivitiesBuild"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "מערכת הרכבת תוכנית פעילויות"
		Me.Panel1.ResumeLayout(False)
		CType(Me.numDuration, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpActions.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
