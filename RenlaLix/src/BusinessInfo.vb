''' <summary>
''' Edits the clinic details: loading fills the text boxes from stored values, and the update button
''' writes all four back, then closes the form without confirmation.
''' </summary>
Public Class BusinessInfo

    Private Sub BusinessInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call UpdateView()
    End Sub

    Public Sub UpdateView()
        txtClinicName.Text = GetTextGlobalDefault("Clinic.Name")
        txtClinicAddress.Text = GetTextGlobalDefault("Clinic.Address")
        txtClinicPhone.Text = GetTextGlobalDefault("Clinic.Phone")
        ' Unlike the other fields, e-mail comes from the per-user VB settings under BioFat/Clinic,
        ' showing empty when nothing is saved.
        txtClinicEMail.Text = GetSetting("BioFat", "Clinic", "EMail", "")
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        SetTextGlobalDefault("Clinic.Name", txtClinicName.Text)
        SetTextGlobalDefault("Clinic.Address", txtClinicAddress.Text)
        SetTextGlobalDefault("Clinic.Phone", txtClinicPhone.Text)
        SaveSetting("BioFat", "Clinic", "EMail", txtClinicEMail.Text)
        Me.Close()
    End Sub
End Class
