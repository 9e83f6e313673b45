Imports Newtonsoft.Json

''' <summary>
''' Carries only the clinic id and serializes as a single "clinic_id" field.
''' </summary>
Public Class ClinicRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
End Class

''' <summary>
''' JSON names are snake_case. MealOption is 1 and SheetRowId null unless set.
''' </summary>
Public Class AddTextSheetRowRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
    <JsonProperty("sheet_id")>
    Public Property SheetId As Integer
    <JsonProperty("meal_key")>
    Public Property MealKey As String
    <JsonProperty("meal_option")>
    Public Property MealOption As Integer = 1
    <JsonProperty("text")>
    Public Property Text As String
    <JsonProperty("sheet_row_id")>
    Public Property SheetRowId As Long? = Nothing
End Class

''' <summary>
''' Units and nutrients are sent as lists of name/value objects rather than a dictionary, so each
''' entry is serialized as its own JSON object.
''' </summary>
Public Class CreateFoodItemRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
    <JsonProperty("food_item_name")>
    Public Property FoodItemName As String
    <JsonProperty("units")>
    Public Property Units As List(Of KeyToValueObj)
    <JsonProperty("nutrients")>
    Public Property Nutrients As List(Of KeyToValueObj)

    ''' <summary>
    ''' Nested, so code outside this class refers to it as CreateFoodItemRequest.KeyToValueObj.
    ''' </summary>
    Public Class KeyToValueObj
        ''' <summary>
        ''' Order makes KeyName come before KeyValue in the output.
        ''' </summary>
        <JsonProperty("KeyName", Order:=1)>
        Public Property KeyName As String
        ''' <summary>
        ''' Nullable, so a pair can carry a name with no value; Newtonsoft's default settings write
        ''' such a value as null.
        ''' </summary>
        <JsonProperty("KeyValue", Order:=2)>
        Public Property KeyValue As Decimal?
    End Class
End Class
