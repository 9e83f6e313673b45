<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits BasicDBForm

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

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rdbActivityLevel_Heavy As System.Windows.Forms.RadioButton
    Friend WithEvents rdbActivityLevel_Medium As System.Windows.Forms.RadioButton
    Friend WithEvents rdbActivityLevel_Light As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMeasurementType_Athletic3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMeasurementType_Athletic1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMeasurementType_Normal As System.Windows.Forms.RadioButton
    Friend WithEvents cmbExercise_Duration As System.Windows.Forms.ComboBox
    Friend WithEvents lblExercise_Duration As System.Windows.Forms.Label
    Friend WithEvents cmbExercise_Intensity As System.Windows.Forms.ComboBox
    Friend WithEvents lblExercise_Intensity As System.Windows.Forms.Label
    Friend WithEvents cmbExercise_Frequency As System.Windows.Forms.ComboBox
    Friend WithEvents lblExercise_Frequency As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rdbActivityLevel_Heavy = New System.Windows.Forms.RadioButton()
        Me.rdbActivityLevel_Medium = New System.Windows.Forms.RadioButton()
        Me.rdbActivityLevel_Light = New System.Windows.Forms.RadioButton()
        Me.rdbMeasurementType_Athletic3 = New System.Windows.Forms.RadioButton()
        Me.rdbMeasurementType_Athletic1 = New System.Windows.Forms.RadioButton()
        Me.rdbMeasurementType_Normal = New System.Windows.Forms.RadioButton()
        Me.cmbExercise_Duration = New System.Windows.Forms.ComboBox()
        Me.lblExercise_Duration = New System.Windows.Forms.Label()
        Me.cmbExercise_Intensity = New System.Windows.Forms.ComboBox()
        Me.lblExercise_Intensity = New System.Windows.Forms.Label()
        Me.cmbExercise_Frequency = New System.Windows.Forms.ComboBox()
        Me.lblExercise_Frequency = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rdbActivityLevel_Heavy
        '
        Me.rdbActivityLevel_Heavy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbActivityLevel_Heavy.Location = New System.Drawing.Point(56, 48)
        Me.rdbActivityLevel_Heavy.Name = "rdbActivityLevel_Heavy"
        Me.rdbActivityLevel_Heavy.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbActivityLevel_Heavy.Size = New System.Drawing.Size(64, 16)
        Me.rdbActivityLevel_Heavy.TabIndex = 5
        Me.rdbActivityLevel_Heavy.Text = "קשה"
        '
        'rdbActivityLevel_Medium
        '
        Me.rdbActivityLevel_Medium.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbActivityLevel_Medium.Location = New System.Drawing.Point(8, 24)
        Me.rdbActivityLevel_Medium.Name = "rdbActivityLevel_Medium"
        Me.rdbActivityLevel_Medium.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbActivityLevel_Medium.Size = New System.Drawing.Size(72, 16)
        Me.rdbActivityLevel_Medium.TabIndex = 4
        Me.rdbActivityLevel_Medium.Text = "מתון"
        '
        'rdbActivityLevel_Light
        '
        Me.rdbActivityLevel_Light.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbActivityLevel_Light.Location = New System.Drawing.Point(88, 24)
        Me.rdbActivityLevel_Light.Name = "rdbActivityLevel_Light"
        Me.rdbActivityLevel_Light.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbActivityLevel_Light.Size = New System.Drawing.Size(64, 16)
        Me.rdbActivityLevel_Light.TabIndex = 3
        Me.rdbActivityLevel_Light.Text = "קל"
        '
        'rdbMeasurementType_Athletic3
        '
        Me.rdbMeasurementType_Athletic3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbMeasurementType_Athletic3.Location = New System.Drawing.Point(16, 80)
        Me.rdbMeasurementType_Athletic3.Name = "rdbMeasurementType_Athletic3"
        Me.rdbMeasurementType_Athletic3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbMeasurementType_Athletic3.Size = New System.Drawing.Size(72, 24)
        Me.rdbMeasurementType_Athletic3.TabIndex = 2
        Me.rdbMeasurementType_Athletic3.Text = "אתלטי 3"
        '
        'rdbMeasurementType_Athletic1
        '
        Me.rdbMeasurementType_Athletic1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbMeasurementType_Athletic1.Location = New System.Drawing.Point(8, 48)
        Me.rdbMeasurementType_Athletic1.Name = "rdbMeasurementType_Athletic1"
        Me.rdbMeasurementType_Athletic1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbMeasurementType_Athletic1.Size = New System.Drawing.Size(80, 24)
        Me.rdbMeasurementType_Athletic1.TabIndex = 1
        Me.rdbMeasurementType_Athletic1.Text = "אתלטי 1"
        '
        'rdbMeasurementType_Normal
        '
        Me.rdbMeasurementType_Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbMeasurementType_Normal.Location = New System.Drawing.Point(32, 24)
        Me.rdbMeasurementType_Normal.Name = "rdbMeasurementType_Normal"
        Me.rdbMeasurementType_Normal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbMeasurementType_Normal.Size = New System.Drawing.Size(56, 24)
        Me.rdbMeasurementType_Normal.TabIndex = 0
        Me.rdbMeasurementType_Normal.Text = "רגילה"
        '
        'cmbExercise_Duration
        '
        Me.cmbExercise_Duration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbExercise_Duration.Items.AddRange(New Object() {"מעל 30 דקות", "בין 20-30 דקות", "בין 10-20 דקות", "מתחת ל 10 דקות"})
        Me.cmbExercise_Duration.Location = New System.Drawing.Point(8, 72)
        Me.cmbExercise_Duration.Name = "cmbExercise_Duration"
        Me.cmbExercise_Duration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbExercise_Duration.Size = New System.Drawing.Size(136, 21)
        Me.cmbExercise_Duration.TabIndex = 6
        Me.cmbExercise_Duration.TabStop = False
        '
        'lblExercise_Duration
        '
        Me.lblExercise_Duration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblExercise_Duration.Location = New System.Drawing.Point(144, 74)
        Me.lblExercise_Duration.Name = "lblExercise_Duration"
        Me.lblExercise_Duration.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblExercise_Duration.Size = New System.Drawing.Size(80, 16)
        Me.lblExercise_Duration.TabIndex = 5
        Me.lblExercise_Duration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExercise_Intensity
        '
        Me.cmbExercise_Intensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbExercise_Intensity.Items.AddRange(New Object() {"קשה", "קשה מתון", "מתון", "מתון קל", "קל"})
        Me.cmbExercise_Intensity.Location = New System.Drawing.Point(8, 46)
        Me.cmbExercise_Intensity.Name = "cmbExercise_Intensity"
        Me.cmbExercise_Intensity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbExercise_Intensity.Size = New System.Drawing.Size(136, 21)
        Me.cmbExercise_Intensity.TabIndex = 4
        Me.cmbExercise_Intensity.TabStop = False
        '
        'lblExercise_Intensity
        '
        Me.lblExercise_Intensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblExercise_Intensity.Location = New System.Drawing.Point(144, 48)
        Me.lblExercise_Intensity.Name = "lblExercise_Intensity"
        Me.lblExercise_Intensity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblExercise_Intensity.Size = New System.Drawing.Size(80, 16)
        Me.lblExercise_Intensity.TabIndex = 3
        Me.lblExercise_Intensity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExercise_Frequency
        '
        Me.cmbExercise_Frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbExercise_Frequency.Items.AddRange(New Object() {"יומי או כמעט כל יום", "3 עד 5 פעמים בשבוע", "פעם עד פעמיים בשבוע", "מספר פעמים בחודש", "פחות מפעם בחודש"})
        Me.cmbExercise_Frequency.Location = New System.Drawing.Point(8, 24)
        Me.cmbExercise_Frequency.Name = "cmbExercise_Frequency"
        Me.cmbExercise_Frequency.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbExercise_Frequency.Size = New System.Drawing.Size(136, 21)
        Me.cmbExercise_Frequency.TabIndex = 2
        Me.cmbExercise_Frequency.TabStop = False
        '
        'lblExercise_Frequency
        '
        Me.lblExercise_Frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblExercise_Frequency.Location = New System.Drawing.Point(152, 26)
        Me.lblExercise_Frequency.Name = "lblExercise_Frequency"
        Me.lblExercise_Frequency.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblExercise_Frequency.Size = New System.Drawing.Size(72, 16)
        Me.lblExercise_Frequency.TabIndex = 1
        Me.lblExercise_Frequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(40, 400)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 56)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(568, 624)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

End Class
