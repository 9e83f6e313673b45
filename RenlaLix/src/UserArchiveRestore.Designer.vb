<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserArchiveRestore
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

    Friend WithEvents lstvwUsers As System.Windows.Forms.ListView
    Friend WithEvents clmhBlank As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhGroupName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhIDCard As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhFirstName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhLastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRestoreUser As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserArchiveRestore))
        Me.lstvwUsers = New System.Windows.Forms.ListView()
        Me.clmhBlank = New System.Windows.Forms.ColumnHeader()
        Me.clmhGroupName = New System.Windows.Forms.ColumnHeader()
        Me.clmhIDCard = New System.Windows.Forms.ColumnHeader()
        Me.clmhFirstName = New System.Windows.Forms.ColumnHeader()
        Me.clmhLastName = New System.Windows.Forms.ColumnHeader()
        Me.btnRestoreUser = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstvwUsers
        '
        Me.lstvwUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhBlank, Me.clmhGroupName, Me.clmhIDCard, Me.clmhFirstName, Me.clmhLastName})
        Me.lstvwUsers.FullRowSelect = True
        Me.lstvwUsers.HideSelection = False
        Me.lstvwUsers.Location = New System.Drawing.Point(0, 0)
        Me.lstvwUsers.MultiSelect = False
        Me.lstvwUsers.Name = "lstvwUsers"
        Me.lstvwUsers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvwUsers.Size = New System.Drawing.Size(520, 328)
        Me.lstvwUsers.TabIndex = 1
        Me.lstvwUsers.View = System.Windows.Forms.View.Details
        '
        'clmhBlank
        '
        Me.clmhBlank.Text = ""
        Me.clmhBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBlank.Width = 16
        '
        'clmhGroupName
        '
        Me.clmhGroupName.Text = "קבוצה"
        Me.clmhGroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhGroupName.Width = 100
        '
        'clmhIDCard
        '
        Me.clmhIDCard.Text = "מספר תעודת זהות"
        Me.clmhIDCard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhIDCard.Width = 150
        '
        'clmhFirstName
        '
        Me.clmhFirstName.Text = "שם פרטי"
        Me.clmhFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhFirstName.Width = 100
        '
        'clmhLastName
        '
        Me.clmhLastName.Text = "שם משפחה"
        Me.clmhLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhLastName.Width = 150
        '
        'btnRestoreUser
        '
        Me.btnRestoreUser.BackColor = System.Drawing.Color.Maroon
        Me.btnRestoreUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRestoreUser.ForeColor = System.Drawing.Color.White
        Me.btnRestoreUser.Location = New System.Drawing.Point(440, 336)
        Me.btnRestoreUser.Name = "btnRestoreUser"
        Me.btnRestoreUser.Size = New System.Drawing.Size(72, 24)
        Me.btnRestoreUser.TabIndex = 2
        Me.btnRestoreUser.Text = "שחזר"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Maroon
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(24, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "בטל"
        '
        'UserArchiveRestore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(520, 365)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRestoreUser)
        Me.Controls.Add(Me.lstvwUsers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "UserArchiveRestore"
        Me.Text = "שחזור מטופלים"
        Me.ResumeLayout(False)

    End Sub

End Class
