Partial Class frmFoodBuild
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents rdbDay1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDay7 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstMoreValues As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtCalSum As System.Windows.Forms.TextBox
    Friend WithEvents txtCalInt As System.Windows.Forms.TextBox
    Friend WithEvents ItemMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuItemChange As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange5 As System.Windows.Forms.MenuItem
    Friend WithEvents cmbFavorites As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelMenu As System.Windows.Forms.Button
    Friend WithEvents lblFavorites As System.Windows.Forms.Label
    Friend WithEvents mnuChange0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChange6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSumType As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuConfig As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPregnet As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBreasFeed As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAnamnesis As System.Windows.Forms.MenuItem
    Friend WithEvents lstBoxValues As System.Windows.Forms.ListView
    Friend WithEvents txtRecommend As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstBoxMedical As System.Windows.Forms.ListView
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
#End Region
End Class
