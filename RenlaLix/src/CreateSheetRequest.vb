''' <summary>
''' Request body for creating a titled sheet under a visit, with the IsPlan flag sent as the JSON
''' boolean is_plan.
''' </summary>
Public Class CreateSheetRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("visit_id")>
    Public Property VisitId As Integer

    <Newtonsoft.Json.JsonProperty("is_plan")>
    Public Property IsPlan As Boolean

    <Newtonsoft.Json.JsonProperty("title")>
    Public Property Title As String
End Class
