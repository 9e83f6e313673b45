' Declares the state of a Windows Forms form: public fields for callers to set, a fixed constant,
' OleDb data-access objects kept at class level, and the form's controls. The class is Partial, so
' these members merge with its other declarations into one type and share one instance state.
' Every control field is Friend WithEvents, so a method in any part of the class can bind to that
' control's events with a Handles clause. Assigning a different control to such a field moves
' those bindings to the new control. The Imports line lets types from that namespace be named
' without qualifying them.
Imports Dordania.Application.DB.Interface
Partial Public Class MeasurementsManagment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three are public fields, not properties, so any code holding the form can read or
    ''' replace them with no validation step.
    ''' </summary>
    Public CurrentUser As clsUser
    Public MeasurementCOL As clsMeasurementCOL
    ''' <summary>
    ''' Any string is accepted, including Nothing, because nothing in this declaration limits it.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' A Const is fixed when the code is compiled and cannot be changed at run time.
    ''' </summary>
    Private Const HLOGOBAR As Integer = 80

    ''' <summary>
    ''' The connection, command and reader are fields, so they live as long as the form instance.
    ''' Whatever opens them stays open until some code closes or replaces them.
    ''' </summary>
    Private cn As OleDb.OleDbConnection
    Private cmd As OleDb.OleDbCommand
    Private dr As OleDb.OleDbDataReader
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned.
    ''' </summary>
    Private icount As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, so code that reads them before
    ''' assigning them gets Nothing.
    ''' </summary>
    Private FieldNames As String
    Private FieldValues As String
    ''' <summary>
    ''' A Boolean field starts as False.
    ''' </summary>
    Private NeedUpdate As Boolean

    ''' <summary>
    ''' Components in this container can be disposed together through it. The field stays Nothing
    ''' until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Radio buttons that share a parent container uncheck one another automatically, so only one
    ''' in each group is checked at a time.
    ''' </summary>
    Friend WithEvents radShow3 As System.Windows.Forms.RadioButton
    Friend WithEvents radShow4 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFitness As System.Windows.Forms.Button
    Friend WithEvents btnMedical As System.Windows.Forms.Button
    ''' <summary>
    ''' Declaring a ColumnHeader does not show it. It appears only after it is added to a ListView's
    ''' Columns collection, in that collection's order.
    ''' </summary>
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvMedical As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvFoodMenus As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvExercise As System.Windows.Forms.ListView
    Friend WithEvents lstvFitness As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhOptimalFat As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhOptimalWeight As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel reports clicks through its LinkClicked event, which a Handles clause on this
    ''' WithEvents field can receive.
    ''' </summary>
    Friend WithEvents lnkReportTargets As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportNoTargets As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkReportFood As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkReportCompare As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportProgress As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkReportGrowth1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkReportGrowth2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportEvaluation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportRisks As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportBalance As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportDetailed As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportPhysical As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkReportDataLab As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportDataMedical As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReportDataMore As System.Windows.Forms.LinkLabel
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lnkReportDataRecommend As System.Windows.Forms.LinkLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the older ContextMenu type. A MenuItem appears in it only after it is added to its
    ''' MenuItems collection.
    ''' </summary>
    Friend WithEvents mnuFood As System.Windows.Forms.ContextMenu
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each MenuItem raises a Click event that a handler can bind to through this WithEvents field.
    ''' </summary>
    Friend WithEvents mnuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents radSummery As System.Windows.Forms.RadioButton
    Friend WithEvents radComments As System.Windows.Forms.RadioButton
    Friend WithEvents radRecommendations As System.Windows.Forms.RadioButton
    Friend WithEvents txtRecommendations As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the other headers, this column appears only after it is added to a ListView.
    ''' </summary>
    Friend WithEvents clmSummery As System.Windows.Forms.ColumnHeader

End Class
