<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomData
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomData))
        Me.grpCustomData = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCustomData7 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCustomData6 = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCustomData5 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCustomData4 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustomData3 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCustomData2 = New System.Windows.Forms.TextBox
        Me.grpCustomData1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCustomData1 = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpMethod = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.grpCustomData.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpCustomData1.SuspendLayout()
        Me.grpMethod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCustomData
        '
        Me.grpCustomData.BackColor = System.Drawing.Color.Gainsboro
        Me.grpCustomData.Controls.Add(Me.GroupBox6)
        Me.grpCustomData.Controls.Add(Me.GroupBox4)
        Me.grpCustomData.Controls.Add(Me.GroupBox5)
        Me.grpCustomData.Controls.Add(Me.GroupBox3)
        Me.grpCustomData.Controls.Add(Me.GroupBox2)
        Me.grpCustomData.Controls.Add(Me.GroupBox1)
        Me.grpCustomData.Controls.Add(Me.grpCustomData1)
        Me.grpCustomData.Location = New System.Drawing.Point(16, 8)
        Me.grpCustomData.Name = "grpCustomData"
        Me.grpCustomData.Size = New System.Drawing.Size(392, 256)
        Me.grpCustomData.TabIndex = 0
        Me.grpCustomData.TabStop = False
        Me.grpCustomData.Text = "נתונים מותאמים אישית"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtCustomData7)
        Me.GroupBox6.Location = New System.Drawing.Point(120, 184)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "שדה 7"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(96, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "שם שדה:"
        '
        'txtCustomData7
        '
        Me.txtCustomData7.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData7.MaxLength = 20
        Me.txtCustomData7.Name = "txtCustomData7"
        Me.txtCustomData7.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData7.TabIndex = 0
        Me.txtCustomData7.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtCustomData6)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "שדה 6"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(96, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "שם שדה:"
        '
        'txtCustomData6
        '
        Me.txtCustomData6.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData6.MaxLength = 20
        Me.txtCustomData6.Name = "txtCustomData6"
        Me.txtCustomData6.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData6.TabIndex = 0
        Me.txtCustomData6.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.txtCustomData5)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "שדה 5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(96, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "שם שדה:"
        '
        'txtCustomData5
        '
        Me.txtCustomData5.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData5.MaxLength = 20
        Me.txtCustomData5.Name = "txtCustomData5"
        Me.txtCustomData5.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData5.TabIndex = 0
        Me.txtCustomData5.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtCustomData4)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "שדה 4"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(96, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "שם שדה:"
        '
        'txtCustomData4
        '
        Me.txtCustomData4.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData4.MaxLength = 20
        Me.txtCustomData4.Name = "txtCustomData4"
        Me.txtCustomData4.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData4.TabIndex = 0
        Me.txtCustomData4.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCustomData3)
        Me.GroupBox2.Location = New System.Drawing.Point(232, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "שדה 3"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "שם שדה:"
        '
        'txtCustomData3
        '
        Me.txtCustomData3.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData3.MaxLength = 20
        Me.txtCustomData3.Name = "txtCustomData3"
        Me.txtCustomData3.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData3.TabIndex = 0
        Me.txtCustomData3.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCustomData2)
        Me.GroupBox1.Location = New System.Drawing.Point(232, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "שדה 2"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "שם שדה:"
        '
        'txtCustomData2
        '
        Me.txtCustomData2.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData2.MaxLength = 20
        Me.txtCustomData2.Name = "txtCustomData2"
        Me.txtCustomData2.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData2.TabIndex = 0
        Me.txtCustomData2.Text = ""
        '
        'grpCustomData1
        '
        Me.grpCustomData1.Controls.Add(Me.Label1)
        Me.grpCustomData1.Controls.Add(Me.txtCustomData1)
        Me.grpCustomData1.Location = New System.Drawing.Point(232, 16)
        Me.grpCustomData1.Name = "grpCustomData1"
        Me.grpCustomData1.Size = New System.Drawing.Size(152, 48)
        Me.grpCustomData1.TabIndex = 0
        Me.grpCustomData1.TabStop = False
        Me.grpCustomData1.Text = "שדה 1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "שם שדה:"
        '
        'txtCustomData1
        '
        Me.txtCustomData1.Location = New System.Drawing.Point(8, 16)
        Me.txtCustomData1.MaxLength = 20
        Me.txtCustomData1.Name = "txtCustomData1"
        Me.txtCustomData1.Size = New System.Drawing.Size(88, 21)
        Me.txtCustomData1.TabIndex = 0
        Me.txtCustomData1.Text = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Maroon
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.Location = New System.Drawing.Point(280, 352)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 24)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "עידכון"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Maroon
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(24, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "סגירה ללא שמירה"
        '
        'grpMethod
        '
        Me.grpMethod.BackColor = System.Drawing.Color.Gainsboro
        Me.grpMethod.Controls.Add(Me.RadioButton2)
        Me.grpMethod.Controls.Add(Me.RadioButton1)
        Me.grpMethod.Location = New System.Drawing.Point(16, 272)
        Me.grpMethod.Name = "grpMethod"
        Me.grpMethod.Size = New System.Drawing.Size(392, 64)
        Me.grpMethod.TabIndex = 4
        Me.grpMethod.TabStop = False
        Me.grpMethod.Text = "בחירת שיטת חישוב המשקל"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(80, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "מבנה גוף"
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(208, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "BMI"
        '
        'frmCustomData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(424, 390)
        Me.Controls.Add(Me.grpMethod)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.grpCustomData)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "הגדרת מדדים"
        Me.grpCustomData.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpCustomData1.ResumeLayout(False)
        Me.grpMethod.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpCustomData As System.Windows.Forms.GroupBox
    Friend WithEvents grpCustomData1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomData1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtCustomData2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomData3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomData4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomData6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomData5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomData7 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpMethod As System.Windows.Forms.GroupBox
End Class
