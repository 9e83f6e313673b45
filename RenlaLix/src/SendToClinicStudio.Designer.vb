<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SendToClinicStudio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ClinicDropdown = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ActionsLog = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(597, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "שליחת נתוני לקוחות אל Clinic-Studio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(460, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "קליניקה:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClinicDropdown
        '
        Me.ClinicDropdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClinicDropdown.FormattingEnabled = True
        Me.ClinicDropdown.Location = New System.Drawing.Point(123, 23)
        Me.ClinicDropdown.Name = "ClinicDropdown"
        Me.ClinicDropdown.Size = New System.Drawing.Size(331, 27)
        Me.ClinicDropdown.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ActionsLog)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ProgressBar)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.SendButton)
        Me.GroupBox1.Controls.Add(Me.ClinicDropdown)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(597, 409)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'ActionsLog
        '
        Me.ActionsLog.Location = New System.Drawing.Point(12, 60)
        Me.ActionsLog.Multiline = True
        Me.ActionsLog.Name = "ActionsLog"
        Me.ActionsLog.ReadOnly = True
        Me.ActionsLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ActionsLog.Size = New System.Drawing.Size(442, 304)
        Me.ActionsLog.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(466, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 27)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "אחוז התקדמות:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(12, 370)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.RightToLeftLayout = True
        Me.ProgressBar.Size = New System.Drawing.Size(442, 23)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(460, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 27)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "פעולה בביצוע:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SendButton
        '
        Me.SendButton.Location = New System.Drawing.Point(12, 22)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(105, 27)
        Me.SendButton.TabIndex = 7
        Me.SendButton.Text = "שלח"
        Me.SendButton.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ConnectButton)
        Me.Panel1.Controls.Add(Me.StatusLabel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(597, 60)
        Me.Panel1.TabIndex = 6
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(224, 15)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(105, 27)
        Me.ConnectButton.TabIndex = 6
        Me.ConnectButton.Text = "התחבר"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.Red
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Location = New System.Drawing.Point(335, 15)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(122, 27)
        Me.StatusLabel.TabIndex = 5
        Me.StatusLabel.Text = "לא מחובר"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(463, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 27)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "סטאטוס:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SendToClinicStudio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 508)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SendToClinicStudio"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "שליחה אל Clinic-Studio"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ClinicDropdown As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents StatusLabel As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ConnectButton As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents Label4 As Label
    Friend WithEvents SendButton As Button
    Friend WithEvents ActionsLog As TextBox
End Class
