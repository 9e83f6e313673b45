<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressBook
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

    Friend WithEvents lstvUsers As System.Windows.Forms.ListView
    Friend WithEvents clmhLastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhFirstName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhPhone As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhFax As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhBlank As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUserReport As System.Windows.Forms.Button
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btn01 As System.Windows.Forms.Button
    Friend WithEvents btn02 As System.Windows.Forms.Button
    Friend WithEvents btn03 As System.Windows.Forms.Button
    Friend WithEvents btn04 As System.Windows.Forms.Button
    Friend WithEvents btn05 As System.Windows.Forms.Button
    Friend WithEvents btn06 As System.Windows.Forms.Button
    Friend WithEvents btn07 As System.Windows.Forms.Button
    Friend WithEvents btn08 As System.Windows.Forms.Button
    Friend WithEvents btn09 As System.Windows.Forms.Button
    Friend WithEvents btn10 As System.Windows.Forms.Button
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents btn12 As System.Windows.Forms.Button
    Friend WithEvents btn13 As System.Windows.Forms.Button
    Friend WithEvents btn14 As System.Windows.Forms.Button
    Friend WithEvents btn15 As System.Windows.Forms.Button
    Friend WithEvents btn16 As System.Windows.Forms.Button
    Friend WithEvents btn17 As System.Windows.Forms.Button
    Friend WithEvents btn18 As System.Windows.Forms.Button
    Friend WithEvents btn19 As System.Windows.Forms.Button
    Friend WithEvents btn20 As System.Windows.Forms.Button
    Friend WithEvents btn21 As System.Windows.Forms.Button
    Friend WithEvents btn22 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddressBook))
        Me.lstvUsers = New System.Windows.Forms.ListView
        Me.clmhBlank = New System.Windows.Forms.ColumnHeader
        Me.clmhAddress = New System.Windows.Forms.ColumnHeader
        Me.clmhFax = New System.Windows.Forms.ColumnHeader
        Me.clmhEmail = New System.Windows.Forms.ColumnHeader
        Me.clmhPhone = New System.Windows.Forms.ColumnHeader
        Me.clmhFirstName = New System.Windows.Forms.ColumnHeader
        Me.clmhLastName = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUserReport = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btn01 = New System.Windows.Forms.Button
        Me.btn02 = New System.Windows.Forms.Button
        Me.btn03 = New System.Windows.Forms.Button
        Me.btn04 = New System.Windows.Forms.Button
        Me.btn05 = New System.Windows.Forms.Button
        Me.btn06 = New System.Windows.Forms.Button
        Me.btn07 = New System.Windows.Forms.Button
        Me.btn08 = New System.Windows.Forms.Button
        Me.btn09 = New System.Windows.Forms.Button
        Me.btn10 = New System.Windows.Forms.Button
        Me.btn11 = New System.Windows.Forms.Button
        Me.btn12 = New System.Windows.Forms.Button
        Me.btn13 = New System.Windows.Forms.Button
        Me.btn14 = New System.Windows.Forms.Button
        Me.btn15 = New System.Windows.Forms.Button
        Me.btn16 = New System.Windows.Forms.Button
        Me.btn17 = New System.Windows.Forms.Button
        Me.btn18 = New System.Windows.Forms.Button
        Me.btn19 = New System.Windows.Forms.Button
        Me.btn20 = New System.Windows.Forms.Button
        Me.btn21 = New System.Windows.Forms.Button
        Me.btn22 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstvUsers
        '
        Me.lstvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhBlank, Me.clmhAddress, Me.clmhFax, Me.clmhEmail, Me.clmhPhone, Me.clmhFirstName, Me.clmhLastName})
        Me.lstvUsers.FullRowSelect = True
        Me.lstvUsers.HideSelection = False
        Me.lstvUsers.Location = New System.Drawing.Point(8, 40)
        Me.lstvUsers.Name = "lstvUsers"
        Me.lstvUsers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvUsers.Size = New System.Drawing.Size(784, 264)
        Me.lstvUsers.TabIndex = 0
        Me.lstvUsers.View = System.Windows.Forms.View.Details
        '
        'clmhBlank
        '
        Me.clmhBlank.Text = ""
        Me.clmhBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBlank.Width = 20
        '
        'clmhAddress
        '
        Me.clmhAddress.Text = "כתובת"
        Me.clmhAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhAddress.Width = 200
        '
        'clmhFax
        '
        Me.clmhFax.Text = "פקס"
        Me.clmhFax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhFax.Width = 90
        '
        'clmhEmail
        '
        Me.clmhEmail.Text = "כתובת דואר אלקטרוני"
        Me.clmhEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhEmail.Width = 140
        '
        'clmhPhone
        '
        Me.clmhPhone.Text = "טלפון"
        Me.clmhPhone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhPhone.Width = 90
        '
        'clmhFirstName
        '
        Me.clmhFirstName.Text = "שם פרטי"
        Me.clmhFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhFirstName.Width = 110
        '
        'clmhLastName
        '
        Me.clmhLastName.Text = "שם משפחה"
        Me.clmhLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhLastName.Width = 115
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Maroon
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(8, 384)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "סגור"
        '
        'btnUserReport
        '
        Me.btnUserReport.BackColor = System.Drawing.Color.Maroon
        Me.btnUserReport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnUserReport.ForeColor = System.Drawing.Color.White
        Me.btnUserReport.Location = New System.Drawing.Point(688, 384)
        Me.btnUserReport.Name = "btnUserReport"
        Me.btnUserReport.Size = New System.Drawing.Size(104, 24)
        Me.btnUserReport.TabIndex = 2
        Me.btnUserReport.Text = "הדפס רשימה"
        '
        'btnAll
        '
        Me.btnAll.BackColor = System.Drawing.Color.Maroon
        Me.btnAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnAll.ForeColor = System.Drawing.Color.White
        Me.btnAll.Location = New System.Drawing.Point(728, 8)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(64, 24)
        Me.btnAll.TabIndex = 3
        Me.btnAll.Text = "הכל"
        '
        'btn01
        '
        Me.btn01.BackColor = System.Drawing.Color.Maroon
        Me.btn01.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn01.ForeColor = System.Drawing.Color.White
        Me.btn01.Location = New System.Drawing.Point(680, 8)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(24, 24)
        Me.btn01.TabIndex = 4
        Me.btn01.Text = "א"
        '
        'btn02
        '
        Me.btn02.BackColor = System.Drawing.Color.Maroon
        Me.btn02.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn02.ForeColor = System.Drawing.Color.White
        Me.btn02.Location = New System.Drawing.Point(648, 8)
        Me.btn02.Name = "btn02"
        Me.btn02.Size = New System.Drawing.Size(24, 24)
        Me.btn02.TabIndex = 5
        Me.btn02.Text = "ב"
        '
        'btn03
        '
        Me.btn03.BackColor = System.Drawing.Color.Maroon
        Me.btn03.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn03.ForeColor = System.Drawing.Color.White
        Me.btn03.Location = New System.Drawing.Point(616, 8)
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(24, 24)
        Me.btn03.TabIndex = 6
        Me.btn03.Text = "ג"
        '
        'btn04
        '
        Me.btn04.BackColor = System.Drawing.Color.Maroon
        Me.btn04.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn04.ForeColor = System.Drawing.Color.White
        Me.btn04.Location = New System.Drawing.Point(584, 8)
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(24, 24)
        Me.btn04.TabIndex = 7
        Me.btn04.Text = "ד"
        '
        'btn05
        '
        Me.btn05.BackColor = System.Drawing.Color.Maroon
        Me.btn05.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn05.ForeColor = System.Drawing.Color.White
        Me.btn05.Location = New System.Drawing.Point(552, 8)
        Me.btn05.Name = "btn05"
        Me.btn05.Size = New System.Drawing.Size(24, 24)
        Me.btn05.TabIndex = 8
        Me.btn05.Text = "ה"
        '
        'btn06
        '
        Me.btn06.BackColor = System.Drawing.Color.Maroon
        Me.btn06.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn06.ForeColor = System.Drawing.Color.White
        Me.btn06.Location = New System.Drawing.Point(520, 8)
        Me.btn06.Name = "btn06"
        Me.btn06.Size = New System.Drawing.Size(24, 24)
        Me.btn06.TabIndex = 9
        Me.btn06.Text = "ו"
        '
        'btn07
        '
        Me.btn07.BackColor = System.Drawing.Color.Maroon
        Me.btn07.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn07.ForeColor = System.Drawing.Color.White
        Me.btn07.Location = New System.Drawing.Point(488, 8)
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(24, 24)
        Me.btn07.TabIndex = 10
        Me.btn07.Text = "ז"
        '
        'btn08
        '
        Me.btn08.BackColor = System.Drawing.Color.Maroon
        Me.btn08.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn08.ForeColor = System.Drawing.Color.White
        Me.btn08.Location = New System.Drawing.Point(456, 8)
        Me.btn08.Name = "btn08"
        Me.btn08.Size = New System.Drawing.Size(24, 24)
        Me.btn08.TabIndex = 11
        Me.btn08.Text = "ח"
        '
        'btn09
        '
        Me.btn09.BackColor = System.Drawing.Color.Maroon
        Me.btn09.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn09.ForeColor = System.Drawing.Color.White
        Me.btn09.Location = New System.Drawing.Point(424, 8)
        Me.btn09.Name = "btn09"
        Me.btn09.Size = New System.Drawing.Size(24, 24)
        Me.btn09.TabIndex = 12
        Me.btn09.Text = "ט"
        '
        'btn10
        '
        Me.btn10.BackColor = System.Drawing.Color.Maroon
        Me.btn10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn10.ForeColor = System.Drawing.Color.White
        Me.btn10.Location = New System.Drawing.Point(392, 8)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(24, 24)
        Me.btn10.TabIndex = 13
        Me.btn10.Text = "י"
        '
        'btn11
        '
        Me.btn11.BackColor = System.Drawing.Color.Maroon
        Me.btn11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn11.ForeColor = System.Drawing.Color.White
        Me.btn11.Location = New System.Drawing.Point(360, 8)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(24, 24)
        Me.btn11.TabIndex = 14
        Me.btn11.Text = "כ"
        '
        'btn12
        '
        Me.btn12.BackColor = System.Drawing.Color.Maroon
        Me.btn12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn12.ForeColor = System.Drawing.Color.White
        Me.btn12.Location = New System.Drawing.Point(328, 8)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(24, 24)
        Me.btn12.TabIndex = 15
        Me.btn12.Text = "ל"
        '
        'btn13
        '
        Me.btn13.BackColor = System.Drawing.Color.Maroon
        Me.btn13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn13.ForeColor = System.Drawing.Color.White
        Me.btn13.Location = New System.Drawing.Point(296, 8)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(24, 24)
        Me.btn13.TabIndex = 16
        Me.btn13.Text = "מ"
        '
        'btn14
        '
        Me.btn14.BackColor = System.Drawing.Color.Maroon
        Me.btn14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn14.ForeColor = System.Drawing.Color.White
        Me.btn14.Location = New System.Drawing.Point(264, 8)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(24, 24)
        Me.btn14.TabIndex = 17
        Me.btn14.Text = "נ"
        '
        'btn15
        '
        Me.btn15.BackColor = System.Drawing.Color.Maroon
        Me.btn15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn15.ForeColor = System.Drawing.Color.White
        Me.btn15.Location = New System.Drawing.Point(232, 8)
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(24, 24)
        Me.btn15.TabIndex = 18
        Me.btn15.Text = "ס"
        '
        'btn16
        '
        Me.btn16.BackColor = System.Drawing.Color.Maroon
        Me.btn16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn16.ForeColor = System.Drawing.Color.White
        Me.btn16.Location = New System.Drawing.Point(200, 8)
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(24, 24)
        Me.btn16.TabIndex = 19
        Me.btn16.Text = "ע"
        '
        'btn17
        '
        Me.btn17.BackColor = System.Drawing.Color.Maroon
        Me.btn17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn17.ForeColor = System.Drawing.Color.White
        Me.btn17.Location = New System.Drawing.Point(168, 8)
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(24, 24)
        Me.btn17.TabIndex = 20
        Me.btn17.Text = "פ"
        '
        'btn18
        '
        Me.btn18.BackColor = System.Drawing.Color.Maroon
        Me.btn18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn18.ForeColor = System.Drawing.Color.White
        Me.btn18.Location = New System.Drawing.Point(136, 8)
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(24, 24)
        Me.btn18.TabIndex = 21
        Me.btn18.Text = "צ"
        '
        'btn19
        '
        Me.btn19.BackColor = System.Drawing.Color.Maroon
        Me.btn19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn19.ForeColor = System.Drawing.Color.White
        Me.btn19.Location = New System.Drawing.Point(104, 8)
        Me.btn19.Name = "btn19"
        Me.btn19.Size = New System.Drawing.Size(24, 24)
        Me.btn19.TabIndex = 22
        Me.btn19.Text = "ק"
        '
        'btn20
        '
        Me.btn20.BackColor = System.Drawing.Color.Maroon
        Me.btn20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn20.ForeColor = System.Drawing.Color.White
        Me.btn20.Location = New System.Drawing.Point(72, 8)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(24, 24)
        Me.btn20.TabIndex = 23
        Me.btn20.Text = "ר"
        '
        'btn21
        '
        Me.btn21.BackColor = System.Drawing.Color.Maroon
        Me.btn21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn21.ForeColor = System.Drawing.Color.White
        Me.btn21.Location = New System.Drawing.Point(40, 8)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(24, 24)
        Me.btn21.TabIndex = 24
        Me.btn21.Text = "ש"
        '
        'btn22
        '
        Me.btn22.BackColor = System.Drawing.Color.Maroon
        Me.btn22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btn22.ForeColor = System.Drawing.Color.White
        Me.btn22.Location = New System.Drawing.Point(8, 8)
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(24, 24)
        Me.btn22.TabIndex = 25
        Me.btn22.Text = "ת"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(56, 312)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(144, 20)
        Me.TextBox1.TabIndex = 26
        Me.TextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(208, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "טקסט חופשי:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Maroon
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(8, 312)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "נקה"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Maroon
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(464, 384)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "מייל לרשימה"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Maroon
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(352, 384)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 24)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "מייל למסומנים"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Maroon
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(576, 384)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 24)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "הדפס עם מדדים"
        '
        'frmAddressBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(800, 414)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btn22)
        Me.Controls.Add(Me.btn21)
        Me.Controls.Add(Me.btn20)
        Me.Controls.Add(Me.btn19)
        Me.Controls.Add(Me.btn18)
        Me.Controls.Add(Me.btn17)
        Me.Controls.Add(Me.btn16)
        Me.Controls.Add(Me.btn15)
        Me.Controls.Add(Me.btn14)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.btn11)
        Me.Controls.Add(Me.btn10)
        Me.Controls.Add(Me.btn09)
        Me.Controls.Add(Me.btn08)
        Me.Controls.Add(Me.btn07)
        Me.Controls.Add(Me.btn06)
        Me.Controls.Add(Me.btn05)
        Me.Controls.Add(Me.btn04)
        Me.Controls.Add(Me.btn03)
        Me.Controls.Add(Me.btn02)
        Me.Controls.Add(Me.btn01)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.btnUserReport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstvUsers)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddressBook"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "אלפון מטופלים"
        Me.ResumeLayout(False)

    End Sub

End Class
