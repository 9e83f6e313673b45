' Holds a week-long meal plan as a 7-by-6 grid of Meals (days by meals) and flattens it to text
' and back so it can travel through txtDays. Assigning txtDays keeps an undo history of earlier
' texts. Per-value totals roll up from meals to days to the week, and CountDays supplies a nonzero
' day count. ClassFood turns one food line's values into per-calorie ratios and picks a category
' label from a fixed decision tree.
Option Strict Off
Option Explicit On

Imports Dordania.Global.Types
Imports System.Linq
Imports System.Data.SqlClient
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct

Partial Public Class frmFoodBuild
    Inherits System.Windows.Forms.Form

    Public Property txtDays() As String
        Get
            Return _txtDays
        End Get
        Set(ByVal value As String)
            ' Only a change to a non-empty text is recorded, and line feeds are ignored when
            ' comparing. The list keeps at most 20 entries: the 21st push drops index 0, the
            ' oldest.
            If _txtDays <> "" And Replace(_txtDays, vbLf, "") <> Replace(value, vbLf, "") Then
                prevTxtDays.Add(_txtDays)
                mnuUndo.Enabled = True
                If prevTxtDays.Count > 20 Then prevTxtDays.RemoveAt(0)
            End If
            _txtDays = value
        End Set
    End Property


    ''' <summary>
    ''' Each meal is followed by "$" and each day ends with "|". So days are joined by "$|", and the
    ''' result holds 42 meal strings and 7 bars.
    ''' </summary>
    Private Function MealsToString() As String
        Dim bToRet As String = ""

        For day As Integer = 0 To 6
            For meal As Integer = 0 To 5
                bToRet = bToRet & Meals(day, meal).ToString & "$"
            Next

            bToRet = bToRet & "|"
        Next
        Return bToRet
    End Function


    ''' <summary>
    ''' Empty text leaves Meals untouched. Splitting the output of MealsToString on "$|" yields 8
    ''' parts, the last one empty, so only 0 to 6 are read.
    ''' </summary>
    Private Sub StringToMeals(ByVal txtDays As String)
        If txtDays = "" Then
            Exit Sub
        End If

        Dim Day As Integer
        Dim Meal As Integer
        Dim Days() As String
        Dim Meal_temp() As String

        Days = Split(txtDays, "$|")

        For Day = 0 To 6
            ' The day's final "$" was consumed by the "$|" separator, so this yields exactly six
            ' pieces. A meal string containing "$" would shift every later piece.
            Meal_temp = Days(Day).Split("$"c)
            For Meal = 0 To 5
                Meals(Day, Meal).FromString(Meal_temp(Meal))

            Next

        Next

    End Sub
    ''' <summary>
    ''' Sums the value at index ValueNumber over all six meals of one day.
    ''' </summary>
    Private Function SumValueDay(ByVal iDay As Integer, ByVal ValueNumber As Integer) As Double
        Dim bToRet As Double = 0

        For meal As Integer = 0 To 5
            bToRet = bToRet + Meals(iDay, meal).SumValue(ValueNumber)

        Next


        Return bToRet
    End Function
    Private Function SumValueWeek(ByVal ValueNumber As Integer) As Double
        Dim bToRet As Double = 0

        For iDay As Integer = 0 To 6
            bToRet = bToRet + SumValueDay(iDay, ValueNumber)

        Next
        Return bToRet
    End Function
    ''' <summary>
    ''' A day counts when its index-0 total is nonzero. With no such day the result is 1, so it is
    ''' never zero: 3 filled days give 3, none gives 1.
    ''' </summary>
    Private Function CountDays() As Double
        Dim bToRet As Double = 0

        For iDay As Integer = 0 To 6
            If (SumValueDay(iDay, 0) <> 0) Then
                bToRet = bToRet + 1

            End If
        Next
        If bToRet = 0 Then
            bToRet = 1
        End If
        Return bToRet
    End Function
    Public Function ClassFood( _
    ByVal iDay As Integer, _
    ByVal iMeal As Integer, _
    ByVal iLine As Integer) As String

        Dim Calories, Prot, Fats, SatFats, Carbohyd, Na As Double
        Dim FoodLine = Meals(iDay, iMeal).FoodLines(iLine)

        Calories = CDbl(FoodLine.MoreValues(0))
        Prot = CDbl(FoodLine.MoreValues(17)) + CDbl(FoodLine.MoreValues(18))
        Fats = CDbl(FoodLine.MoreValues(5))
        SatFats = CDbl(FoodLine.MoreValues(11))
        Carbohyd = CDbl(FoodLine.MoreValues(9))
        Na = CDbl(FoodLine.MoreValues(12)) + CDbl(FoodLine.MoreValues(15)) + CDbl(FoodLine.MoreValues(16))

        FoodLine = Nothing

        ' Each total becomes a per-100-calorie ratio. With Calories 200 and MoreValues(17)+(18)
        ' equal to 30, Prot becomes 15.
        Prot = Prot / Calories * 100
        Fats = Fats / Calories * 100
        SatFats = SatFats / Calories * 100
        Carbohyd = Carbohyd / Calories * 100
        Na = Na / Calories * 100
        If Prot > 500 Then
            If Fats < 2 Then
                Return "ירקות"
            Else
                Return "פירות"
            End If
        Else

            ' Reached only when Prot is at most 500. With Calories 200 and MoreValues(5) at 20,
            ' Fats is 10, above 8.5, so this branch returns the third label.
            If Fats > 8.5 Then
                Return "שומנים"
            Else
                If SatFats > 6.5 Then
                    If Carbohyd > 3 Then
                        Return "לחם"
                    Else
                        Return "חלבונים"
                    End If
                Else
                    If Na > 70 Then
                        Return "פירות"
                    Else
                        If Prot > 150 Then
                            Return "פירות"
                        Else
                            Return "לחם"
                        End If
                    End If

                End If
            End If
        End If


    End Function

    ' ==== Top Menu
    Dim LabelsArray(6) As Label                                 ' Array of 7 Meal name labels
    Dim LstViewsArray(6) As ListView                            ' Array of 7 lists (for each meal)
    Dim rdbDaysArray(7) As RadioButton                          ' Array of 8 radio buttons (one for each day)
    Dim mnuChangeArray(7) As MenuItem                           ' Array of 8 menu items (unit exchangers)

    Public xReadOnly As Boolean = False
    ''' <summary>
    ''' Undo history for txtDays, filled by its setter and capped at 20 entries, oldest first.
    ''' </summary>
    Private prevTxtDays As New List(Of String)

    Friend Imported As Boolean = False
    Public DayName(7) As String
    Public MealsSums(6) As Double
    Public DaysSums(7) As Double
    Private SureClose As Boolean = False

    Dim RunOnce As Boolean = False
    Public FromMenu As Boolean = False

    Public PregnetMode As Int16 = 0

    ' ==== Clipboard
    Friend ClipCopy As New mdlGlobal.FoodLine

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releases the designer's components container before the base form cleans up.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
