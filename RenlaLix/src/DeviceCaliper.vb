Imports Dordania.Global.Types

Public Class DeviceCaliper
    ''' <summary>
    ''' Both must be set before ShowDialog; mdlGlobal.FromCaliper sets them.
    ''' </summary>
    Public CurrentGender As enmGender
    Public CurrentAge As Double
    Private Fat As Double = 0

    ''' <summary>
    ''' The body fat percentage computed on OK, or 0 when the form was cancelled.
    ''' </summary>
    Public Function GetFat() As Double
        Return Fat
    End Function

    ''' <summary>
    ''' Durnin and Womersley (1974): body density D = c - m * log10(S), where S is the sum of the
    ''' biceps, triceps, subscapular and suprailiac skinfolds in mm and c, m depend on sex and age
    ''' (their table for the four-site sum; under 20 takes the 17-19 row). Fat % is then Siri's
    ''' 495 / D - 450. Example: a man of 25 with S = 40 mm gives D = 1.0618 and 16.2%.
    ''' </summary>
    Public Shared Function FatFromSkinfolds(ByVal Gender As enmGender, ByVal Age As Double, ByVal SumMM As Double) As Double
        Dim c As Double, m As Double

        If Gender = enmGender.Female Then
            If Age < 20 Then
                c = 1.1549 : m = 0.0678
            ElseIf Age < 30 Then
                c = 1.1599 : m = 0.0717
            ElseIf Age < 40 Then
                c = 1.1423 : m = 0.0632
            ElseIf Age < 50 Then
                c = 1.1333 : m = 0.0612
            Else
                c = 1.1339 : m = 0.0645
            End If
        Else
            If Age < 20 Then
                c = 1.162 : m = 0.063
            ElseIf Age < 30 Then
                c = 1.1631 : m = 0.0632
            ElseIf Age < 40 Then
                c = 1.1422 : m = 0.0544
            ElseIf Age < 50 Then
                c = 1.162 : m = 0.07
            Else
                c = 1.1715 : m = 0.0779
            End If
        End If

        Return 495 / (c - m * Math.Log10(SumMM)) - 450
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Sum As Double = 0

        For Each Box As TextBox In New TextBox() {txtBiceps, txtTriceps, txtSubscapular, txtSuprailiac}
            If Not IsNumeric(Box.Text) OrElse CDbl(Box.Text) <= 0 Then
                MsgBox("יש להכניס ערך מספרי חיובי בכל השדות", MsgBoxStyle.Exclamation)
                Box.Focus()
                Exit Sub
            End If
            Sum += CDbl(Box.Text)
        Next

        Fat = Math.Round(FatFromSkinfolds(CurrentGender, CurrentAge, Sum), 1)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
