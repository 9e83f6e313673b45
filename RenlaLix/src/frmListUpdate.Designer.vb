<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListUpdate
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtOptions As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnUndo As System.Windows.Forms.Button
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmListUpdate))
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.txtOptions = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnUndo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(272, 16)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.ScrollAlwaysVisible = True
        Me.lstFiles.Size = New System.Drawing.Size(272, 277)
        Me.lstFiles.TabIndex = 0
        '
        'txtOptions
        '
        Me.txtOptions.Location = New System.Drawing.Point(24, 16)
        Me.txtOptions.Multiline = True
        Me.txtOptions.Name = "txtOptions"
        Me.txtOptions.ReadOnly = True
        Me.txtOptions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOptions.Size = New System.Drawing.Size(200, 280)
        Me.txtOptions.TabIndex = 1
        Me.txtOptions.Text = ""
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Maroon
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.White
        Me.btnEdit.Location = New System.Drawing.Point(368, 304)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(112, 32)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "עריכה"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Maroon
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(144, 304)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 24)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "שמירה"
        '
        'btnUndo
        '
        Me.btnUndo.BackColor = System.Drawing.Color.Maroon
        Me.btnUndo.Enabled = False
        Me.btnUndo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnUndo.ForeColor = System.Drawing.Color.White
        Me.btnUndo.Location = New System.Drawing.Point(40, 304)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(72, 24)
        Me.btnUndo.TabIndex = 2
        Me.btnUndo.Text = "ביטול"
        '
        'frmListUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(562, 352)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.txtOptions)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnUndo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "עדכון רשימות"
        Me.ResumeLayout(False)

    End Sub

End Class
