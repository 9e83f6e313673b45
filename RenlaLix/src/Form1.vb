''' <summary>
''' Form whose Load handler sets its background colour by converting a Win32 COLORREF integer into a
''' Color.
''' </summary>
Public Class Form1

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = System.Drawing.ColorTranslator.FromWin32(13364395)
    End Sub


End Class
