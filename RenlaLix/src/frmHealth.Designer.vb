<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHealth
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fldID As System.Windows.Forms.TextBox
    Friend WithEvents fldLastName As System.Windows.Forms.TextBox
    Friend WithEvents fldName As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fldTest As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents fldSmokeStatus As System.Windows.Forms.TextBox
    Friend WithEvents fldSmokeStatus3 As System.Windows.Forms.RadioButton
    Friend WithEvents fldSmokeStatus2 As System.Windows.Forms.RadioButton
    Friend WithEvents fldSmokeStatus1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents fldSmokeAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents fldSmokeStart As System.Windows.Forms.TextBox
    Friend WithEvents fldSmokeEnd As System.Windows.Forms.TextBox
    Friend WithEvents fldLine4 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLabel4 As System.Windows.Forms.Label
    Friend WithEvents fldLine3 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLabel3 As System.Windows.Forms.Label
    Friend WithEvents fldLine2 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLabel2 As System.Windows.Forms.Label
    Friend WithEvents fldLine1 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLabel1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fldLine17 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine8 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine16 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine7 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine15 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine6 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine14 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine5 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine13 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine12 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine11 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine10 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLine9 As System.Windows.Forms.ComboBox
    Friend WithEvents fldLabel17 As System.Windows.Forms.Label
    Friend WithEvents fldLabel8 As System.Windows.Forms.Label
    Friend WithEvents fldLabel16 As System.Windows.Forms.Label
    Friend WithEvents fldLabel7 As System.Windows.Forms.Label
    Friend WithEvents fldLabel15 As System.Windows.Forms.Label
    Friend WithEvents fldLabel6 As System.Windows.Forms.Label
    Friend WithEvents fldLabel14 As System.Windows.Forms.Label
    Friend WithEvents fldLabel5 As System.Windows.Forms.Label
    Friend WithEvents fldLabel13 As System.Windows.Forms.Label
    Friend WithEvents fldLabel12 As System.Windows.Forms.Label
    Friend WithEvents fldLabel11 As System.Windows.Forms.Label
    Friend WithEvents fldLabel10 As System.Windows.Forms.Label
    Friend WithEvents fldLabel9 As System.Windows.Forms.Label
    Friend WithEvents chkRisk1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRisk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRisk3 As System.Windows.Forms.CheckBox
    Friend WithEvents lstDates As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHealth))
        Me.fldID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.fldLastName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.fldName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.fldLine17 = New System.Windows.Forms.ComboBox
        Me.fldLabel17 = New System.Windows.Forms.Label
        Me.fldLine8 = New System.Windows.Forms.ComboBox
        Me.fldLabel8 = New System.Windows.Forms.Label
        Me.fldLine16 = New System.Windows.Forms.ComboBox
        Me.fldLabel16 = New System.Windows.Forms.Label
        Me.fldLine7 = New System.Windows.Forms.ComboBox
        Me.fldLabel7 = New System.Windows.Forms.Label
        Me.fldLine15 = New System.Windows.Forms.ComboBox
        Me.fldLabel15 = New System.Windows.Forms.Label
        Me.fldLine6 = New System.Windows.Forms.ComboBox
        Me.fldLabel6 = New System.Windows.Forms.Label
        Me.fldLine14 = New System.Windows.Forms.ComboBox
        Me.fldLabel14 = New System.Windows.Forms.Label
        Me.fldLine5 = New System.Windows.Forms.ComboBox
        Me.fldLabel5 = New System.Windows.Forms.Label
        Me.fldLine13 = New System.Windows.Forms.ComboBox
        Me.fldLabel13 = New System.Windows.Forms.Label
        Me.fldLine12 = New System.Windows.Forms.ComboBox
        Me.fldLabel12 = New System.Windows.Forms.Label
        Me.fldLine4 = New System.Windows.Forms.ComboBox
        Me.fldLabel4 = New System.Windows.Forms.Label
        Me.fldLine11 = New System.Windows.Forms.ComboBox
        Me.fldLabel11 = New System.Windows.Forms.Label
        Me.fldLine3 = New System.Windows.Forms.ComboBox
        Me.fldLabel3 = New System.Windows.Forms.Label
        Me.fldLine10 = New System.Windows.Forms.ComboBox
        Me.fldLabel10 = New System.Windows.Forms.Label
        Me.fldLine2 = New System.Windows.Forms.ComboBox
        Me.fldLabel2 = New System.Windows.Forms.Label
        Me.fldLine9 = New System.Windows.Forms.ComboBox
        Me.fldLabel9 = New System.Windows.Forms.Label
        Me.fldLine1 = New System.Windows.Forms.ComboBox
        Me.fldLabel1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.fldSmokeStatus = New System.Windows.Forms.TextBox
        Me.fldSmokeStatus3 = New System.Windows.Forms.RadioButton
        Me.fldSmokeStatus2 = New System.Windows.Forms.RadioButton
        Me.fldSmokeStatus1 = New System.Windows.Forms.RadioButton
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.fldSmokeAmount = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.fldSmokeStart = New System.Windows.Forms.TextBox
        Me.fldSmokeEnd = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRisk1 = New System.Windows.Forms.CheckBox
        Me.chkRisk2 = New System.Windows.Forms.CheckBox
        Me.chkRisk3 = New System.Windows.Forms.CheckBox
        Me.fldTest = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstDates = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fldID
        '
        Me.fldID.BackColor = System.Drawing.SystemColors.Control
        Me.fldID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldID.Location = New System.Drawing.Point(656, 48)
        Me.fldID.Name = "fldID"
        Me.fldID.ReadOnly = True
        Me.fldID.Size = New System.Drawing.Size(104, 20)
        Me.fldID.TabIndex = 48
        Me.fldID.Text = ""
        Me.fldID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(656, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 20)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "מספר זהות:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fldLastName
        '
        Me.fldLastName.BackColor = System.Drawing.SystemColors.Control
        Me.fldLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLastName.Location = New System.Drawing.Point(392, 48)
        Me.fldLastName.Name = "fldLastName"
        Me.fldLastName.ReadOnly = True
        Me.fldLastName.Size = New System.Drawing.Size(104, 20)
        Me.fldLastName.TabIndex = 46
        Me.fldLastName.Text = ""
        Me.fldLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(392, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "שם משפחה:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fldName
        '
        Me.fldName.BackColor = System.Drawing.SystemColors.Control
        Me.fldName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldName.Location = New System.Drawing.Point(520, 48)
        Me.fldName.Name = "fldName"
        Me.fldName.ReadOnly = True
        Me.fldName.Size = New System.Drawing.Size(104, 20)
        Me.fldName.TabIndex = 44
        Me.fldName.Text = ""
        Me.fldName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(520, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "שם פרטי:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.btnAdd.Enabled = False
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(456, 544)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(128, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "עדכון"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(192, 544)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ביטול"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.fldLine17)
        Me.Panel1.Controls.Add(Me.fldLabel17)
        Me.Panel1.Controls.Add(Me.fldLine8)
        Me.Panel1.Controls.Add(Me.fldLabel8)
        Me.Panel1.Controls.Add(Me.fldLine16)
        Me.Panel1.Controls.Add(Me.fldLabel16)
        Me.Panel1.Controls.Add(Me.fldLine7)
        Me.Panel1.Controls.Add(Me.fldLabel7)
        Me.Panel1.Controls.Add(Me.fldLine15)
        Me.Panel1.Controls.Add(Me.fldLabel15)
        Me.Panel1.Controls.Add(Me.fldLine6)
        Me.Panel1.Controls.Add(Me.fldLabel6)
        Me.Panel1.Controls.Add(Me.fldLine14)
        Me.Panel1.Controls.Add(Me.fldLabel14)
        Me.Panel1.Controls.Add(Me.fldLine5)
        Me.Panel1.Controls.Add(Me.fldLabel5)
        Me.Panel1.Controls.Add(Me.fldLine13)
        Me.Panel1.Controls.Add(Me.fldLabel13)
        Me.Panel1.Controls.Add(Me.fldLine12)
        Me.Panel1.Controls.Add(Me.fldLabel12)
        Me.Panel1.Controls.Add(Me.fldLine4)
        Me.Panel1.Controls.Add(Me.fldLabel4)
        Me.Panel1.Controls.Add(Me.fldLine11)
        Me.Panel1.Controls.Add(Me.fldLabel11)
        Me.Panel1.Controls.Add(Me.fldLine3)
        Me.Panel1.Controls.Add(Me.fldLabel3)
        Me.Panel1.Controls.Add(Me.fldLine10)
        Me.Panel1.Controls.Add(Me.fldLabel10)
        Me.Panel1.Controls.Add(Me.fldLine2)
        Me.Panel1.Controls.Add(Me.fldLabel2)
        Me.Panel1.Controls.Add(Me.fldLine9)
        Me.Panel1.Controls.Add(Me.fldLabel9)
        Me.Panel1.Controls.Add(Me.fldLine1)
        Me.Panel1.Controls.Add(Me.fldLabel1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.fldTest)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(16, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 432)
        Me.Panel1.TabIndex = 49
        '
        'fldLine17
        '
        Me.fldLine17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine17.Location = New System.Drawing.Point(24, 632)
        Me.fldLine17.Name = "fldLine17"
        Me.fldLine17.Size = New System.Drawing.Size(328, 24)
        Me.fldLine17.TabIndex = 179
        Me.fldLine17.Text = "לא"
        '
        'fldLabel17
        '
        Me.fldLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel17.Location = New System.Drawing.Point(32, 616)
        Me.fldLabel17.Name = "fldLabel17"
        Me.fldLabel17.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel17.TabIndex = 177
        Me.fldLabel17.Text = "בעיה או מחלה אחרת שלא הוזכרו בשאלון"
        Me.fldLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine8
        '
        Me.fldLine8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine8.Location = New System.Drawing.Point(376, 632)
        Me.fldLine8.Name = "fldLine8"
        Me.fldLine8.Size = New System.Drawing.Size(328, 24)
        Me.fldLine8.TabIndex = 176
        Me.fldLine8.Text = "לא"
        '
        'fldLabel8
        '
        Me.fldLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel8.Location = New System.Drawing.Point(384, 616)
        Me.fldLabel8.Name = "fldLabel8"
        Me.fldLabel8.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel8.TabIndex = 174
        Me.fldLabel8.Text = "חבלת ראש ו/או זעזוע מוח"
        Me.fldLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine16
        '
        Me.fldLine16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine16.Location = New System.Drawing.Point(24, 584)
        Me.fldLine16.Name = "fldLine16"
        Me.fldLine16.Size = New System.Drawing.Size(328, 24)
        Me.fldLine16.TabIndex = 173
        Me.fldLine16.Text = "לא"
        '
        'fldLabel16
        '
        Me.fldLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel16.Location = New System.Drawing.Point(32, 568)
        Me.fldLabel16.Name = "fldLabel16"
        Me.fldLabel16.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel16.TabIndex = 171
        Me.fldLabel16.Text = "טיפול תרופתי קבוע"
        Me.fldLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine7
        '
        Me.fldLine7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine7.Location = New System.Drawing.Point(376, 584)
        Me.fldLine7.Name = "fldLine7"
        Me.fldLine7.Size = New System.Drawing.Size(328, 24)
        Me.fldLine7.TabIndex = 170
        Me.fldLine7.Text = "לא"
        '
        'fldLabel7
        '
        Me.fldLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel7.Location = New System.Drawing.Point(384, 568)
        Me.fldLabel7.Name = "fldLabel7"
        Me.fldLabel7.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel7.TabIndex = 168
        Me.fldLabel7.Text = "איבוד הכרה בחום"
        Me.fldLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine15
        '
        Me.fldLine15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine15.Location = New System.Drawing.Point(24, 536)
        Me.fldLine15.Name = "fldLine15"
        Me.fldLine15.Size = New System.Drawing.Size(328, 24)
        Me.fldLine15.TabIndex = 167
        Me.fldLine15.Text = "לא"
        '
        'fldLabel15
        '
        Me.fldLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel15.Location = New System.Drawing.Point(32, 520)
        Me.fldLabel15.Name = "fldLabel15"
        Me.fldLabel15.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel15.TabIndex = 165
        Me.fldLabel15.Text = "בעיות בדרכי הנשימה"
        Me.fldLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine6
        '
        Me.fldLine6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine6.Location = New System.Drawing.Point(376, 536)
        Me.fldLine6.Name = "fldLine6"
        Me.fldLine6.Size = New System.Drawing.Size(328, 24)
        Me.fldLine6.TabIndex = 164
        Me.fldLine6.Text = "לא"
        '
        'fldLabel6
        '
        Me.fldLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel6.Location = New System.Drawing.Point(384, 520)
        Me.fldLabel6.Name = "fldLabel6"
        Me.fldLabel6.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel6.TabIndex = 162
        Me.fldLabel6.Text = "דפיקות לב מהירות - עזות או חוסר פעימה"
        Me.fldLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine14
        '
        Me.fldLine14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine14.Location = New System.Drawing.Point(24, 488)
        Me.fldLine14.Name = "fldLine14"
        Me.fldLine14.Size = New System.Drawing.Size(328, 24)
        Me.fldLine14.TabIndex = 161
        Me.fldLine14.Text = "לא"
        '
        'fldLabel14
        '
        Me.fldLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel14.Location = New System.Drawing.Point(32, 472)
        Me.fldLabel14.Name = "fldLabel14"
        Me.fldLabel14.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel14.TabIndex = 159
        Me.fldLabel14.Text = "מחלות דם ו/או כלי דם"
        Me.fldLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine5
        '
        Me.fldLine5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine5.Location = New System.Drawing.Point(376, 488)
        Me.fldLine5.Name = "fldLine5"
        Me.fldLine5.Size = New System.Drawing.Size(328, 24)
        Me.fldLine5.TabIndex = 158
        Me.fldLine5.Text = "לא"
        '
        'fldLabel5
        '
        Me.fldLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel5.Location = New System.Drawing.Point(384, 472)
        Me.fldLabel5.Name = "fldLabel5"
        Me.fldLabel5.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel5.TabIndex = 156
        Me.fldLabel5.Text = "איוושה או רשרוש בלב"
        Me.fldLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine13
        '
        Me.fldLine13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine13.Location = New System.Drawing.Point(24, 440)
        Me.fldLine13.Name = "fldLine13"
        Me.fldLine13.Size = New System.Drawing.Size(328, 24)
        Me.fldLine13.TabIndex = 155
        Me.fldLine13.Text = "לא"
        '
        'fldLabel13
        '
        Me.fldLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel13.Location = New System.Drawing.Point(32, 424)
        Me.fldLabel13.Name = "fldLabel13"
        Me.fldLabel13.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel13.TabIndex = 153
        Me.fldLabel13.Text = "מחלות לב"
        Me.fldLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine12
        '
        Me.fldLine12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine12.Location = New System.Drawing.Point(24, 392)
        Me.fldLine12.Name = "fldLine12"
        Me.fldLine12.Size = New System.Drawing.Size(328, 24)
        Me.fldLine12.TabIndex = 152
        Me.fldLine12.Text = "לא"
        '
        'fldLabel12
        '
        Me.fldLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel12.Location = New System.Drawing.Point(32, 376)
        Me.fldLabel12.Name = "fldLabel12"
        Me.fldLabel12.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel12.TabIndex = 150
        Me.fldLabel12.Text = "מחלות אנדוקריניות"
        Me.fldLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine4
        '
        Me.fldLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine4.Location = New System.Drawing.Point(376, 440)
        Me.fldLine4.Name = "fldLine4"
        Me.fldLine4.Size = New System.Drawing.Size(328, 24)
        Me.fldLine4.TabIndex = 149
        Me.fldLine4.Text = "לא"
        '
        'fldLabel4
        '
        Me.fldLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel4.Location = New System.Drawing.Point(384, 424)
        Me.fldLabel4.Name = "fldLabel4"
        Me.fldLabel4.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel4.TabIndex = 147
        Me.fldLabel4.Text = "כאבי ראש קשים"
        Me.fldLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine11
        '
        Me.fldLine11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine11.Location = New System.Drawing.Point(24, 344)
        Me.fldLine11.Name = "fldLine11"
        Me.fldLine11.Size = New System.Drawing.Size(328, 24)
        Me.fldLine11.TabIndex = 146
        Me.fldLine11.Text = "לא"
        '
        'fldLabel11
        '
        Me.fldLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel11.Location = New System.Drawing.Point(32, 328)
        Me.fldLabel11.Name = "fldLabel11"
        Me.fldLabel11.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel11.TabIndex = 144
        Me.fldLabel11.Text = "מחלות ממאירות"
        Me.fldLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine3
        '
        Me.fldLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine3.Location = New System.Drawing.Point(376, 392)
        Me.fldLine3.Name = "fldLine3"
        Me.fldLine3.Size = New System.Drawing.Size(328, 24)
        Me.fldLine3.TabIndex = 143
        Me.fldLine3.Text = "לא"
        '
        'fldLabel3
        '
        Me.fldLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel3.Location = New System.Drawing.Point(384, 376)
        Me.fldLabel3.Name = "fldLabel3"
        Me.fldLabel3.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel3.TabIndex = 141
        Me.fldLabel3.Text = "סחרחורת במאמץ"
        Me.fldLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine10
        '
        Me.fldLine10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine10.Location = New System.Drawing.Point(24, 296)
        Me.fldLine10.Name = "fldLine10"
        Me.fldLine10.Size = New System.Drawing.Size(328, 24)
        Me.fldLine10.TabIndex = 140
        Me.fldLine10.Text = "לא"
        '
        'fldLabel10
        '
        Me.fldLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel10.Location = New System.Drawing.Point(32, 280)
        Me.fldLabel10.Name = "fldLabel10"
        Me.fldLabel10.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel10.TabIndex = 138
        Me.fldLabel10.Text = "פגיעה במערכת העצבים"
        Me.fldLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine2
        '
        Me.fldLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine2.Location = New System.Drawing.Point(376, 344)
        Me.fldLine2.Name = "fldLine2"
        Me.fldLine2.Size = New System.Drawing.Size(328, 24)
        Me.fldLine2.TabIndex = 137
        Me.fldLine2.Text = "לא"
        '
        'fldLabel2
        '
        Me.fldLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel2.Location = New System.Drawing.Point(384, 328)
        Me.fldLabel2.Name = "fldLabel2"
        Me.fldLabel2.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel2.TabIndex = 135
        Me.fldLabel2.Text = "איבוד הכרה במאמץ"
        Me.fldLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine9
        '
        Me.fldLine9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine9.Location = New System.Drawing.Point(376, 680)
        Me.fldLine9.Name = "fldLine9"
        Me.fldLine9.Size = New System.Drawing.Size(328, 24)
        Me.fldLine9.TabIndex = 134
        Me.fldLine9.Text = "לא"
        '
        'fldLabel9
        '
        Me.fldLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel9.Location = New System.Drawing.Point(384, 664)
        Me.fldLabel9.Name = "fldLabel9"
        Me.fldLabel9.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel9.TabIndex = 132
        Me.fldLabel9.Text = "בעיות אורטופדיות"
        Me.fldLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldLine1
        '
        Me.fldLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLine1.Location = New System.Drawing.Point(376, 296)
        Me.fldLine1.Name = "fldLine1"
        Me.fldLine1.Size = New System.Drawing.Size(328, 24)
        Me.fldLine1.TabIndex = 131
        Me.fldLine1.Text = "לא"
        '
        'fldLabel1
        '
        Me.fldLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldLabel1.Location = New System.Drawing.Point(384, 280)
        Me.fldLabel1.Name = "fldLabel1"
        Me.fldLabel1.Size = New System.Drawing.Size(320, 20)
        Me.fldLabel1.TabIndex = 129
        Me.fldLabel1.Text = "כאבים בחזה בזמן מאמץ או מיד אחריו"
        Me.fldLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.fldSmokeStatus)
        Me.GroupBox3.Controls.Add(Me.fldSmokeStatus3)
        Me.GroupBox3.Controls.Add(Me.fldSmokeStatus2)
        Me.GroupBox3.Controls.Add(Me.fldSmokeStatus1)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.fldSmokeAmount)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.fldSmokeStart)
        Me.GroupBox3.Controls.Add(Me.fldSmokeEnd)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Sienna
        Me.GroupBox3.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(704, 96)
        Me.GroupBox3.TabIndex = 77
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "עישון"
        '
        'fldSmokeStatus
        '
        Me.fldSmokeStatus.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeStatus.Location = New System.Drawing.Point(16, 18)
        Me.fldSmokeStatus.Name = "fldSmokeStatus"
        Me.fldSmokeStatus.Size = New System.Drawing.Size(16, 25)
        Me.fldSmokeStatus.TabIndex = 82
        Me.fldSmokeStatus.Text = ""
        Me.fldSmokeStatus.Visible = False
        '
        'fldSmokeStatus3
        '
        Me.fldSmokeStatus3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeStatus3.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeStatus3.Location = New System.Drawing.Point(16, 24)
        Me.fldSmokeStatus3.Name = "fldSmokeStatus3"
        Me.fldSmokeStatus3.Size = New System.Drawing.Size(224, 24)
        Me.fldSmokeStatus3.TabIndex = 81
        Me.fldSmokeStatus3.Text = "עישנתי בעבר"
        '
        'fldSmokeStatus2
        '
        Me.fldSmokeStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeStatus2.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeStatus2.Location = New System.Drawing.Point(240, 24)
        Me.fldSmokeStatus2.Name = "fldSmokeStatus2"
        Me.fldSmokeStatus2.Size = New System.Drawing.Size(224, 24)
        Me.fldSmokeStatus2.TabIndex = 80
        Me.fldSmokeStatus2.Text = "מעשן/ת בהווה"
        '
        'fldSmokeStatus1
        '
        Me.fldSmokeStatus1.Checked = True
        Me.fldSmokeStatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeStatus1.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeStatus1.Location = New System.Drawing.Point(464, 24)
        Me.fldSmokeStatus1.Name = "fldSmokeStatus1"
        Me.fldSmokeStatus1.Size = New System.Drawing.Size(224, 24)
        Me.fldSmokeStatus1.TabIndex = 79
        Me.fldSmokeStatus1.TabStop = True
        Me.fldSmokeStatus1.Text = "לא מעשן/ת ולא עישנתי בעבר"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(96, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 20)
        Me.Label25.TabIndex = 77
        Me.Label25.Text = "שנת הפסקת עישון:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(344, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 20)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "שנת התחלת עישון:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldSmokeAmount
        '
        Me.fldSmokeAmount.Enabled = False
        Me.fldSmokeAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeAmount.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeAmount.Location = New System.Drawing.Point(472, 56)
        Me.fldSmokeAmount.Name = "fldSmokeAmount"
        Me.fldSmokeAmount.Size = New System.Drawing.Size(96, 20)
        Me.fldSmokeAmount.TabIndex = 74
        Me.fldSmokeAmount.Text = ""
        Me.fldSmokeAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(568, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 73
        Me.Label23.Text = "כמות סיגריות ליום:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fldSmokeStart
        '
        Me.fldSmokeStart.Enabled = False
        Me.fldSmokeStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeStart.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeStart.Location = New System.Drawing.Point(256, 56)
        Me.fldSmokeStart.Name = "fldSmokeStart"
        Me.fldSmokeStart.Size = New System.Drawing.Size(96, 20)
        Me.fldSmokeStart.TabIndex = 74
        Me.fldSmokeStart.Text = ""
        Me.fldSmokeStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fldSmokeEnd
        '
        Me.fldSmokeEnd.Enabled = False
        Me.fldSmokeEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldSmokeEnd.ForeColor = System.Drawing.Color.Black
        Me.fldSmokeEnd.Location = New System.Drawing.Point(16, 56)
        Me.fldSmokeEnd.Name = "fldSmokeEnd"
        Me.fldSmokeEnd.Size = New System.Drawing.Size(96, 20)
        Me.fldSmokeEnd.TabIndex = 74
        Me.fldSmokeEnd.Text = ""
        Me.fldSmokeEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRisk1)
        Me.GroupBox1.Controls.Add(Me.chkRisk2)
        Me.GroupBox1.Controls.Add(Me.chkRisk3)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Sienna
        Me.GroupBox1.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(704, 72)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "האם יש לך אחד או יותר מגורמי הסיכון הבאים:"
        '
        'chkRisk1
        '
        Me.chkRisk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkRisk1.ForeColor = System.Drawing.Color.Black
        Me.chkRisk1.Location = New System.Drawing.Point(512, 32)
        Me.chkRisk1.Name = "chkRisk1"
        Me.chkRisk1.Size = New System.Drawing.Size(176, 24)
        Me.chkRisk1.TabIndex = 131
        Me.chkRisk1.Text = "מתח נפשי"
        '
        'chkRisk2
        '
        Me.chkRisk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkRisk2.ForeColor = System.Drawing.Color.Black
        Me.chkRisk2.Location = New System.Drawing.Point(260, 32)
        Me.chkRisk2.Name = "chkRisk2"
        Me.chkRisk2.Size = New System.Drawing.Size(176, 24)
        Me.chkRisk2.TabIndex = 131
        Me.chkRisk2.Text = "הסטוריה משפחתית"
        '
        'chkRisk3
        '
        Me.chkRisk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkRisk3.ForeColor = System.Drawing.Color.Black
        Me.chkRisk3.Location = New System.Drawing.Point(8, 32)
        Me.chkRisk3.Name = "chkRisk3"
        Me.chkRisk3.Size = New System.Drawing.Size(176, 24)
        Me.chkRisk3.TabIndex = 131
        Me.chkRisk3.Text = "פרופיל לקוי של שומנים בדם"
        '
        'fldTest
        '
        Me.fldTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.fldTest.Location = New System.Drawing.Point(8, 32)
        Me.fldTest.Multiline = True
        Me.fldTest.Name = "fldTest"
        Me.fldTest.Size = New System.Drawing.Size(704, 40)
        Me.fldTest.TabIndex = 74
        Me.fldTest.Text = ""
        Me.fldTest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(704, 20)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "תוצאות בדיקות, בדיקת ארגומטריה ו/או בדיקות אחרות ציין/י היכן, מתי ומה היו התוצא" & _
            "ות:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "תאריך בדיקה:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDates
        '
        Me.lstDates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lstDates.Location = New System.Drawing.Point(16, 48)
        Me.lstDates.Name = "lstDates"
        Me.lstDates.Size = New System.Drawing.Size(104, 21)
        Me.lstDates.TabIndex = 50
        '
        'frmHealth
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 22)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(778, 584)
        Me.Controls.Add(Me.lstDates)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.fldID)
        Me.Controls.Add(Me.fldLastName)
        Me.Controls.Add(Me.fldName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmHealth"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "שאלון רפואי"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
