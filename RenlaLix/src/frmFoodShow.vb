Imports Dordania.Application.DB.Interface

Public Class frmFoodShow
    ''' <summary>
    ''' The record whose FoodMenu is shown; set before ShowDialog.
    ''' </summary>
    Public Measurement As clsMeasurement

    Private ReadOnly DayNames() As String = {"ראשון", "שני", "שלישי", "רביעי", "חמישי", "שישי", "שבת"}
    ''' <summary>
    ''' frmFoodBuild's meal captions, used where the user has stored no name of their own.
    ''' </summary>
    Private ReadOnly MealNames() As String = {"ארוחת בוקר", "ארוחת עשר", "ארוחת צהריים", "ארוחת ארבע", "ארוחת ערב", "ארוחת לילה"}

    ''' <summary>
    ''' Lists every food line of the menu, day by day and meal by meal, read the way frmFoodBuild
    ''' reads txtDays ("$" after each meal, "|" after each day).
    ''' </summary>
    Private Sub frmFoodShow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Days() As String = Split(Measurement.FoodMenu, "$|")
        Dim Box As New MealBox
        Dim User As clsUser = Measurement.GetUser

        Me.Text = "תפריט מתאריך " & Measurement.AddDate.ToShortDateString
        For Day As Integer = 0 To Math.Min(6, UBound(Days))
            Dim Meals() As String = Days(Day).Split("$"c)
            For Meal As Integer = 0 To Math.Min(5, UBound(Meals))
                If Meals(Meal) <> "" Then
                    Box.FromString(Meals(Meal))
                    For Line As Integer = 0 To Box.LinesCount - 1
                        With Box.FoodLines(Line)
                            Dim Item As New ListViewItem(DayNames(Day))
                            Item.SubItems.Add(GetLabelName(User, Meal, MealNames(Meal)))
                            Item.SubItems.Add(MealNameFormat(Trim(.Name), False))
                            Item.SubItems.Add(.Amount)
                            Item.SubItems.Add(FormatNumber(Val(.MoreValues(0)) * .Amount, 0))
                            lstvMenu.Items.Add(Item)
                        End With
                    Next
                End If
            Next
        Next
    End Sub
End Class
