<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodAlternative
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
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblValues As System.Windows.Forms.Label
    Friend WithEvents lblCandidates As System.Windows.Forms.Label
    Friend WithEvents lstCandidates As System.Windows.Forms.ListBox
    Friend WithEvents lblAlternatives As System.Windows.Forms.Label
    Friend WithEvents lstAlternatives As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblValues = New System.Windows.Forms.Label()
        Me.lblCandidates = New System.Windows.Forms.Label()
        Me.lstCandidates = New System.Windows.Forms.ListBox()
        Me.lblAlternatives = New System.Windows.Forms.Label()
        Me.lstAlternatives = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblItem
        '
        Me.lblItem.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblItem.Location = New System.Drawing.Point(16, 12)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(528, 24)
        Me.lblItem.TabIndex = 0
        '
        'lblValues
        '
        Me.lblValues.Location = New System.Drawing.Point(16, 40)
        Me.lblValues.Name = "lblValues"
        Me.lblValues.Size = New System.Drawing.Size(528, 20)
        Me.lblValues.TabIndex = 1
        '
        'lblCandidates
        '
        Me.lblCandidates.Location = New System.Drawing.Point(288, 68)
        Me.lblCandidates.Name = "lblCandidates"
        Me.lblCandidates.Size = New System.Drawing.Size(256, 20)
        Me.lblCandidates.TabIndex = 2
        Me.lblCandidates.Text = "חלופות באותה כמות קלוריות:"
        '
        'lstCandidates
        '
        Me.lstCandidates.Location = New System.Drawing.Point(288, 92)
        Me.lstCandidates.Name = "lstCandidates"
        Me.lstCandidates.Size = New System.Drawing.Size(256, 212)
        Me.lstCandidates.TabIndex = 3
        '
        'lblAlternatives
        '
        Me.lblAlternatives.Location = New System.Drawing.Point(16, 68)
        Me.lblAlternatives.Name = "lblAlternatives"
        Me.lblAlternatives.Size = New System.Drawing.Size(256, 20)
        Me.lblAlternatives.TabIndex = 4
        Me.lblAlternatives.Text = "תחליפים:"
        '
        'lstAlternatives
        '
        Me.lstAlternatives.Location = New System.Drawing.Point(16, 92)
        Me.lstAlternatives.Name = "lstAlternatives"
        Me.lstAlternatives.Size = New System.Drawing.Size(256, 212)
        Me.lstAlternatives.TabIndex = 5
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Maroon
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(440, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(104, 28)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "הוסף"
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.Maroon
        Me.btnRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.Location = New System.Drawing.Point(168, 312)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(104, 28)
        Me.btnRemove.TabIndex = 7
        Me.btnRemove.Text = "הסר"
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(464, 355)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(80, 20)
        Me.lblComment.TabIndex = 8
        Me.lblComment.Text = "הערה:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(16, 352)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(440, 22)
        Me.txtComment.TabIndex = 9
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Maroon
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(440, 392)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 32)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "אישור"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.BackColor = System.Drawing.Color.Maroon
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(16, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "ביטול"
        '
        'frmFoodAlternative
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 440)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lstAlternatives)
        Me.Controls.Add(Me.lblAlternatives)
        Me.Controls.Add(Me.lstCandidates)
        Me.Controls.Add(Me.lblCandidates)
        Me.Controls.Add(Me.lblValues)
        Me.Controls.Add(Me.lblItem)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmFoodAlternative"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "תחליפים / הערות"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
