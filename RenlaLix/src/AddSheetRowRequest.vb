''' <summary>
''' Request body for adding a food item row to a sheet at a clinic. The unit and the row this one
''' stands in for are nullable.
''' </summary>
Public Class AddSheetRowRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("sheet_id")>
    Public Property SheetId As Integer

    <Newtonsoft.Json.JsonProperty("food_item_id")>
    Public Property FoodItemId As Integer

    <Newtonsoft.Json.JsonProperty("food_unit_id")>
    Public Property FoodUnitId As Integer?

    ''' <summary>
    ''' The initializer runs at construction, so a caller that never sets the amount still sends 1.
    ''' MealOption works the same way.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("item_amount")>
    Public Property ItemAmount As Integer = 1

    <Newtonsoft.Json.JsonProperty("meal_key")>
    Public Property MealKey As String

    <Newtonsoft.Json.JsonProperty("meal_option")>
    Public Property MealOption As Integer = 1

    ''' <summary>
    ''' This is a Long, like SheetRowResponse.Id. When it is left as Nothing, it is written as null
    ''' under default settings.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("alternative_for_row_id")>
    Public Property AlternativeForRowId As Long? = Nothing

    <Newtonsoft.Json.JsonProperty("comment")>
    Public Property Comment As String

End Class
