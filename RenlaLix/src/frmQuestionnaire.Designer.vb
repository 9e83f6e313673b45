<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuestionnaire
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuestionnaire))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSaveAnswers = New System.Windows.Forms.Button()
        Me.btnSaveQuestionnaire = New System.Windows.Forms.Button()
        Me.btnDeleteQuestion = New System.Windows.Forms.Button()
        Me.btnEditQuestion = New System.Windows.Forms.Button()
        Me.btnNewQuestion = New System.Windows.Forms.Button()
        Me.gridQA = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtpQADate = New System.Windows.Forms.DateTimePicker()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.gridQA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSaveAnswers)
        Me.Panel1.Controls.Add(Me.btnSaveQuestionnaire)
        Me.Panel1.Controls.Add(Me.btnDeleteQuestion)
        Me.Panel1.Controls.Add(Me.btnEditQuestion)
        Me.Panel1.Controls.Add(Me.btnNewQuestion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 521)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(842, 45)
        Me.Panel1.TabIndex = 0
        '
        'btnSaveAnswers
        '
        Me.btnSaveAnswers.Location = New System.Drawing.Point(12, 8)
        Me.btnSaveAnswers.Name = "btnSaveAnswers"
        Me.btnSaveAnswers.Size = New System.Drawing.Size(150, 25)
        Me.btnSaveAnswers.TabIndex = 0
        Me.btnSaveAnswers.Text = "שמור תשובות לתיק לקוח"
        Me.btnSaveAnswers.UseVisualStyleBackColor = True
        '
        'btnSaveQuestionnaire
        '
        Me.btnSaveQuestionnaire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveQuestionnaire.Location = New System.Drawing.Point(412, 8)
        Me.btnSaveQuestionnaire.Name = "btnSaveQuestionnaire"
        Me.btnSaveQuestionnaire.Size = New System.Drawing.Size(100, 25)
        Me.btnSaveQuestionnaire.TabIndex = 0
        Me.btnSaveQuestionnaire.Text = "שמור שאלון"
        Me.btnSaveQuestionnaire.UseVisualStyleBackColor = True
        '
        'btnDeleteQuestion
        '
        Me.btnDeleteQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteQuestion.Location = New System.Drawing.Point(518, 8)
        Me.btnDeleteQuestion.Name = "btnDeleteQuestion"
        Me.btnDeleteQuestion.Size = New System.Drawing.Size(100, 25)
        Me.btnDeleteQuestion.TabIndex = 0
        Me.btnDeleteQuestion.Text = "מחק שאלה"
        Me.btnDeleteQuestion.UseVisualStyleBackColor = True
        '
        'btnEditQuestion
        '
        Me.btnEditQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditQuestion.Location = New System.Drawing.Point(624, 8)
        Me.btnEditQuestion.Name = "btnEditQuestion"
        Me.btnEditQuestion.Size = New System.Drawing.Size(100, 25)
        Me.btnEditQuestion.TabIndex = 0
        Me.btnEditQuestion.Text = "ערוך שאלה"
        Me.btnEditQuestion.UseVisualStyleBackColor = True
        '
        'btnNewQuestion
        '
        Me.btnNewQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewQuestion.Location = New System.Drawing.Point(730, 8)
        Me.btnNewQuestion.Name = "btnNewQuestion"
        Me.btnNewQuestion.Size = New System.Drawing.Size(100, 25)
        Me.btnNewQuestion.TabIndex = 0
        Me.btnNewQuestion.Text = "הוסף שאלה"
        Me.btnNewQuestion.UseVisualStyleBackColor = True
        '
        'gridQA
        '
        Me.gridQA.AllowUserToAddRows = False
        Me.gridQA.AllowUserToDeleteRows = False
        Me.gridQA.AllowUserToResizeColumns = False
        Me.gridQA.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridQA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridQA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridQA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridQA.ColumnHeadersVisible = False
        Me.gridQA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.gridQA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridQA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridQA.Location = New System.Drawing.Point(0, 45)
        Me.gridQA.MultiSelect = False
        Me.gridQA.Name = "gridQA"
        Me.gridQA.RowHeadersVisible = False
        Me.gridQA.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridQA.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridQA.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridQA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridQA.Size = New System.Drawing.Size(842, 476)
        Me.gridQA.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtpQADate)
        Me.Panel2.Controls.Add(Me.txtTitle)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(842, 45)
        Me.Panel2.TabIndex = 2
        '
        'dtpQADate
        '
        Me.dtpQADate.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpQADate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpQADate.Location = New System.Drawing.Point(594, 12)
        Me.dtpQADate.Name = "dtpQADate"
        Me.dtpQADate.Size = New System.Drawing.Size(150, 20)
        Me.dtpQADate.TabIndex = 34
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.Color.Black
        Me.txtTitle.Location = New System.Drawing.Point(12, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(394, 22)
        Me.txtTitle.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(412, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 22)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "כותרת:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(750, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 22)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "נכון לתאריך:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmQuestionnaire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 566)
        Me.Controls.Add(Me.gridQA)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmQuestionnaire"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "שאלון"
        Me.Panel1.ResumeLayout(False)
        CType(Me.gridQA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNewQuestion As System.Windows.Forms.Button
    Friend WithEvents btnSaveAnswers As System.Windows.Forms.Button
    Friend WithEvents btnSaveQuestionnaire As System.Windows.Forms.Button
    Friend WithEvents btnEditQuestion As System.Windows.Forms.Button
    Friend WithEvents btnDeleteQuestion As System.Windows.Forms.Button
    Friend WithEvents gridQA As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents dtpQADate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
