''' <summary>
''' Lets the user rename seven custom data fields and pick between the "BMI" and "Body" methods, all
''' kept as global defaults. On load, UpdateControls fills the text boxes from the stored names and
''' selects the radio button for the stored method. The method group is hidden when the app type is
''' "Fitness". Update asks for confirmation, writes all seven names and the method, then closes.
''' Close discards edits.
''' </summary>
Public Class frmCustomData
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmCustomData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Being public, it can be called again to reload stored values, overwriting unsaved edits.
    ''' </summary>
    Public Sub UpdateControls()
        txtCustomData1.Text = GetTextGlobalDefault("CustomData1.Name")
        txtCustomData2.Text = GetTextGlobalDefault("CustomData2.Name")
        txtCustomData3.Text = GetTextGlobalDefault("CustomData3.Name")
        txtCustomData4.Text = GetTextGlobalDefault("CustomData4.Name")
        txtCustomData5.Text = GetTextGlobalDefault("CustomData5.Name")
        txtCustomData6.Text = GetTextGlobalDefault("CustomData6.Name")
        txtCustomData7.Text = GetTextGlobalDefault("CustomData7.Name")
        If GetAppMethod() = "BMI" Then
            RadioButton1.Select()
        Else
            RadioButton2.Select()
        End If
        If GetAppType() = "Fitness" Then
            ' Hidden but still read on save, so "Fitness" saves whichever button was selected
            ' here.
            grpMethod.Visible = False
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Answering No leaves the form open with edits intact.
        If MsgBox(GetSystemMessage("CustomData.SaveFieldName.Confirm"), msgBoxHebrew + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call SetTextGlobalDefault("CustomData1.Name", txtCustomData1.Text)
            Call SetTextGlobalDefault("CustomData2.Name", txtCustomData2.Text)
            Call SetTextGlobalDefault("CustomData3.Name", txtCustomData3.Text)
            Call SetTextGlobalDefault("CustomData4.Name", txtCustomData4.Text)
            Call SetTextGlobalDefault("CustomData5.Name", txtCustomData5.Text)
            Call SetTextGlobalDefault("CustomData6.Name", txtCustomData6.Text)
            Call SetTextGlobalDefault("CustomData7.Name", txtCustomData7.Text)
            If RadioButton1.Checked Then
                Call SetAppMethod("BMI")
            Else
                Call SetAppMethod("Body")
            End If
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
