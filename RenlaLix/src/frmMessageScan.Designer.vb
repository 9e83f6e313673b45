<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageScan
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

	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents lblMessageScan As System.Windows.Forms.Label
	Friend WithEvents txtScanNumber As System.Windows.Forms.TextBox
	Public Event CancelReading()

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.lblMessageScan = New System.Windows.Forms.Label
		Me.txtScanNumber = New System.Windows.Forms.TextBox
		Me.btnCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblMessageScan
		'
		Me.lblMessageScan.Location = New System.Drawing.Point(80, 16)
		Me.lblMessageScan.Name = "lblMessageScan"
		Me.lblMessageScan.Size = New System.Drawing.Size(224, 168)
		Me.lblMessageScan.TabIndex = 0
		'
		'txtScanNumber
		'
		Me.txtScanNumber.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtScanNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtScanNumber.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.txtScanNumber.ForeColor = System.Drawing.Color.Maroon
		Me.txtScanNumber.Location = New System.Drawing.Point(8, 64)
		Me.txtScanNumber.Name = "txtScanNumber"
		Me.txtScanNumber.ReadOnly = True
		Me.txtScanNumber.Size = New System.Drawing.Size(65, 56)
		Me.txtScanNumber.TabIndex = 2
		Me.txtScanNumber.TabStop = False
		Me.txtScanNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.Color.Maroon
		Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.btnCancel.ForeColor = System.Drawing.Color.White
		Me.btnCancel.Location = New System.Drawing.Point(120, 192)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(128, 32)
		Me.btnCancel.TabIndex = 1
		Me.btnCancel.Text = "ביטול"
		'
		'frmMessageScan
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(320, 229)
		Me.Controls.Add(Me.txtScanNumber)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.lblMessageScan)
		Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.Name = "frmMessageScan"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "מדידה"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
