''' <summary>
''' Sheet data read back. days_per_week is nullable, so a missing value becomes Nothing.
''' </summary>
Public Class SheetResponse
    <Newtonsoft.Json.JsonProperty("id")>
    Public Property Id As Integer

    <Newtonsoft.Json.JsonProperty("title")>
    Public Property Title As String

    <Newtonsoft.Json.JsonProperty("days_per_week")>
    Public Property DaysPerWeek As Integer?

End Class
