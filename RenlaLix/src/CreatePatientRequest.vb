''' <summary>
''' Request body for creating a patient at a clinic, with the gender taken from a nested enum and an
''' optional birth date.
''' </summary>
Public Class CreatePatientRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("first_name")>
    Public Property FirstName As String

    <Newtonsoft.Json.JsonProperty("last_name")>
    Public Property LastName As String

    <Newtonsoft.Json.JsonProperty("gender_key")>
    Public Property GenderKey As EGender

    <Newtonsoft.Json.JsonProperty("date_of_birth")>
    Public Property DateOfBirth As Date?

    <Newtonsoft.Json.JsonProperty("patient_number")>
    Public Property PatientNumber As String

    ''' <summary>
    ''' By default these serialize as numbers, Male 0 and Female 1, so their order matters.
    ''' </summary>
    Public Enum EGender
        Male
        Female
    End Enum
End Class
