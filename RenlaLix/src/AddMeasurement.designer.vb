Partial Class AddMeasurement
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tbcMain As System.Windows.Forms.TabControl
    Friend WithEvents tbpMeasurement As System.Windows.Forms.TabPage
    Friend WithEvents tbpPhysicalCondition As System.Windows.Forms.TabPage
    Friend WithEvents tbpTreatments As System.Windows.Forms.TabPage
    Friend WithEvents dtpMeasurementAddDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblMeasurementAddDate As System.Windows.Forms.Label
    Friend WithEvents grpScopes As System.Windows.Forms.GroupBox
    Friend WithEvents txtScopeThighs As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtScopeAbdomen As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtScopeArmRested As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gpbMeasurementDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadBodyFat As System.Windows.Forms.Button
    Friend WithEvents txtBodyFat As System.Windows.Forms.TextBox
    Friend WithEvents lblBodyFat As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents txtCustomData4 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData4 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData6 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData6 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData5 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData5 As System.Windows.Forms.Label
    Friend WithEvents txtCustomData7 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomData7 As System.Windows.Forms.Label
    Friend WithEvents tbpMedical As System.Windows.Forms.TabPage
    Friend WithEvents gpbHeartAndBreath As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPulse As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDiastolicPressureUnit As System.Windows.Forms.Label
    Friend WithEvents lblSystolicPressureUnit As System.Windows.Forms.Label
    Friend WithEvents txtDiastolicPressure As System.Windows.Forms.TextBox
    Friend WithEvents lblDiastolicPressure As System.Windows.Forms.Label
    Friend WithEvents txtSystolicPressure As System.Windows.Forms.TextBox
    Friend WithEvents lblSystolicPressure As System.Windows.Forms.Label
    Friend WithEvents grpMedical As System.Windows.Forms.GroupBox
    Friend WithEvents txtCO As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtGlucose As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbGlucoseUnits As System.Windows.Forms.ComboBox
    Friend WithEvents txtOxigen As System.Windows.Forms.TextBox
    Friend WithEvents txtCholesterolLDL As System.Windows.Forms.TextBox
    Friend WithEvents txtCholesterolTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtCholesterolHDL As System.Windows.Forms.TextBox
    Friend WithEvents txtHbA1c As System.Windows.Forms.TextBox
    Friend WithEvents cmbCoUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblCo As System.Windows.Forms.Label
    Friend WithEvents grpLabTests As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label35 As Label
    Public Sub New()
        MyBase.New()
        Locked = False
        CalAct = 0
        RatioRMR = 1
        TMP = New Dordania.Application.DB.Interface.clsMeasurement(mdlGlobal.DBConnectUser, mdlGlobal.DBConnectStat)
        InitializeComponent()
    End Sub
    Friend WithEvents txtVitaminD As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label36 As Label
End Class
