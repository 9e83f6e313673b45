''' <summary>
''' One sheet row as returned. The id is a Long, and the food item and unit ids are nullable, so a
''' row may carry neither.
''' </summary>
Public Class SheetRowResponse
    <Newtonsoft.Json.JsonProperty("id")>
    Public Property Id As Long

    <Newtonsoft.Json.JsonProperty("food_item_id")>
    Public Property FoodItemId As Integer?

    <Newtonsoft.Json.JsonProperty("food_item_name")>
    Public Property FoodItemName As String

    <Newtonsoft.Json.JsonProperty("food_unit_id")>
    Public Property FoodUnitId As Integer?

    <Newtonsoft.Json.JsonProperty("food_unit_name")>
    Public Property FoodUnitName As String
End Class
