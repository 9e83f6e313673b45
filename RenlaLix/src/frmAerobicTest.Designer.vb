<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAerobicTest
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

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAerobicTest))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(24, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(280, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "ריצת 2000"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(24, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(280, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "על-פי דיווח מתאמן"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Button4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(24, 80)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(280, 23)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "מבדק מרבי הליכה/ריצה על מסילה"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.SteelBlue
        Me.Button5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(24, 240)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(280, 23)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "אסטרנד – אופניים"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button6.Location = New System.Drawing.Point(24, 304)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(280, 23)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "הליכה – 1 מייל"
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Red
        Me.Button7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button7.Location = New System.Drawing.Point(24, 336)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(280, 23)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "מבחן הביפים"
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Red
        Me.Button8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button8.Location = New System.Drawing.Point(24, 368)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(280, 23)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "שלושת השלבים - מסילה"
        Me.Button8.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Red
        Me.Button9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button9.Location = New System.Drawing.Point(24, 400)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(280, 23)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "שלושת השלבים - אופניים"
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.SteelBlue
        Me.Button10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button10.Location = New System.Drawing.Point(24, 112)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(280, 23)
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "מבחן מאמץ קליני (ארגומטריה)"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.SteelBlue
        Me.Button11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button11.Location = New System.Drawing.Point(24, 144)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(280, 23)
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "מבדק מרבי על אופניים  ACSM"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Red
        Me.Button12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button12.Location = New System.Drawing.Point(24, 432)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(280, 23)
        Me.Button12.TabIndex = 0
        Me.Button12.Text = "מבדק מרבי על אופניים"
        Me.Button12.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.SteelBlue
        Me.Button13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button13.Location = New System.Drawing.Point(24, 176)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(280, 23)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "עפ""י זמן - פרוטוקול BRUCE"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Red
        Me.Button14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button14.Location = New System.Drawing.Point(24, 464)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(280, 23)
        Me.Button14.TabIndex = 0
        Me.Button14.Text = "מבדקי ריצה למרחקים שונים "
        Me.Button14.Visible = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.SteelBlue
        Me.Button15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button15.Location = New System.Drawing.Point(24, 208)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(280, 23)
        Me.Button15.TabIndex = 0
        Me.Button15.Text = "מבדק קופר"
        '
        'frmAerobicTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(330, 280)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAerobicTest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "בחר שיטת מבחן"
        Me.ResumeLayout(False)

    End Sub

End Class
