Public Class frmDateBox
    ''' <summary>
    ''' The chosen day, without a time of day; read by mdlGlobal.DateBox after OK.
    ''' </summary>
    Public DateValue As Date = Today

    Private Sub frmDateBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpDate.Value = DateValue
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DateValue = dtpDate.Value.Date
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
