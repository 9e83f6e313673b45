<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageReset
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
    Friend WithEvents lblZeroMsg As System.Windows.Forms.Label
	Friend WithEvents picWand As System.Windows.Forms.PictureBox
	Public Event CancelReading()

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMessageReset))
		Me.lblZeroMsg = New System.Windows.Forms.Label
		Me.btnCancel = New System.Windows.Forms.Button
		Me.picWand = New System.Windows.Forms.PictureBox
		Me.SuspendLayout()
		'
		'lblZeroMsg
		'
		Me.lblZeroMsg.Location = New System.Drawing.Point(80, 16)
		Me.lblZeroMsg.Name = "lblZeroMsg"
		Me.lblZeroMsg.Size = New System.Drawing.Size(224, 168)
		Me.lblZeroMsg.TabIndex = 0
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
		'picWand
		'
		Me.picWand.Image = CType(resources.GetObject("picWand.Image"), System.Drawing.Image)
		Me.picWand.Location = New System.Drawing.Point(8, 8)
		Me.picWand.Name = "picWand"
		Me.picWand.Size = New System.Drawing.Size(65, 173)
		Me.picWand.TabIndex = 2
		Me.picWand.TabStop = False
		'
		'frmMessageReset
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(320, 229)
		Me.Controls.Add(Me.picWand)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.lblZeroMsg)
		Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.Name = "frmMessageReset"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Text = "frmMessageReset"
		Me.ResumeLayout(False)

	End Sub

End Class
