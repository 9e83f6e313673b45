Imports System.ComponentModel
Imports System.Windows.Forms

Partial Class MeasurementsManagment
    Inherits System.Windows.Forms.Form

    Dim PrevText As String = ""
    Dim PrevDate As String = ""
    Dim radShow(5) As System.Windows.Forms.RadioButton
    Dim radPrev(3) As System.Windows.Forms.RadioButton
    Dim txtPrev(3) As System.Windows.Forms.TextBox
    Dim Meals(7, 6) As mdlGlobal.MealBox

    Friend WithEvents lstvQuestionnaire As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents radShow5 As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader

    Private Sub MakeArrays()
        radShow(0) = radShow1
        radShow(1) = radShow2
        radShow(2) = radShow3
        radShow(3) = radShow4
        radShow(4) = radShow5

        radPrev(0) = radComments
        radPrev(1) = radRecommendations
        radPrev(2) = radSummery

        txtPrev(0) = txtComments
        txtPrev(1) = txtRecommendations
        txtPrev(2) = txtSummary

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lstvwMeasurements As System.Windows.Forms.ListView
    Friend WithEvents clmhMeasurementDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhBodyFat As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblTotalMeasurements As System.Windows.Forms.Label
    Friend WithEvents txtTotalMeasurements As System.Windows.Forms.TextBox
    Friend WithEvents btnViewBasicReport As System.Windows.Forms.Button
    Friend WithEvents clmTreatment As System.Windows.Forms.ColumnHeader
    Friend WithEvents grbTreatmentManagement As System.Windows.Forms.GroupBox
    Friend WithEvents btnTreatmentNotesManagement As System.Windows.Forms.Button
    Friend WithEvents clmhWeight As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhBMI As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhBlank As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents clmhBMR As ColumnHeader
    Friend WithEvents btnDeleteMeasurement As Button
    Friend WithEvents btnAddMeasurement As Button
    Friend WithEvents btnKiosk As Button
    Friend WithEvents btnFoodMenu As Button
    Friend WithEvents picHomeLogo As PictureBox
    Friend WithEvents grpReports As System.Windows.Forms.GroupBox
    Friend WithEvents grpInput As System.Windows.Forms.GroupBox
    Friend WithEvents btnUser As Button
    Friend WithEvents MenuHome As MainMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents mnuInfo1 As MenuItem
    Friend WithEvents mnuInfo2 As MenuItem
    Friend WithEvents mnuInfo3 As MenuItem
    Friend WithEvents mnuHowto As MenuItem
    Friend WithEvents mnuSupport As MenuItem
    Friend WithEvents mnuAbout As MenuItem
    Friend WithEvents mnuUser As MenuItem
    Friend WithEvents mnuBackup As MenuItem
    Friend WithEvents mnuExit As MenuItem
    Friend WithEvents mnuUnreg As MenuItem
    Friend WithEvents btnActivities As Button
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents mnuDeviceNone As MenuItem
    Friend WithEvents mnuDevice6100 As MenuItem
    Friend WithEvents mnuDevice1100 As MenuItem
    Friend WithEvents mnuDeviceBode As MenuItem
    Friend WithEvents mnuDeviceWaist As MenuItem
    Friend WithEvents MenuPOPGrowth As ContextMenu
    Friend WithEvents mnuG1 As MenuItem
    Friend WithEvents mnuG2 As MenuItem
    Friend WithEvents mnuG3 As MenuItem
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents mnuDeviceClipper As MenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents radShow1 As System.Windows.Forms.RadioButton
    Friend WithEvents radShow2 As System.Windows.Forms.RadioButton
End Class
