Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodBuild))
        Dim lstvwItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("תיקיה", 0)
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("קובץ", 1)
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.clmhBlank = New System.Windows.Forms.ColumnHeader
        Me.clmCValue = New System.Windows.Forms.ColumnHeader
        Me.clmUnits = New System.Windows.Forms.ColumnHeader
        Me.clmAmount = New System.Windows.Forms.ColumnHeader
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.ItemMenu = New System.Windows.Forms.ContextMenu
        Me.mnuItemChange = New System.Windows.Forms.MenuItem
        Me.mnuChange0 = New System.Windows.Forms.MenuItem
        Me.mnuChange1 = New System.Windows.Forms.MenuItem
        Me.mnuChange2 = New System.Windows.Forms.MenuItem
        Me.mnuChange3 = New System.Windows.Forms.MenuItem
        Me.mnuChange4 = New System.Windows.Forms.MenuItem
        Me.mnuChange5 = New System.Windows.Forms.MenuItem
        Me.mnuChange6 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuItemAdd = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuItemDel = New System.Windows.Forms.MenuItem
        Me.mnuRename = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuMoveUp = New System.Windows.Forms.MenuItem
        Me.mnuMoveDown = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.rdbDay1 = New System.Windows.Forms.RadioButton
        Me.rdbDay2 = New System.Windows.Forms.RadioButton
        Me.rdbDay3 = New System.Windows.Forms.RadioButton
        Me.rdbDay4 = New System.Windows.Forms.RadioButton
        Me.rdbDay5 = New System.Windows.Forms.RadioButton
        Me.rdbDay6 = New System.Windows.Forms.RadioButton
        Me.rdbDay7 = New System.Windows.Forms.RadioButton
        Me.btnCopy = New System.Windows.Forms.Button
        Me.lstMoreValues = New System.Windows.Forms.ListView
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.lstBoxValues = New System.Windows.Forms.ListView
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.lblBold = New System.Windows.Forms.Label
        Me.txtCalInt = New System.Windows.Forms.TextBox
        Me.txtCalSum = New System.Windows.Forms.TextBox
        Me.lblFavorites = New System.Windows.Forms.Label
        Me.cmbFavorites = New System.Windows.Forms.ComboBox
        Me.btnDelMenu = New System.Windows.Forms.Button
        Me.cmbSumType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuConfig = New System.Windows.Forms.MenuItem
        Me.mnuPregnet = New System.Windows.Forms.MenuItem
        Me.mnuBreasFeed = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.mnuExport = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuAnamnesis = New System.Windows.Forms.MenuItem
        Me.mnuGroups = New System.Windows.Forms.MenuItem
        Me.mnuMedical = New System.Windows.Forms.MenuItem
        Me.mnuRecommendations = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuDetails = New System.Windows.Forms.MenuItem
        Me.mnuRelocate = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.txtRecommend = New System.Windows.Forms.TextBox
        Me.lstBoxMedical = New System.Windows.Forms.ListView
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.Label8 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lstvGroups = New System.Windows.Forms.ListView
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.pnlBoxPie = New System.Windows.Forms.Panel
        Me.btnPieHelbon = New System.Windows.Forms.Button
        Me.pnlChart = New System.Windows.Forms.Panel
        Me.btnPiePahmemot = New System.Windows.Forms.Button
        Me.btnPieShuman = New System.Windows.Forms.Button
        Me.lstBoxCal = New System.Windows.Forms.ListView
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstvFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.FavMenu = New System.Windows.Forms.ContextMenu
        Me.mnuItemNewCat = New System.Windows.Forms.MenuItem
        Me.mnuItemDelCat = New System.Windows.Forms.MenuItem
        Me.mnuItemDelMenu = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuItemMenuSav = New System.Windows.Forms.MenuItem
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader
        Me.ListView6 = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ListView7 = New System.Windows.Forms.ListView
        Me.lblItemTooltip = New System.Windows.Forms.Label
        Me.grpRecommendations = New System.Windows.Forms.GroupBox
        Me.txtRecommendations = New System.Windows.Forms.TextBox
        Me.pnlBoxPie.SuspendLayout()
        Me.grpRecommendations.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = CType(configurationAppSettings.GetValue("lstvwUsers.AllowColumnReorder", GetType(Boolean)), Boolean)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhBlank, Me.clmCValue, Me.clmUnits, Me.clmAmount, Me.clmName})
        Me.ListView1.ContextMenu = Me.ItemMenu
        Me.ListView1.FullRowSelect = CType(configurationAppSettings.GetValue("lstvwUsers.FullRowSelect", GetType(Boolean)), Boolean)
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.HoverSelection = CType(configurationAppSettings.GetValue("lstvwUsers.HoverSelection", GetType(Boolean)), Boolean)
        Me.ListView1.Location = New System.Drawing.Point(288, 8)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(432, 80)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'clmhBlank
        '
        Me.clmhBlank.Text = ""
        Me.clmhBlank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmhBlank.Width = 0
        '
        'clmCValue
        '
        Me.clmCValue.Text = "'קל"
        Me.clmCValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmCValue.Width = 40
        '
        'clmUnits
        '
        Me.clmUnits.Text = "קבוצת מזון"
        Me.clmUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmUnits.Width = 0
        '
        'clmAmount
        '
        Me.clmAmount.Text = "מנות"
        Me.clmAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmAmount.Width = 36
        '
        'clmName
        '
        Me.clmName.Text = "שם הפריט"
        Me.clmName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmName.Width = 332
        '
        'ItemMenu
        '
        Me.ItemMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemChange, Me.MenuItem4, Me.MenuItem5, Me.mnuItemAdd, Me.MenuItem11, Me.mnuCopy, Me.mnuCut, Me.mnuPaste, Me.MenuItem9, Me.mnuItemDel, Me.mnuRename, Me.MenuItem10, Me.mnuMoveUp, Me.mnuMoveDown})
        '
        'mnuItemChange
        '
        Me.mnuItemChange.Index = 0
        Me.mnuItemChange.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChange0, Me.mnuChange1, Me.mnuChange2, Me.mnuChange3, Me.mnuChange4, Me.mnuChange5, Me.mnuChange6})
        Me.mnuItemChange.Text = "שינוי כמות"
        '
        'mnuChange0
        '
        Me.mnuChange0.Index = 0
        Me.mnuChange0.Text = "חצי"
        '
        'mnuChange1
        '
        Me.mnuChange1.Index = 1
        Me.mnuChange1.Text = "1"
        '
        'mnuChange2
        '
        Me.mnuChange2.Index = 2
        Me.mnuChange2.Text = "2"
        '
        'mnuChange3
        '
        Me.mnuChange3.Index = 3
        Me.mnuChange3.Text = "3"
        '
        'mnuChange4
        '
        Me.mnuChange4.Index = 4
        Me.mnuChange4.Text = "4"
        '
        'mnuChange5
        '
        Me.mnuChange5.Index = 5
        Me.mnuChange5.Text = "5"
        '
        'mnuChange6
        '
        Me.mnuChange6.Index = 6
        Me.mnuChange6.Text = "בחירה"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "תחליפים / הערות"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "קבוצת מזון"
        Me.MenuItem5.Visible = False
        '
        'mnuItemAdd
        '
        Me.mnuItemAdd.Index = 3
        Me.mnuItemAdd.Text = "הוספת פריט"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "-"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 5
        Me.mnuCopy.Text = "העתק"
        '
        'mnuCut
        '
        Me.mnuCut.Index = 6
        Me.mnuCut.Text = "גזור"
        '
        'mnuPaste
        '
        Me.mnuPaste.Enabled = False
        Me.mnuPaste.Index = 7
        Me.mnuPaste.Text = "הדבק"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "-"
        '
        'mnuItemDel
        '
        Me.mnuItemDel.Index = 9
        Me.mnuItemDel.Text = "מחק"
        '
        'mnuRename
        '
        Me.mnuRename.Index = 10
        Me.mnuRename.Text = "שנה שם"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 11
        Me.MenuItem10.Text = "-"
        '
        'mnuMoveUp
        '
        Me.mnuMoveUp.Index = 12
        Me.mnuMoveUp.Text = "הזז למעלה"
        '
        'mnuMoveDown
        '
        Me.mnuMoveDown.Index = 13
        Me.mnuMoveDown.Text = "הזז למטה"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(728, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 80)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ארוחת בוקר"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(728, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 64)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ארוחת עשר"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView2.ContextMenu = Me.ItemMenu
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(288, 96)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView2.ShowItemToolTips = True
        Me.ListView2.Size = New System.Drawing.Size(432, 64)
        Me.ListView2.TabIndex = 1
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ערך קלורי"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "שם יחידה"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "מספר מנות"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 36
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "שם הפריט"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 332
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView3.ContextMenu = Me.ItemMenu
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(288, 168)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView3.ShowItemToolTips = True
        Me.ListView3.Size = New System.Drawing.Size(432, 120)
        Me.ListView3.TabIndex = 2
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ערך קלורי"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 40
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "שם יחידה"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "מספר מנות"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 36
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "שם הפריט"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 332
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(728, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 120)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ארוחת צהריים"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(728, 368)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 80)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "ארוחת ערב"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView5.ContextMenu = Me.ItemMenu
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView5.HideSelection = False
        Me.ListView5.Location = New System.Drawing.Point(288, 368)
        Me.ListView5.MultiSelect = False
        Me.ListView5.Name = "ListView5"
        Me.ListView5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView5.ShowItemToolTips = True
        Me.ListView5.Size = New System.Drawing.Size(432, 80)
        Me.ListView5.TabIndex = 4
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = ""
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "ערך קלורי"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 40
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "שם יחידה"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader13.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "מספר מנות"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 36
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "שם הפריט"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 332
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DarkGray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(728, 456)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 56)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "ארוחת לילה"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25})
        Me.ListView4.ContextMenu = Me.ItemMenu
        Me.ListView4.FullRowSelect = True
        Me.ListView4.GridLines = True
        Me.ListView4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView4.HideSelection = False
        Me.ListView4.Location = New System.Drawing.Point(288, 296)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView4.ShowItemToolTips = True
        Me.ListView4.Size = New System.Drawing.Size(432, 64)
        Me.ListView4.TabIndex = 3
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = ""
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 0
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "ערך קלורי"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader22.Width = 40
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "שם יחידה"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "מספר מנות"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 36
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "שם הפריט"
        Me.ColumnHeader25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader25.Width = 332
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(728, 296)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 64)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ארוחת ארבע"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Maroon
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(8, 528)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 40)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "סגור"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'rdbDay1
        '
        Me.rdbDay1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay1.BackColor = System.Drawing.Color.SteelBlue
        Me.rdbDay1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay1.Location = New System.Drawing.Point(744, 528)
        Me.rdbDay1.Name = "rdbDay1"
        Me.rdbDay1.Size = New System.Drawing.Size(64, 40)
        Me.rdbDay1.TabIndex = 6
        Me.rdbDay1.Text = "יום ראשון"
        Me.rdbDay1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay1.UseVisualStyleBackColor = False
        '
        'rdbDay2
        '
        Me.rdbDay2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay2.Location = New System.Drawing.Point(680, 528)
        Me.rdbDay2.Name = "rdbDay2"
        Me.rdbDay2.Size = New System.Drawing.Size(64, 40)
        Me.rdbDay2.TabIndex = 7
        Me.rdbDay2.Text = "יום שני"
        Me.rdbDay2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay2.UseVisualStyleBackColor = False
        '
        'rdbDay3
        '
        Me.rdbDay3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay3.Location = New System.Drawing.Point(616, 528)
        Me.rdbDay3.Name = "rdbDay3"
        Me.rdbDay3.Size = New System.Drawing.Size(64, 40)
        Me.rdbDay3.TabIndex = 8
        Me.rdbDay3.Text = "יום שלישי"
        Me.rdbDay3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay3.UseVisualStyleBackColor = False
        '
        'rdbDay4
        '
        Me.rdbDay4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay4.Location = New System.Drawing.Point(552, 528)
        Me.rdbDay4.Name = "rdbDay4"
        Me.rdbDay4.Size = New System.Drawing.Size(64, 40)
        Me.rdbDay4.TabIndex = 9
        Me.rdbDay4.Text = "יום רביעי"
        Me.rdbDay4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay4.UseVisualStyleBackColor = False
        '
        'rdbDay5
        '
        Me.rdbDay5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay5.Location = New System.Drawing.Point(480, 528)
        Me.rdbDay5.Name = "rdbDay5"
        Me.rdbDay5.Size = New System.Drawing.Size(72, 40)
        Me.rdbDay5.TabIndex = 10
        Me.rdbDay5.Text = "יום חמישי"
        Me.rdbDay5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay5.UseVisualStyleBackColor = False
        '
        'rdbDay6
        '
        Me.rdbDay6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay6.Location = New System.Drawing.Point(408, 528)
        Me.rdbDay6.Name = "rdbDay6"
        Me.rdbDay6.Size = New System.Drawing.Size(72, 40)
        Me.rdbDay6.TabIndex = 11
        Me.rdbDay6.Text = "יום שישי"
        Me.rdbDay6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay6.UseVisualStyleBackColor = False
        '
        'rdbDay7
        '
        Me.rdbDay7.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbDay7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.rdbDay7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDay7.Location = New System.Drawing.Point(336, 528)
        Me.rdbDay7.Name = "rdbDay7"
        Me.rdbDay7.Size = New System.Drawing.Size(72, 40)
        Me.rdbDay7.TabIndex = 12
        Me.rdbDay7.Text = "יום שבת"
        Me.rdbDay7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbDay7.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Maroon
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.ForeColor = System.Drawing.Color.White
        Me.btnCopy.Location = New System.Drawing.Point(288, 528)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(48, 40)
        Me.btnCopy.TabIndex = 13
        Me.btnCopy.Text = "העתק יום"
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'lstMoreValues
        '
        Me.lstMoreValues.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader30, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.lstMoreValues.GridLines = True
        Me.lstMoreValues.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstMoreValues.Location = New System.Drawing.Point(8, 400)
        Me.lstMoreValues.MultiSelect = False
        Me.lstMoreValues.Name = "lstMoreValues"
        Me.lstMoreValues.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstMoreValues.Size = New System.Drawing.Size(264, 112)
        Me.lstMoreValues.TabIndex = 20
        Me.lstMoreValues.UseCompatibleStateImageBehavior = False
        Me.lstMoreValues.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = ""
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 0
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "נצרך"
        Me.ColumnHeader26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader26.Width = 55
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "מומלץ"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader27.Width = 55
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "מרכיב תזונתי ליממה"
        Me.ColumnHeader28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader28.Width = 120
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader29.Width = 0
        '
        'lstBoxValues
        '
        Me.lstBoxValues.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader34, Me.ColumnHeader33, Me.ColumnHeader36})
        Me.lstBoxValues.GridLines = True
        Me.lstBoxValues.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstBoxValues.Location = New System.Drawing.Point(8, 280)
        Me.lstBoxValues.MultiSelect = False
        Me.lstBoxValues.Name = "lstBoxValues"
        Me.lstBoxValues.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstBoxValues.Size = New System.Drawing.Size(264, 112)
        Me.lstBoxValues.TabIndex = 19
        Me.lstBoxValues.UseCompatibleStateImageBehavior = False
        Me.lstBoxValues.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = ""
        Me.ColumnHeader31.Width = 18
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "נצרך"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader32.Width = 55
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "מומלץ"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 55
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "הרכב אבות המזון"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader33.Width = 120
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "שם הפריט"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader36.Width = 0
        '
        'lblBold
        '
        Me.lblBold.BackColor = System.Drawing.Color.Yellow
        Me.lblBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBold.Location = New System.Drawing.Point(112, 504)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(168, 20)
        Me.lblBold.TabIndex = 15
        Me.lblBold.Text = "צריכת קלוריות יומית נוכחית:"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBold.Visible = False
        '
        'txtCalInt
        '
        Me.txtCalInt.BackColor = System.Drawing.Color.Red
        Me.txtCalInt.Location = New System.Drawing.Point(16, 496)
        Me.txtCalInt.Name = "txtCalInt"
        Me.txtCalInt.ReadOnly = True
        Me.txtCalInt.Size = New System.Drawing.Size(88, 20)
        Me.txtCalInt.TabIndex = 16
        Me.txtCalInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCalInt.Visible = False
        '
        'txtCalSum
        '
        Me.txtCalSum.BackColor = System.Drawing.Color.Gray
        Me.txtCalSum.Location = New System.Drawing.Point(32, 296)
        Me.txtCalSum.Name = "txtCalSum"
        Me.txtCalSum.ReadOnly = True
        Me.txtCalSum.Size = New System.Drawing.Size(48, 20)
        Me.txtCalSum.TabIndex = 17
        Me.txtCalSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCalSum.Visible = False
        '
        'lblFavorites
        '
        Me.lblFavorites.Location = New System.Drawing.Point(72, 520)
        Me.lblFavorites.Name = "lblFavorites"
        Me.lblFavorites.Size = New System.Drawing.Size(152, 20)
        Me.lblFavorites.TabIndex = 15
        Me.lblFavorites.Text = "תפריטים מוגדרים (מועדפים):"
        Me.lblFavorites.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFavorites
        '
        Me.cmbFavorites.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFavorites.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFavorites.DropDownWidth = 300
        Me.cmbFavorites.Location = New System.Drawing.Point(72, 544)
        Me.cmbFavorites.Name = "cmbFavorites"
        Me.cmbFavorites.Size = New System.Drawing.Size(144, 21)
        Me.cmbFavorites.TabIndex = 14
        '
        'btnDelMenu
        '
        Me.btnDelMenu.BackColor = System.Drawing.Color.Red
        Me.btnDelMenu.Enabled = False
        Me.btnDelMenu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelMenu.Location = New System.Drawing.Point(72, 568)
        Me.btnDelMenu.Name = "btnDelMenu"
        Me.btnDelMenu.Size = New System.Drawing.Size(56, 24)
        Me.btnDelMenu.TabIndex = 15
        Me.btnDelMenu.Text = "מחיקה"
        Me.btnDelMenu.UseVisualStyleBackColor = False
        Me.btnDelMenu.Visible = False
        '
        'cmbSumType
        '
        Me.cmbSumType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSumType.Items.AddRange(New Object() {"יום זה בלבד", "ממוצע יום בשבוע"})
        Me.cmbSumType.Location = New System.Drawing.Point(8, 248)
        Me.cmbSumType.Name = "cmbSumType"
        Me.cmbSumType.Size = New System.Drawing.Size(168, 21)
        Me.cmbSumType.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(184, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 21)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "הצג ערכים עבור"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConfig, Me.MenuItem3, Me.MenuItem6, Me.MenuItem2, Me.MenuItem7})
        '
        'mnuConfig
        '
        Me.mnuConfig.Index = 0
        Me.mnuConfig.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPregnet, Me.mnuBreasFeed})
        Me.mnuConfig.Text = "הגדרות"
        '
        'mnuPregnet
        '
        Me.mnuPregnet.Index = 0
        Me.mnuPregnet.Text = "הריון"
        '
        'mnuBreasFeed
        '
        Me.mnuBreasFeed.Index = 1
        Me.mnuBreasFeed.Text = "מניקה"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.MenuItem12, Me.mnuImport, Me.mnuExport})
        Me.MenuItem3.Text = "יומן אכילה"
        '
        'mnuUndo
        '
        Me.mnuUndo.Enabled = False
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.mnuUndo.Text = "בטל פעולה אחרונה"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'mnuImport
        '
        Me.mnuImport.Index = 2
        Me.mnuImport.Text = "קליטה מקובץ..."
        '
        'mnuExport
        '
        Me.mnuExport.Index = 3
        Me.mnuExport.Text = "ייצוא אל קובץ..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAnamnesis, Me.mnuGroups, Me.mnuMedical, Me.mnuRecommendations, Me.MenuItem1, Me.mnuDetails, Me.mnuRelocate})
        Me.MenuItem6.Text = "תצוגה"
        '
        'mnuAnamnesis
        '
        Me.mnuAnamnesis.Index = 0
        Me.mnuAnamnesis.Text = "הגדר כ-אנמנזה"
        '
        'mnuGroups
        '
        Me.mnuGroups.Index = 1
        Me.mnuGroups.Text = "טבלת קבוצות מזון"
        '
        'mnuMedical
        '
        Me.mnuMedical.Checked = True
        Me.mnuMedical.Index = 2
        Me.mnuMedical.Text = "טבלת מצב רפואי"
        '
        'mnuRecommendations
        '
        Me.mnuRecommendations.Index = 3
        Me.mnuRecommendations.Text = "הערות לתפריט"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'mnuDetails
        '
        Me.mnuDetails.Index = 5
        Me.mnuDetails.Text = "תצוגה מפורטת"
        '
        'mnuRelocate
        '
        Me.mnuRelocate.Index = 6
        Me.mnuRelocate.Text = "שינוי מיקום פריט"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "הצג מצב רפואי"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "תצוגה גרפית"
        '
        'txtRecommend
        '
        Me.txtRecommend.BackColor = System.Drawing.Color.Gray
        Me.txtRecommend.Location = New System.Drawing.Point(88, 296)
        Me.txtRecommend.Name = "txtRecommend"
        Me.txtRecommend.ReadOnly = True
        Me.txtRecommend.Size = New System.Drawing.Size(48, 20)
        Me.txtRecommend.TabIndex = 17
        Me.txtRecommend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRecommend.Visible = False
        '
        'lstBoxMedical
        '
        Me.lstBoxMedical.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40})
        Me.lstBoxMedical.GridLines = True
        Me.lstBoxMedical.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstBoxMedical.Location = New System.Drawing.Point(8, 8)
        Me.lstBoxMedical.MultiSelect = False
        Me.lstBoxMedical.Name = "lstBoxMedical"
        Me.lstBoxMedical.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstBoxMedical.Size = New System.Drawing.Size(264, 107)
        Me.lstBoxMedical.TabIndex = 19
        Me.lstBoxMedical.UseCompatibleStateImageBehavior = False
        Me.lstBoxMedical.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = ""
        Me.ColumnHeader35.Width = 18
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "הערכה"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader37.Width = 55
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "ערך"
        Me.ColumnHeader38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader38.Width = 55
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "תוצאות רפואיות"
        Me.ColumnHeader39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader39.Width = 120
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "שם הפריט"
        Me.ColumnHeader40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader40.Width = 0
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(232, 40)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "אנמנזה"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Bio-Fat Files|*.bft"
        Me.SaveFileDialog1.RestoreDirectory = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Bio-Fat Files|*.bft"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'lstvGroups
        '
        Me.lstvGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45})
        Me.lstvGroups.GridLines = True
        Me.lstvGroups.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvGroups.Location = New System.Drawing.Point(8, 8)
        Me.lstvGroups.MultiSelect = False
        Me.lstvGroups.Name = "lstvGroups"
        Me.lstvGroups.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvGroups.Size = New System.Drawing.Size(264, 107)
        Me.lstvGroups.TabIndex = 23
        Me.lstvGroups.UseCompatibleStateImageBehavior = False
        Me.lstvGroups.View = System.Windows.Forms.View.Details
        Me.lstvGroups.Visible = False
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = ""
        Me.ColumnHeader41.Width = 18
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "נצרך"
        Me.ColumnHeader42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader42.Width = 0
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "מומלץ"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader43.Width = 90
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "(קבוצת מזון (מנות"
        Me.ColumnHeader44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader44.Width = 140
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "שם הפריט"
        Me.ColumnHeader45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader45.Width = 0
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.Maroon
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDown.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.ForeColor = System.Drawing.Color.White
        Me.btnDown.Location = New System.Drawing.Point(648, 288)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(48, 16)
        Me.btnDown.TabIndex = 13
        Me.btnDown.Text = "▼"
        Me.ToolTip1.SetToolTip(Me.btnDown, "הזז פריט למטה")
        Me.btnDown.UseCompatibleTextRendering = True
        Me.btnDown.UseVisualStyleBackColor = False
        Me.btnDown.Visible = False
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.Maroon
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.White
        Me.btnUp.Location = New System.Drawing.Point(648, 152)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(48, 16)
        Me.btnUp.TabIndex = 13
        Me.btnUp.Text = "▲"
        Me.ToolTip1.SetToolTip(Me.btnUp, "הזז פריט למעלה")
        Me.btnUp.UseCompatibleTextRendering = True
        Me.btnUp.UseVisualStyleBackColor = False
        Me.btnUp.Visible = False
        '
        'pnlBoxPie
        '
        Me.pnlBoxPie.BackColor = System.Drawing.Color.White
        Me.pnlBoxPie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBoxPie.Controls.Add(Me.btnPieHelbon)
        Me.pnlBoxPie.Controls.Add(Me.pnlChart)
        Me.pnlBoxPie.Controls.Add(Me.btnPiePahmemot)
        Me.pnlBoxPie.Controls.Add(Me.btnPieShuman)
        Me.pnlBoxPie.Controls.Add(Me.lstBoxCal)
        Me.pnlBoxPie.Location = New System.Drawing.Point(8, 120)
        Me.pnlBoxPie.Name = "pnlBoxPie"
        Me.pnlBoxPie.Size = New System.Drawing.Size(264, 112)
        Me.pnlBoxPie.TabIndex = 24
        '
        'btnPieHelbon
        '
        Me.btnPieHelbon.Enabled = False
        Me.btnPieHelbon.Location = New System.Drawing.Point(142, 34)
        Me.btnPieHelbon.Name = "btnPieHelbon"
        Me.btnPieHelbon.Size = New System.Drawing.Size(16, 16)
        Me.btnPieHelbon.TabIndex = 2
        '
        'pnlChart
        '
        Me.pnlChart.Location = New System.Drawing.Point(160, 24)
        Me.pnlChart.Name = "pnlChart"
        Me.pnlChart.Size = New System.Drawing.Size(88, 88)
        Me.pnlChart.TabIndex = 0
        '
        'btnPiePahmemot
        '
        Me.btnPiePahmemot.Enabled = False
        Me.btnPiePahmemot.Location = New System.Drawing.Point(142, 61)
        Me.btnPiePahmemot.Name = "btnPiePahmemot"
        Me.btnPiePahmemot.Size = New System.Drawing.Size(16, 16)
        Me.btnPiePahmemot.TabIndex = 2
        '
        'btnPieShuman
        '
        Me.btnPieShuman.Enabled = False
        Me.btnPieShuman.Location = New System.Drawing.Point(142, 88)
        Me.btnPieShuman.Name = "btnPieShuman"
        Me.btnPieShuman.Size = New System.Drawing.Size(16, 16)
        Me.btnPieShuman.TabIndex = 2
        '
        'lstBoxCal
        '
        Me.lstBoxCal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstBoxCal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50})
        Me.lstBoxCal.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstBoxCal.Location = New System.Drawing.Point(0, 0)
        Me.lstBoxCal.MultiSelect = False
        Me.lstBoxCal.Name = "lstBoxCal"
        Me.lstBoxCal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstBoxCal.Scrollable = False
        Me.lstBoxCal.Size = New System.Drawing.Size(142, 104)
        Me.lstBoxCal.TabIndex = 19
        Me.lstBoxCal.UseCompatibleStateImageBehavior = False
        Me.lstBoxCal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = ""
        Me.ColumnHeader46.Width = 0
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "אחוז"
        Me.ColumnHeader47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader47.Width = 46
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "ערך"
        Me.ColumnHeader48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader48.Width = 36
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "רכיב"
        Me.ColumnHeader49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "שם הפריט"
        Me.ColumnHeader50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader50.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'lstvFiles
        '
        Me.lstvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader51})
        Me.lstvFiles.ContextMenu = Me.FavMenu
        Me.lstvFiles.FullRowSelect = True
        Me.lstvFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstvFiles.HideSelection = False
        Me.lstvFiles.Items.AddRange(New System.Windows.Forms.ListViewItem() {lstvwItem2, ListViewItem25})
        Me.lstvFiles.Location = New System.Drawing.Point(72, 384)
        Me.lstvFiles.MultiSelect = False
        Me.lstvFiles.Name = "lstvFiles"
        Me.lstvFiles.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstvFiles.Size = New System.Drawing.Size(144, 160)
        Me.lstvFiles.SmallImageList = Me.ImageList1
        Me.lstvFiles.TabIndex = 25
        Me.lstvFiles.UseCompatibleStateImageBehavior = False
        Me.lstvFiles.View = System.Windows.Forms.View.Details
        Me.lstvFiles.Visible = False
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Width = 110
        '
        'FavMenu
        '
        Me.FavMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemNewCat, Me.mnuItemDelCat, Me.mnuItemDelMenu, Me.MenuItem8, Me.mnuItemMenuSav})
        '
        'mnuItemNewCat
        '
        Me.mnuItemNewCat.Index = 0
        Me.mnuItemNewCat.Text = "קטגוריה חדשה"
        '
        'mnuItemDelCat
        '
        Me.mnuItemDelCat.Index = 1
        Me.mnuItemDelCat.Text = "מחק קטגוריה"
        '
        'mnuItemDelMenu
        '
        Me.mnuItemDelMenu.Index = 2
        Me.mnuItemDelMenu.Text = "מחק תפריט"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'mnuItemMenuSav
        '
        Me.mnuItemMenuSav.Index = 4
        Me.mnuItemMenuSav.Text = "שמור תפריט בשם"
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = ""
        Me.ColumnHeader52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader52.Width = 0
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "ערך קלורי"
        Me.ColumnHeader53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader53.Width = 40
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "שם יחידה"
        Me.ColumnHeader54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader54.Width = 0
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "מספר מנות"
        Me.ColumnHeader55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader55.Width = 36
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "שם הפריט"
        Me.ColumnHeader56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader56.Width = 332
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.ListView6.ContextMenu = Me.ItemMenu
        Me.ListView6.FullRowSelect = True
        Me.ListView6.GridLines = True
        Me.ListView6.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView6.HideSelection = False
        Me.ListView6.Location = New System.Drawing.Point(288, 456)
        Me.ListView6.MultiSelect = False
        Me.ListView6.Name = "ListView6"
        Me.ListView6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView6.ShowItemToolTips = True
        Me.ListView6.Size = New System.Drawing.Size(432, 56)
        Me.ListView6.TabIndex = 5
        Me.ListView6.UseCompatibleStateImageBehavior = False
        Me.ListView6.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = ""
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "ערך קלורי"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 40
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "שם יחידה"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "מספר מנות"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 36
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "שם הפריט"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 332
        '
        'ListView7
        '
        Me.ListView7.Location = New System.Drawing.Point(193, 257)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(432, 64)
        Me.ListView7.TabIndex = 0
        Me.ListView7.UseCompatibleStateImageBehavior = False
        '
        'lblItemTooltip
        '
        Me.lblItemTooltip.AutoSize = True
        Me.lblItemTooltip.BackColor = System.Drawing.SystemColors.Info
        Me.lblItemTooltip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemTooltip.Location = New System.Drawing.Point(278, 301)
        Me.lblItemTooltip.Name = "lblItemTooltip"
        Me.lblItemTooltip.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblItemTooltip.Size = New System.Drawing.Size(46, 15)
        Me.lblItemTooltip.TabIndex = 26
        Me.lblItemTooltip.Text = "הערה"
        Me.lblItemTooltip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblItemTooltip.Visible = False
        '
        'grpRecommendations
        '
        Me.grpRecommendations.Controls.Add(Me.txtRecommendations)
        Me.grpRecommendations.Location = New System.Drawing.Point(8, 8)
        Me.grpRecommendations.Name = "grpRecommendations"
        Me.grpRecommendations.Size = New System.Drawing.Size(264, 107)
        Me.grpRecommendations.TabIndex = 27
        Me.grpRecommendations.TabStop = False
        Me.grpRecommendations.Text = "הערות לתפריט"
        Me.grpRecommendations.Visible = False
        '
        'txtRecommendations
        '
        Me.txtRecommendations.Location = New System.Drawing.Point(6, 19)
        Me.txtRecommendations.Multiline = True
        Me.txtRecommendations.Name = "txtRecommendations"
        Me.txtRecommendations.Size = New System.Drawing.Size(252, 82)
        Me.txtRecommendations.TabIndex = 0
        '
        'frmFoodBuild
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(818, 579)
        Me.Controls.Add(Me.grpRecommendations)
        Me.Controls.Add(Me.lblItemTooltip)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.lstvFiles)
        Me.Controls.Add(Me.lstvGroups)
        Me.Controls.Add(Me.pnlBoxPie)
        Me.Controls.Add(Me.txtRecommend)
        Me.Controls.Add(Me.txtCalSum)
        Me.Controls.Add(Me.cmbSumType)
        Me.Controls.Add(Me.cmbFavorites)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.rdbDay7)
        Me.Controls.Add(Me.rdbDay6)
        Me.Controls.Add(Me.rdbDay5)
        Me.Controls.Add(Me.rdbDay4)
        Me.Controls.Add(Me.rdbDay3)
        Me.Controls.Add(Me.rdbDay2)
        Me.Controls.Add(Me.rdbDay1)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListView5)
        Me.Controls.Add(Me.ListView6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lstMoreValues)
        Me.Controls.Add(Me.lstBoxValues)
        Me.Controls.Add(Me.lblFavorites)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBold)
        Me.Controls.Add(Me.lstBoxMedical)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCalInt)
        Me.Controls.Add(Me.btnDelMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmFoodBuild"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "הרכבת תפריט שבועי"
        Me.pnlBoxPie.ResumeLayout(False)
        Me.grpRecommendations.ResumeLayout(False)
        Me.grpRecommendations.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
