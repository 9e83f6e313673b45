' Parses a delimited text menu into a hierarchy of days, meals and rows, and lets calorie totals
' be summed back up through that hierarchy. Days are separated by "|", meals by "$", and rows by
' line breaks. Each row holds a "(unit) name" part, optional "^" alternatives and a "#" comment,
' followed by "<"-separated amount, group and comma-separated values. Each level numbers its
' children by position. Units given in grams are folded into the amount and cleared, so a row
' without a unit means a weight in grams.
Imports System.Web.UI.WebControls

#Region " Auto Eating Sheet "

Public Class FoodMenu
    Public Property Days As List(Of FoodDay)

    ''' <summary>
    ''' The string is split on "|" and the piece after the final "|" is discarded, so the input is
    ''' expected to end with that delimiter. For blank input Days remains Nothing.
    ''' </summary>
    Public Sub New(inputString As String)
        If Not String.IsNullOrWhiteSpace(inputString) Then
            Dim daysString As List(Of String) = inputString.Split("|").Cast(Of String).ToList
            daysString.RemoveAt(daysString.Count - 1)
            Days = daysString.Select(Function(st, ix) New FoodDay(st, ix)).ToList
        End If
    End Sub

    Public Function GetCaloriesSum() As Integer
        ' The total rolls up from FoodRow.GetCalories through each meal and day.
        Return Days.Sum(Function(day) day.GetCaloriesSum)
    End Function
End Class

Public Class FoodDay
    Public Property DayIndex As Integer
    Public Property Meals As List(Of FoodMeal)

    Public Sub New(inputString As String, index As Integer)
        DayIndex = index
        If Not String.IsNullOrWhiteSpace(inputString) Then
            Dim mealsString As List(Of String) = inputString.Split("$").Cast(Of String).ToList
            ' As with days, the piece after the final "$" is dropped, and the position from Select
            ' becomes the meal's index.
            mealsString.RemoveAt(mealsString.Count - 1)
            Meals = mealsString.Select(Function(st, ix) New FoodMeal(st, ix)).ToList
        End If
    End Sub

    Public Function GetCaloriesSum() As Integer
        Return Meals.Sum(Function(meal) meal.GetCaloriesSum)
    End Function
End Class

Public Class FoodMeal
    Public Property MealIndex As Integer
    Public Property Rows As List(Of FoodRow)

    Public Sub New(inputString As String, index As Integer)
        MealIndex = index
        If Not String.IsNullOrWhiteSpace(inputString) Then
            Dim rowsString As List(Of String) = inputString.Split(vbCrLf).Cast(Of String).ToList
            ' The text before the first line break and the piece after the last one are both
            ' discarded, so only the lines in between become rows.
            rowsString.RemoveAt(0)
            rowsString.RemoveAt(rowsString.Count - 1)
            Rows = rowsString.Select(Function(st, ix) New FoodRow(st, ix)).ToList
        End If
    End Sub

    Public Function GetCaloriesSum() As Integer
        Return Rows.Sum(Function(row) row.GetCalories)
    End Function
End Class

Public Class FoodRow
    Public Property RowIndex As Integer
    Public Property Name As String
    Public Property Unit As String
    Public Property Alternatives As List(Of AlternativeFoodRow)
    Public Property Comment As String
    Public Property Amount As Single
    Public Property GroupName As String
    Public Property MoreValues As List(Of String)

    Public Sub New(inputString As String, index As Integer)
        RowIndex = index
        If Not String.IsNullOrWhiteSpace(inputString) Then
            ' Line feeds are stripped before splitting. For a row like "(2 slices) Bread^ Rice
            ' 100#note<1.5<Grains<120,...", parts(0) holds the name, alternatives and comment,
            ' parts(1) is the amount, parts(2) is the group and parts(3) holds the values.
            Dim parts As String() = inputString.Replace(vbLf, "").Split("<")
            ' Blank "#" sections are dropped, so the comment is the second non-blank section.
            Dim sections As List(Of String) = parts(0).Split("#").Where(Function(item) Not String.IsNullOrWhiteSpace(item)).ToList
            If sections.Count > 1 Then
                Me.Comment = sections(1)
            End If

            Dim items As List(Of String) = sections(0).Split("^").Where(Function(item) (Not String.IsNullOrWhiteSpace(item))).ToList

            ' The split happens only at the first ")". For "(2 slices) Bread", Unit becomes "2
            ' slices" once the leading "(" is removed, and Name becomes "Bread".
            Dim nameAndUnit As String() = items(0).Split({")"c}, 2)
            Me.Name = nameAndUnit(1).Trim
            Me.Unit = nameAndUnit(0).Remove(0, 1).Trim
            If items.Count > 1 Then
                items.RemoveAt(0)
                Me.Alternatives = items.Select(Function(item)
                                                   ' Each alternative is split on single spaces, so "
                                                   ' Rice 100" gives an empty first value, then the
                                                   ' name "Rice" and the amount 100. A name containing
                                                   ' a space would shift these positions.
                                                   Dim values As String() = item.Split(" ")
                                                   Return New AlternativeFoodRow With {
                                                       .Name = values(1),
                                                       .Amount = CInt(values(2))
                                                   }
                                               End Function).ToList
            End If


            ' Val yields 0 for text that does not start with a number.
            Me.Amount = Val(parts(1))
            Me.GroupName = parts(2)
            Me.MoreValues = parts(3).Split(",").ToList

            ' A unit that names a gram weight, such as "50" plus the gram word, turns the amount
            ' into grams: an amount of 2 becomes 100 and the unit is cleared.
            If Me.Unit.Contains(" גרם") Then
                Me.Amount = Me.Amount * CDbl(Me.Unit.Replace(" גרמים", "").Replace(" גרם", ""))
                Me.Unit = Nothing
            End If

            ' A bare gram unit already means the amount is in grams, so only the unit is cleared.
            If Me.Unit = "גרם" Or Me.Unit = "גרמים" Then
                Me.Unit = Nothing
            End If
        End If
    End Sub

    Public Function GetCalories() As Integer
        ' The first value is taken as calories, and CInt rounds any fraction.
        Return CInt(MoreValues(0))
    End Function
End Class


Public Class AlternativeFoodRow
    Public Property Name As String
    Public Property Amount As Integer
End Class

Public Class FoodItemAndUnit
    Public Property FoodItemId As String
    Public Property UnitId As Integer?
    Public Property UnitWeight As Integer
End Class

Public Class LocalFoodItemAndUnit
    Public Property FoodId As Integer
    Public Property ItemName As String
    Public Property UnitName As String
    Public Property FoodCode As Long?
    Public Property UnitWeight As Integer
End Class
#End Region
