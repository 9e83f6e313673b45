Imports Newtonsoft.Json

' The Clinic-Studio requests and replies that ClinicStudioClient and its callers use besides the
' ones in their own files. JSON names are snake_case, as in the other request classes.

Public Class MyClinicsResponse
    ''' <summary>
    ''' The ComboBox data source of SendToClinicStudio (DisplayName shown, Id as value).
    ''' </summary>
    <JsonProperty("clinics")>
    Public Property Clinics As List(Of ClinicObj)

    Public Class ClinicObj
        <JsonProperty("id")>
        Public Property Id As Integer
        <JsonProperty("display_name")>
        Public Property DisplayName As String
    End Class
End Class

Public Class PatientDetailsObj
    <JsonProperty("id")>
    Public Property Id As Integer
    <JsonProperty("patient_number")>
    Public Property PatientNumber As String
End Class

Public Class PatientsResponse
    ''' <summary>
    ''' Nothing when the reply has no list.
    ''' </summary>
    <JsonProperty("patients")>
    Public Property Patients As List(Of PatientObj)

    Public Class PatientObj
        <JsonProperty("patient")>
        Public Property Patient As PatientDetailsObj
    End Class
End Class

Public Class PatientDetailsResponse
    <JsonProperty("patient_details")>
    Public Property PatientDetails As PatientDetailsObj
End Class

Public Class CreateVisitResponse
    <JsonProperty("visit_id")>
    Public Property VisitId As Integer
End Class

Public Class EditVisitDetailsRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
    <JsonProperty("visit_id")>
    Public Property VisitId As Integer
    <JsonProperty("visit_date")>
    Public Property VisitDate As Date
    ''' <summary>
    ''' Written as "hh:mm:ss".
    ''' </summary>
    <JsonProperty("visit_time")>
    Public Property VisitTime As TimeSpan
    <JsonProperty("visit_title")>
    Public Property VisitTitle As String
End Class

Public Class EditTextFieldRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
    <JsonProperty("visit_id")>
    Public Property VisitId As Integer
    <JsonProperty("text_field_key")>
    Public Property TextFieldKey As String
    <JsonProperty("text_field_value")>
    Public Property TextFieldValue As String
End Class

Public Class EditFigureValueRequest
    <JsonProperty("clinic_id")>
    Public Property ClinicId As Integer
    <JsonProperty("visit_id")>
    Public Property VisitId As Integer
    <JsonProperty("figure_field_key")>
    Public Property FigureFieldKey As String
    <JsonProperty("figure_field_value")>
    Public Property FigureFieldValue As Decimal
End Class

''' <summary>
''' A food of the firm's list (GetFoodItems, keyed by SourceItemCode) or of the clinic's own
''' (GetClinicFoodItems, keyed by Name).
''' </summary>
Public Class FoodItemResponse
    <JsonProperty("id")>
    Public Property Id As Integer
    <JsonProperty("name")>
    Public Property Name As String
    <JsonProperty("source_item_code")>
    Public Property SourceItemCode As String
    <JsonProperty("units")>
    Public Property Units As List(Of UnitObj)

    Public Class UnitObj
        <JsonProperty("id")>
        Public Property Id As Integer
        <JsonProperty("name")>
        Public Property Name As String
        ''' <summary>
        ''' Grams of one unit; Double so that "240.0" reads as well as "240".
        ''' </summary>
        <JsonProperty("weight")>
        Public Property Weight As Double
    End Class
End Class
