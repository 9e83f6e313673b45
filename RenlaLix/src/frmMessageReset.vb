''' <summary>
''' Sets its instruction text from the system messages on load, and raises CancelReading when Cancel
''' is clicked.
''' </summary>
Public Class frmMessageReset

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

		RaiseEvent CancelReading()

	End Sub

    Private Sub frmMessageReset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblZeroMsg.Text = GetSystemMessage("frmMessageReset.ZeroMessage")

    End Sub
End Class
