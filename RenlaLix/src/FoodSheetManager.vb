' Sends parsed meal rows to one clinic sheet through the ClinicStudio client. Each row is first
' matched to a catalog food item by the FoodManager: by weight when the row has no unit, otherwise
' by name and unit. A matched row is added as a sheet row, and its alternatives are added as rows
' that point to the new row's Id. A row that cannot be matched is added as a free-text row
' instead. The meal position chooses the meal key in both cases.
Imports System.Net.Http

Public Class FoodSheetManager

#Region " --- Constants --- "
#End Region

#Region " --- Members --- "
    Private ReadOnly _foodManager As FoodManager
    Private ReadOnly _clinicStudio As ClinicStudioClient
    Private ReadOnly _sheetId As Integer
    Private ReadOnly _patientId As Integer
    Private ReadOnly _clinicId As Integer

#End Region

#Region " --- Public Methods --- "

    ''' <summary>
    ''' The clinic and sheet ids given here are applied to every request this instance sends.
    ''' </summary>
    Public Sub New(foodManager As FoodManager, clinicStudio As ClinicStudioClient,
                   sheetId As Integer,
                   patientId As Integer,
                   clinicId As Integer)
        Me._foodManager = foodManager
        Me._clinicStudio = clinicStudio
        Me._sheetId = sheetId
        Me._patientId = patientId
        Me._clinicId = clinicId
    End Sub

    ''' <summary>
    ''' Rows are sent in meal and row order. Each row produces either a matched item or a text
    ''' fallback, so a row is never skipped.
    ''' </summary>
    Public Sub SendEatingSheetItems(meals As List(Of FoodMeal))
        For Each meal As FoodMeal In meals
            For Each row As FoodRow In meal.Rows
                Dim success As Boolean = SendItem(meal, row)
                If Not success Then
                    SendItemAsText(meal, row)
                End If
            Next
        Next
    End Sub
#End Region

#Region " --- Private Methods --- "
    Private Function SendItem(meal As FoodMeal, row As FoodRow) As Boolean
        Dim csFoodItem As FoodItemAndUnit

        ' A row with no unit carries a gram amount, so it is looked up by weight. Otherwise it is
        ' looked up by name and unit.
        If row.Unit Is Nothing Then
            csFoodItem = _foodManager.GetCsFoodItemAndWeight(row.Name, row.Amount)
        Else
            csFoodItem = _foodManager.GetCsFoodItemAndUnit(row.Name, row.Unit)
        End If

        If csFoodItem IsNot Nothing Then
            Dim addRowReq As New AddSheetRowRequest
            addRowReq.ClinicId = Me._clinicId
            addRowReq.SheetId = Me._sheetId
            ' The catalog id is a string and must convert to a whole number here.
            addRowReq.FoodItemId = CInt(csFoodItem.FoodItemId)
            ' Without a unit id the item is sent as the weight returned by the lookup. With a unit
            ' id the row's amount counts units, so a row of 2 units matched to unit 7 sends amount
            ' 2 with unit 7.
            addRowReq.ItemAmount = CInt(IIf(csFoodItem.UnitId Is Nothing, csFoodItem.UnitWeight, row.Amount))
            addRowReq.FoodUnitId = csFoodItem.UnitId
            addRowReq.MealKey = GetMealKey(meal.MealIndex)
            addRowReq.Comment = row.Comment
            Dim newRowRes As SheetRowResponse = Me._clinicStudio.AddSheetRow(addRowReq)

            ' Alternatives are always looked up by weight and sent without a unit or meal key.
            ' Each one is linked to the primary row through the Id returned by the first
            ' AddSheetRow call. Alternatives with no catalog match are skipped without a fallback.
            If row.Alternatives IsNot Nothing Then
                For Each alternative As AlternativeFoodRow In row.Alternatives
                    Dim csAlternativeFoodItem As FoodItemAndUnit = Me._foodManager.GetCsFoodItemAndWeight(alternative.Name, alternative.Amount)
                    If csAlternativeFoodItem IsNot Nothing Then
                        Dim addAlternativeRowReq As New AddSheetRowRequest With {
                        .ClinicId = Me._clinicId,
                        .SheetId = Me._sheetId,
                        .FoodItemId = CInt(csAlternativeFoodItem.FoodItemId),
                        .ItemAmount = alternative.Amount,
                        .FoodUnitId = Nothing,
                        .AlternativeForRowId = newRowRes.Id
                    }
                        Me._clinicStudio.AddSheetRow(addAlternativeRowReq)
                    End If
                Next
            End If

            Return True
        End If

        Return False
    End Function

    Private Sub SendItemAsText(meal As FoodMeal, row As FoodRow)
        Dim addTextItemRowReq As New AddTextSheetRowRequest
        addTextItemRowReq.ClinicId = Me._clinicId
        addTextItemRowReq.SheetId = Me._sheetId
        addTextItemRowReq.MealKey = GetMealKey(meal.MealIndex)
        ' The text is built from the amount, the unit (or the gram word when the unit is Nothing),
        ' the name with "&" replaced by "8", the rounded calories and a fixed marker. Math.Round
        ' rounds halves to even, so 120.5 shows as 120.
        addTextItemRowReq.Text = row.Amount & " " & If(row.Unit, "גרם") & " - " & row.Name.Replace("&", "8") & " (" & Math.Round(CDbl(row.MoreValues(0))) & " קק""ל) **חסר**"
        Dim newTextItemRowRes As SheetRowResponse = Me._clinicStudio.AddTextSheetRow(addTextItemRowReq)
    End Sub

    Private Function GetMealKey(mealIndex As Integer) As String
        ' Only meal positions 0 to 5 have keys. Any later meal is sent with a Nothing meal key.
        Select Case mealIndex
            Case 0
                Return "Breakfast"
            Case 1
                Return "Brunch"
            Case 2
                Return "Lunch"
            Case 3
                Return "Tea"
            Case 4
                Return "Supper"
            Case 5
                Return "Dinner"
        End Select

        Return Nothing
    End Function
#End Region

End Class
