''' <summary>
''' Request body selecting a visit at a clinic plus an is_plan flag, with the same JSON names as
''' CreateSheetRequest.
''' </summary>
Public Class UpdateVisitSheetsFiguresRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Property ClinicId As Integer
    <Newtonsoft.Json.JsonProperty("visit_id")>
    Property VisitId As Integer
    <Newtonsoft.Json.JsonProperty("is_plan")>
    Property IsPlan As Boolean
End Class
