Public Class frmFoodGraph

    ''' <summary>
    ''' frmFoodBuild shows this window again and again and disposes it when it closes itself, so
    ''' closing the window only hides it.
    ''' </summary>
    Private Sub frmFoodGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
