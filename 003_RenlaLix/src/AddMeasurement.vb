Imports Dordania.Application.DB.Interface
Imports Dordania.Global.Types
Imports Dordania.Application.Protect
Imports System.Math

Partial Public Class AddMeasurement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public fields with no property wrapper. Any code holding the form can overwrite them at any
    ''' time, and nothing checks the value on assignment.
    ''' </summary>
    Public CurrentUser As clsUser
    Public Measurement As clsMeasurement
    ''' <summary>
    ''' Defaults to False when no caller sets it.
    ''' </summary>
    Public Locked As Boolean
    ''' <summary>
    ''' Defaults to 0 when no caller sets it.
    ''' </summary>
    Public AddType As Integer
    ''' <summary>
    ''' Stays 0.0 until assigned, so a zero here cannot be told apart from a stored reading of zero.
    ''' </summary>
    Public OldBodyFat As Double
    ''' <summary>
    ''' Same default as OldBodyFat. A value of 0.0 means either never set or a recorded zero.
    ''' </summary>
    Public OldManuBMR As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtB12 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTrig As System.Windows.Forms.TextBox
    Friend WithEvents txtFerritin As System.Windows.Forms.TextBox
    Friend WithEvents txtFolicAcid As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents grpECG As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEcgAxe As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEcgShape As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEcgRate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHbA1cUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lstDrugs As System.Windows.Forms.ListBox
    Friend WithEvents txtMoreDetails As System.Windows.Forms.TextBox
    Friend WithEvents lstFoodAdditive As System.Windows.Forms.ListBox
    Friend WithEvents txtRecommendation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtOptimalFat As System.Windows.Forms.TextBox
    Friend WithEvents grpCustom2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtScopeForearm As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtScopeButtox As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtWater As System.Windows.Forms.TextBox
    Friend WithEvents chkHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmoker As System.Windows.Forms.CheckBox
    Friend WithEvents Group2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpHW As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpBalance As System.Windows.Forms.GroupBox
    Friend WithEvents grpRecommend As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtBMR As System.Windows.Forms.TextBox
    Friend WithEvents txtCalcRMR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNewWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOldWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpNextVisit As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grpCustom1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomData3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData3 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData2 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData1 As System.Windows.Forms.Label
    Friend WithEvents grpAerobicAbility As System.Windows.Forms.GroupBox
    Friend WithEvents gpbStamina As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtElasticityRange As System.Windows.Forms.TextBox
    Friend WithEvents lblElasticityRange As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLungCapacity As System.Windows.Forms.TextBox
    Friend WithEvents lblLungCapacity As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtHandGrip As System.Windows.Forms.TextBox
    Friend WithEvents lblHandGrip As System.Windows.Forms.Label
    Friend WithEvents txtPushups As System.Windows.Forms.TextBox
    Friend WithEvents lblPushups As System.Windows.Forms.Label
    Friend WithEvents txtSitUps As System.Windows.Forms.TextBox
    Friend WithEvents lblSitUps As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtResponseTime As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOldFat As System.Windows.Forms.TextBox
    Friend WithEvents txtOptimalTime As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOldFoodCal As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtOldActCal As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtTotalEnergy As System.Windows.Forms.TextBox
    Friend WithEvents txtNewActCal As System.Windows.Forms.TextBox
    Friend WithEvents txtNewTotalEnergy As System.Windows.Forms.TextBox
    Friend WithEvents btnFoodMenu As System.Windows.Forms.Button
    Friend WithEvents btnFitness As System.Windows.Forms.Button
    Friend WithEvents txtNewFoodCal As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicVo2Max As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicTargetPulse As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtAerobicRank As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnFatPlus As System.Windows.Forms.Button
    Friend WithEvents btnFatMinus As System.Windows.Forms.Button
    Friend WithEvents btnFoodPlus As System.Windows.Forms.Button
    Friend WithEvents btnFoodMinus As System.Windows.Forms.Button
    Friend WithEvents btnActMinus As System.Windows.Forms.Button
    Friend WithEvents btnActPlus As System.Windows.Forms.Button
    Friend WithEvents btnFoodCopy As System.Windows.Forms.Button
    Friend WithEvents btnActCopy As System.Windows.Forms.Button
    Friend WithEvents btnFatCopy As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChangeRate As System.Windows.Forms.TextBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents grpSummary As System.Windows.Forms.GroupBox
    Friend WithEvents lblNextVisit As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMethods As System.Windows.Forms.ContextMenu
    Friend WithEvents grpMethods As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents lstvMethods As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public and defaults to 0.0. Code reading it before it is assigned gets zero, not an error.
    ''' </summary>
    Public MenuCal As Double
    Public CalAct As Double

    ''' <summary>
    ''' These Doubles all start at 0.0. Double division by zero yields Infinity or NaN instead of
    ''' throwing, so a zero here can pass silently into later arithmetic.
    ''' </summary>
    Private GapCal As Double
    Private ActivitiesCal As Double
    Private TotalEnergy As Double
    Private GapTotal As Double
    Private CalK As Double
    ''' <summary>
    ''' If this ratio is ever 0.0 or NaN, results derived from it will not raise an exception.
    ''' </summary>
    Private RatioRMR As Double
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts as Nothing and is a separate reference from Measurement. Members accessed through it
    ''' before assignment throw NullReferenceException.
    ''' </summary>
    Private TMP As clsMeasurement

    ''' <summary>
    ''' FatMin and FatMax bound the same quantity, so FatMin must stay below FatMax. Both are
    ''' Private Const, so changing them affects only this class.
    ''' </summary>
    Private Const FatMin As Integer = 1
    Private Const FatMax As Integer = 50
    ''' <summary>
    ''' FoodMin has no matching maximum here, unlike the fat pair above. As an Integer constant it
    ''' widens to Double without loss when mixed with the Double calorie fields.
    ''' </summary>
    Private Const FoodMin As Integer = 800
End Class
