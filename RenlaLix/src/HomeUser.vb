' Lets the user edit CurrentUser: on load it copies name, gender, birth date and body frame into
' the controls, and on save it writes them back, calls Update and closes the form. CurrentUser
' must be set before the form loads.
Imports Dordania.Global.Types
Public Class HomeUser
    Public CurrentUser As Dordania.Application.DB.Interface.clsUser

    Private Sub HomeUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With CurrentUser
            txtLastName.Text = .LastName
            txtFirstName.Text = .FirstName
            ' A gender matching neither case leaves the combo box selection unchanged.
            Select Case .Gender
                Case enmGender.Male
                    cmbGender.SelectedItem = "זכר"
                Case enmGender.Female
                    cmbGender.SelectedItem = "נקבה"
            End Select
            dtpBirthDate.Value = .BirthDate
            Select Case .BodyFrame
                Case enmBodyFrame.Small
                    rdbFrame_Small.Checked = True
                Case enmBodyFrame.Medium
                    rdbFrame_Medium.Checked = True
                Case enmBodyFrame.Large
                    rdbFrame_Large.Checked = True
            End Select
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        With CurrentUser
            .LastName = txtLastName.Text
            .FirstName = txtFirstName.Text
            .BirthDate = dtpBirthDate.Value
            ' Load selects gender by item text but save reads it by index, so the male item must
            ' be first and the female item second; with nothing selected the stored gender is
            ' kept.
            If cmbGender.SelectedIndex = 0 Then
                .Gender = Dordania.Global.Types.enmGender.Male
            ElseIf cmbGender.SelectedIndex = 1 Then
                .Gender = Dordania.Global.Types.enmGender.Female
            End If
            ' If no frame button is checked, the stored body frame is kept.
            If rdbFrame_Small.Checked Then
                .BodyFrame = Dordania.Global.Types.enmBodyFrame.Small
            ElseIf rdbFrame_Medium.Checked Then
                .BodyFrame = Dordania.Global.Types.enmBodyFrame.Medium
            ElseIf rdbFrame_Large.Checked Then
                .BodyFrame = Dordania.Global.Types.enmBodyFrame.Large
            End If
            .Update()
        End With
        ' If Update throws, this line is not reached and the form stays open.
        Me.Close()
    End Sub
End Class
