''' <summary>
''' Lets the user edit an online user name, password and collect flag. Load reads them from the
''' BioFat/Online settings and Save writes back the same three values, then closes. An absent
''' collect value leaves the box unchecked.
''' </summary>
Public Class OnlineConfig

    Private Sub OnlineConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUser.Text = GetSetting("BioFat", "Online", "User", "")
        txtPass.Text = GetSetting("BioFat", "Online", "Pass", "")
        CheckBox1.CheckState = "0" & GetSetting("BioFat", "Online", "Collect", "")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSetting("BioFat", "Online", "User", txtUser.Text)
        SaveSetting("BioFat", "Online", "Pass", txtPass.Text)
        SaveSetting("BioFat", "Online", "Collect", CheckBox1.CheckState)
        Me.Close()
    End Sub
End Class
