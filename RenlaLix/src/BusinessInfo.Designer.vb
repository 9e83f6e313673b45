<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BusinessInfo
    Inherits BasicDBForm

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

    Friend WithEvents txtClinicName As System.Windows.Forms.TextBox
    Friend WithEvents lblClinicName As System.Windows.Forms.Label
    Friend WithEvents lblClinicAddress As System.Windows.Forms.Label
    Friend WithEvents lblClinicPhone As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents txtClinicAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtClinicPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtClinicEMail As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtClinicName = New System.Windows.Forms.TextBox
        Me.lblClinicName = New System.Windows.Forms.Label
        Me.txtClinicAddress = New System.Windows.Forms.TextBox
        Me.lblClinicAddress = New System.Windows.Forms.Label
        Me.lblClinicPhone = New System.Windows.Forms.Label
        Me.txtClinicPhone = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtClinicEMail = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtClinicName
        '
        Me.txtClinicName.Location = New System.Drawing.Point(8, 16)
        Me.txtClinicName.Name = "txtClinicName"
        Me.txtClinicName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtClinicName.Size = New System.Drawing.Size(184, 20)
        Me.txtClinicName.TabIndex = 3
        Me.txtClinicName.Text = ""
        '
        'lblClinicName
        '
        Me.lblClinicName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblClinicName.Location = New System.Drawing.Point(200, 18)
        Me.lblClinicName.Name = "lblClinicName"
        Me.lblClinicName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblClinicName.Size = New System.Drawing.Size(112, 16)
        Me.lblClinicName.TabIndex = 2
        Me.lblClinicName.Text = "שם מרפאה / רופא:"
        Me.lblClinicName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtClinicAddress
        '
        Me.txtClinicAddress.Location = New System.Drawing.Point(8, 56)
        Me.txtClinicAddress.Multiline = True
        Me.txtClinicAddress.Name = "txtClinicAddress"
        Me.txtClinicAddress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtClinicAddress.Size = New System.Drawing.Size(184, 96)
        Me.txtClinicAddress.TabIndex = 5
        Me.txtClinicAddress.Text = ""
        '
        'lblClinicAddress
        '
        Me.lblClinicAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblClinicAddress.Location = New System.Drawing.Point(200, 56)
        Me.lblClinicAddress.Name = "lblClinicAddress"
        Me.lblClinicAddress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblClinicAddress.Size = New System.Drawing.Size(112, 16)
        Me.lblClinicAddress.TabIndex = 4
        Me.lblClinicAddress.Text = "כתובת:"
        Me.lblClinicAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClinicPhone
        '
        Me.lblClinicPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblClinicPhone.Location = New System.Drawing.Point(200, 168)
        Me.lblClinicPhone.Name = "lblClinicPhone"
        Me.lblClinicPhone.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblClinicPhone.Size = New System.Drawing.Size(112, 16)
        Me.lblClinicPhone.TabIndex = 6
        Me.lblClinicPhone.Text = "טלפון:"
        Me.lblClinicPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtClinicPhone
        '
        Me.txtClinicPhone.Location = New System.Drawing.Point(8, 166)
        Me.txtClinicPhone.Name = "txtClinicPhone"
        Me.txtClinicPhone.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtClinicPhone.Size = New System.Drawing.Size(184, 20)
        Me.txtClinicPhone.TabIndex = 7
        Me.txtClinicPhone.Text = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Maroon
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.Location = New System.Drawing.Point(112, 232)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(96, 24)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "עדכן"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(200, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "כתובת דוא""ל:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtClinicEMail
        '
        Me.txtClinicEMail.Location = New System.Drawing.Point(8, 200)
        Me.txtClinicEMail.Name = "txtClinicEMail"
        Me.txtClinicEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClinicEMail.Size = New System.Drawing.Size(184, 20)
        Me.txtClinicEMail.TabIndex = 7
        Me.txtClinicEMail.Text = ""
        '
        'BusinessInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(322, 264)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtClinicPhone)
        Me.Controls.Add(Me.lblClinicPhone)
        Me.Controls.Add(Me.txtClinicAddress)
        Me.Controls.Add(Me.lblClinicAddress)
        Me.Controls.Add(Me.txtClinicName)
        Me.Controls.Add(Me.lblClinicName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtClinicEMail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "BusinessInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "הפרטים שלי"
        Me.ResumeLayout(False)

    End Sub

End Class
