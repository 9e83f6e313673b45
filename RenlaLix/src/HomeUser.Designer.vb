<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomeUser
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

    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents gpbFrame As System.Windows.Forms.GroupBox
    Friend WithEvents rdbFrame_Large As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFrame_Medium As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFrame_Small As System.Windows.Forms.RadioButton
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents dtpBirthDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HomeUser))
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.gpbFrame = New System.Windows.Forms.GroupBox
        Me.rdbFrame_Large = New System.Windows.Forms.RadioButton
        Me.rdbFrame_Medium = New System.Windows.Forms.RadioButton
        Me.rdbFrame_Small = New System.Windows.Forms.RadioButton
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.lblGender = New System.Windows.Forms.Label
        Me.dtpBirthDate = New System.Windows.Forms.DateTimePicker
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.gpbFrame.SuspendLayout()
        Me.SuspendLayout()
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(24, 72)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFirstName.Size = New System.Drawing.Size(104, 22)
        Me.txtFirstName.TabIndex = 33
        Me.txtFirstName.Text = ""
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(24, 32)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLastName.Size = New System.Drawing.Size(104, 22)
        Me.txtLastName.TabIndex = 31
        Me.txtLastName.Text = ""
        Me.gpbFrame.BackColor = System.Drawing.Color.Gainsboro
        Me.gpbFrame.Controls.Add(Me.rdbFrame_Large)
        Me.gpbFrame.Controls.Add(Me.rdbFrame_Medium)
        Me.gpbFrame.Controls.Add(Me.rdbFrame_Small)
        Me.gpbFrame.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbFrame.ForeColor = System.Drawing.Color.Black
        Me.gpbFrame.Location = New System.Drawing.Point(24, 192)
        Me.gpbFrame.Name = "gpbFrame"
        Me.gpbFrame.Size = New System.Drawing.Size(192, 112)
        Me.gpbFrame.TabIndex = 39
        Me.gpbFrame.TabStop = False
        Me.gpbFrame.Text = "מבנה גוף"
        Me.rdbFrame_Large.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbFrame_Large.ForeColor = System.Drawing.Color.Black
        Me.rdbFrame_Large.Location = New System.Drawing.Point(104, 88)
        Me.rdbFrame_Large.Name = "rdbFrame_Large"
        Me.rdbFrame_Large.Size = New System.Drawing.Size(64, 16)
        Me.rdbFrame_Large.TabIndex = 2
        Me.rdbFrame_Large.Text = "גדול"
        Me.rdbFrame_Medium.Checked = True
        Me.rdbFrame_Medium.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbFrame_Medium.ForeColor = System.Drawing.Color.Black
        Me.rdbFrame_Medium.Location = New System.Drawing.Point(104, 56)
        Me.rdbFrame_Medium.Name = "rdbFrame_Medium"
        Me.rdbFrame_Medium.Size = New System.Drawing.Size(64, 16)
        Me.rdbFrame_Medium.TabIndex = 1
        Me.rdbFrame_Medium.TabStop = True
        Me.rdbFrame_Medium.Text = "בינוני"
        Me.rdbFrame_Small.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbFrame_Small.ForeColor = System.Drawing.Color.Black
        Me.rdbFrame_Small.Location = New System.Drawing.Point(104, 24)
        Me.rdbFrame_Small.Name = "rdbFrame_Small"
        Me.rdbFrame_Small.Size = New System.Drawing.Size(64, 16)
        Me.rdbFrame_Small.TabIndex = 0
        Me.rdbFrame_Small.Text = "קטן"
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbGender.Items.AddRange(New Object() {"זכר", "נקבה"})
        Me.cmbGender.Location = New System.Drawing.Point(24, 112)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(104, 24)
        Me.cmbGender.TabIndex = 36
        Me.lblGender.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblGender.Location = New System.Drawing.Point(136, 112)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblGender.Size = New System.Drawing.Size(80, 22)
        Me.lblGender.TabIndex = 40
        Me.lblGender.Text = "מין:"
        Me.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtpBirthDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpBirthDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtpBirthDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBirthDate.Location = New System.Drawing.Point(24, 152)
        Me.dtpBirthDate.Name = "dtpBirthDate"
        Me.dtpBirthDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dtpBirthDate.ShowUpDown = True
        Me.dtpBirthDate.Size = New System.Drawing.Size(104, 22)
        Me.dtpBirthDate.TabIndex = 37
        Me.dtpBirthDate.Value = New Date(2007, 7, 6, 0, 0, 0, 0)
        Me.lblBirthDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBirthDate.Location = New System.Drawing.Point(136, 152)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBirthDate.Size = New System.Drawing.Size(80, 22)
        Me.lblBirthDate.TabIndex = 38
        Me.lblBirthDate.Text = "תאריך לידה:"
        Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(136, 72)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFirstName.Size = New System.Drawing.Size(80, 22)
        Me.lblFirstName.TabIndex = 34
        Me.lblFirstName.Text = "שם פרטי:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(136, 32)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLastName.Size = New System.Drawing.Size(80, 22)
        Me.lblLastName.TabIndex = 32
        Me.lblLastName.Text = "שם משפחה:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.BackColor = System.Drawing.Color.Maroon
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(24, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "ביטול"
        Me.btnSave.BackColor = System.Drawing.Color.Maroon
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(144, 320)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 24)
        Me.btnSave.TabIndex = 41
        Me.btnSave.Text = "עדכון"
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(234, 360)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.gpbFrame)
        Me.Controls.Add(Me.cmbGender)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.dtpBirthDate)
        Me.Controls.Add(Me.lblBirthDate)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "HomeUser"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "פרטים אישיים"
        Me.gpbFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
