Partial Class frmBackup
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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLoadBackupFile As System.Windows.Forms.Button
    Friend WithEvents btnCreateBackupFile As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRollback As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents mnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLocate As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuDelete = New System.Windows.Forms.MenuItem
        Me.mnuRename = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuLocate = New System.Windows.Forms.MenuItem
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnRollback = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLoadBackupFile = New System.Windows.Forms.Button
        Me.btnCreateBackupFile = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFiles
        '
        Me.lstFiles.ContextMenu = Me.ContextMenu1
        Me.lstFiles.Location = New System.Drawing.Point(12, 12)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(256, 173)
        Me.lstFiles.TabIndex = 0
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDelete, Me.mnuRename, Me.MenuItem1, Me.MenuItem2, Me.mnuLocate})
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 0
        Me.mnuDelete.Text = "מחיקת גיבוי"
        '
        'mnuRename
        '
        Me.mnuRename.Index = 1
        Me.mnuRename.Text = "שינוי שם"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "שמירה אל קובץ..."
        Me.MenuItem1.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "טעינה אל קובץ..."
        Me.MenuItem2.Visible = False
        '
        'mnuLocate
        '
        Me.mnuLocate.Index = 4
        Me.mnuLocate.Text = "גישה לתיקיה"
        '
        'btnBackup
        '
        Me.btnBackup.BackColor = System.Drawing.Color.Maroon
        Me.btnBackup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnBackup.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnBackup.Location = New System.Drawing.Point(148, 191)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(120, 32)
        Me.btnBackup.TabIndex = 1
        Me.btnBackup.Text = "צור גיבוי פנימי"
        Me.ToolTip1.SetToolTip(Me.btnBackup, "שמירה של כל המטופלים ומדידותיהם אל גיבוי")
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'btnRollback
        '
        Me.btnRollback.BackColor = System.Drawing.Color.Maroon
        Me.btnRollback.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRollback.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnRollback.Location = New System.Drawing.Point(12, 191)
        Me.btnRollback.Name = "btnRollback"
        Me.btnRollback.Size = New System.Drawing.Size(115, 32)
        Me.btnRollback.TabIndex = 2
        Me.btnRollback.Text = "טען גיבוי פנימי"
        Me.ToolTip1.SetToolTip(Me.btnRollback, "טעינת כל המטופלים ומדידותיהם מגיבוי")
        Me.btnRollback.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.GroupBox1.Controls.Add(Me.btnLoadBackupFile)
        Me.GroupBox1.Controls.Add(Me.btnCreateBackupFile)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(13, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 106)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "גיבוי ושחזור קובץ חיצוני"
        '
        'btnLoadBackupFile
        '
        Me.btnLoadBackupFile.BackColor = System.Drawing.Color.Maroon
        Me.btnLoadBackupFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadBackupFile.ForeColor = System.Drawing.Color.White
        Me.btnLoadBackupFile.Location = New System.Drawing.Point(6, 65)
        Me.btnLoadBackupFile.Name = "btnLoadBackupFile"
        Me.btnLoadBackupFile.Size = New System.Drawing.Size(243, 35)
        Me.btnLoadBackupFile.TabIndex = 57
        Me.btnLoadBackupFile.Text = "טען גיבוי מקובץ חיצוני"
        Me.btnLoadBackupFile.UseVisualStyleBackColor = False
        '
        'btnCreateBackupFile
        '
        Me.btnCreateBackupFile.BackColor = System.Drawing.Color.Maroon
        Me.btnCreateBackupFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateBackupFile.ForeColor = System.Drawing.Color.White
        Me.btnCreateBackupFile.Location = New System.Drawing.Point(6, 24)
        Me.btnCreateBackupFile.Name = "btnCreateBackupFile"
        Me.btnCreateBackupFile.Size = New System.Drawing.Size(243, 35)
        Me.btnCreateBackupFile.TabIndex = 56
        Me.btnCreateBackupFile.Text = "צור גיבוי בקובץ חיצוני"
        Me.btnCreateBackupFile.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Yellow
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 390)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 24)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "לדוגמה: שמור קובץ גיבוי בדיסק-און-קי"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBackup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(282, 424)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRollback)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.lstFiles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "מערכת גיבוי ושיחזור"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
