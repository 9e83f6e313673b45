''' <summary>
''' Request body naming a clinic and a patient. Properties without modifiers are Public in VB.
''' </summary>
Public Class CreateVisitRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("patient_id")>
    Property PatientId As Integer
End Class
