<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceCaliper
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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblBiceps As System.Windows.Forms.Label
    Friend WithEvents txtBiceps As System.Windows.Forms.TextBox
    Friend WithEvents lblTriceps As System.Windows.Forms.Label
    Friend WithEvents txtTriceps As System.Windows.Forms.TextBox
    Friend WithEvents lblSubscapular As System.Windows.Forms.Label
    Friend WithEvents txtSubscapular As System.Windows.Forms.TextBox
    Friend WithEvents lblSuprailiac As System.Windows.Forms.Label
    Friend WithEvents txtSuprailiac As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblBiceps = New System.Windows.Forms.Label()
        Me.txtBiceps = New System.Windows.Forms.TextBox()
        Me.lblTriceps = New System.Windows.Forms.Label()
        Me.txtTriceps = New System.Windows.Forms.TextBox()
        Me.lblSubscapular = New System.Windows.Forms.Label()
        Me.txtSubscapular = New System.Windows.Forms.TextBox()
        Me.lblSuprailiac = New System.Windows.Forms.Label()
        Me.txtSuprailiac = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 24)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "קפלי עור במ""מ"
        '
        'lblBiceps
        '
        Me.lblBiceps.Location = New System.Drawing.Point(112, 51)
        Me.lblBiceps.Name = "lblBiceps"
        Me.lblBiceps.Size = New System.Drawing.Size(160, 20)
        Me.lblBiceps.TabIndex = 0
        Me.lblBiceps.Text = "דו-ראשי (ביספס):"
        '
        'txtBiceps
        '
        Me.txtBiceps.Location = New System.Drawing.Point(16, 48)
        Me.txtBiceps.Name = "txtBiceps"
        Me.txtBiceps.Size = New System.Drawing.Size(80, 22)
        Me.txtBiceps.TabIndex = 1
        '
        'lblTriceps
        '
        Me.lblTriceps.Location = New System.Drawing.Point(112, 83)
        Me.lblTriceps.Name = "lblTriceps"
        Me.lblTriceps.Size = New System.Drawing.Size(160, 20)
        Me.lblTriceps.TabIndex = 2
        Me.lblTriceps.Text = "תלת-ראשי (טריספס):"
        '
        'txtTriceps
        '
        Me.txtTriceps.Location = New System.Drawing.Point(16, 80)
        Me.txtTriceps.Name = "txtTriceps"
        Me.txtTriceps.Size = New System.Drawing.Size(80, 22)
        Me.txtTriceps.TabIndex = 3
        '
        'lblSubscapular
        '
        Me.lblSubscapular.Location = New System.Drawing.Point(112, 115)
        Me.lblSubscapular.Name = "lblSubscapular"
        Me.lblSubscapular.Size = New System.Drawing.Size(160, 20)
        Me.lblSubscapular.TabIndex = 4
        Me.lblSubscapular.Text = "תת-שכמתי:"
        '
        'txtSubscapular
        '
        Me.txtSubscapular.Location = New System.Drawing.Point(16, 112)
        Me.txtSubscapular.Name = "txtSubscapular"
        Me.txtSubscapular.Size = New System.Drawing.Size(80, 22)
        Me.txtSubscapular.TabIndex = 5
        '
        'lblSuprailiac
        '
        Me.lblSuprailiac.Location = New System.Drawing.Point(112, 147)
        Me.lblSuprailiac.Name = "lblSuprailiac"
        Me.lblSuprailiac.Size = New System.Drawing.Size(160, 20)
        Me.lblSuprailiac.TabIndex = 6
        Me.lblSuprailiac.Text = "מעל הכסל:"
        '
        'txtSuprailiac
        '
        Me.txtSuprailiac.Location = New System.Drawing.Point(16, 144)
        Me.txtSuprailiac.Name = "txtSuprailiac"
        Me.txtSuprailiac.Size = New System.Drawing.Size(80, 22)
        Me.txtSuprailiac.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Maroon
        Me.btnOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(168, 184)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 32)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "אישור"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Maroon
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(16, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "ביטול"
        '
        'DeviceCaliper
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(288, 232)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtBiceps)
        Me.Controls.Add(Me.lblBiceps)
        Me.Controls.Add(Me.txtTriceps)
        Me.Controls.Add(Me.lblTriceps)
        Me.Controls.Add(Me.txtSubscapular)
        Me.Controls.Add(Me.lblSubscapular)
        Me.Controls.Add(Me.txtSuprailiac)
        Me.Controls.Add(Me.lblSuprailiac)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "DeviceCaliper"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "מדידה בקליפר"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
