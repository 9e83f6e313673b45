''' <summary>
''' Request body that sets a patient's primary phone number and email address at a clinic. Both are
''' free strings, with no format check in this class.
''' </summary>
Public Class EditPatientContactDetailsRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("patient_id")>
    Public Property PatientId As Integer

    <Newtonsoft.Json.JsonProperty("primary_phone_number")>
    Public Property PrimaryPhoneNumber As String

    <Newtonsoft.Json.JsonProperty("email_address")>
    Public Property EmailAddress As String

End Class
