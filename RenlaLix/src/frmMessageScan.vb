''' <summary>
''' The message shown during each scan of a reading: what to do now and the scan's number.
''' </summary>
Public Class frmMessageScan

	''' <summary>
	''' Only raises CancelReading; the owning form decides what stops.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

		RaiseEvent CancelReading()

	End Sub

End Class
