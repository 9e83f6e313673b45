<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodShow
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
    Friend WithEvents lstvMenu As System.Windows.Forms.ListView
    Friend WithEvents clmDay As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmMeal As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmCValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstvMenu = New System.Windows.Forms.ListView()
        Me.clmDay = New System.Windows.Forms.ColumnHeader()
        Me.clmMeal = New System.Windows.Forms.ColumnHeader()
        Me.clmName = New System.Windows.Forms.ColumnHeader()
        Me.clmAmount = New System.Windows.Forms.ColumnHeader()
        Me.clmCValue = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstvMenu
        '
        Me.lstvMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmDay, Me.clmMeal, Me.clmName, Me.clmAmount, Me.clmCValue})
        Me.lstvMenu.FullRowSelect = True
        Me.lstvMenu.Location = New System.Drawing.Point(16, 16)
        Me.lstvMenu.Name = "lstvMenu"
        Me.lstvMenu.RightToLeftLayout = True
        Me.lstvMenu.Size = New System.Drawing.Size(528, 352)
        Me.lstvMenu.TabIndex = 0
        Me.lstvMenu.View = System.Windows.Forms.View.Details
        '
        'clmDay
        '
        Me.clmDay.Text = "יום"
        Me.clmDay.Width = 64
        '
        'clmMeal
        '
        Me.clmMeal.Text = "ארוחה"
        Me.clmMeal.Width = 104
        '
        'clmName
        '
        Me.clmName.Text = "שם הפריט"
        Me.clmName.Width = 232
        '
        'clmAmount
        '
        Me.clmAmount.Text = "מנות"
        Me.clmAmount.Width = 56
        '
        'clmCValue
        '
        Me.clmCValue.Text = "'קל"
        Me.clmCValue.Width = 64
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Maroon
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(16, 384)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "סגור"
        '
        'frmFoodShow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(560, 432)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstvMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmFoodShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "תפריט"
        Me.ResumeLayout(False)

    End Sub
End Class
