Imports Newtonsoft.Json

''' <summary>
''' Client of the Clinic-Studio service: each call is a POST of the request as JSON to
''' "{base address}{method name}", with the user's key in the Authorization header, and the JSON
''' reply is read into the response class. The base address is the environment variable
''' RENLALIX_CLINICSTUDIO_URL, or a placeholder address when it is not set. A failed call throws
''' (WebException), which the callers catch and show.
''' </summary>
Public Class ClinicStudioClient

    ''' <summary>
    ''' Read only once, in the constructor, so a change to the variable affects only clients created
    ''' afterwards.
    ''' </summary>
    Private Const BaseAddressVariable As String = "RENLALIX_CLINICSTUDIO_URL"
    Private Const BaseAddressDefault As String = "https://clinicstudio.example/api/"

    ''' <summary>
    ''' Sent as the whole Authorization header value, with no scheme prefix added.
    ''' </summary>
    Private ReadOnly _authorizationKey As String
    Private ReadOnly _baseAddress As String

    Public Sub New(authorizationKey As String)
        _authorizationKey = authorizationKey
        _baseAddress = Environment.GetEnvironmentVariable(BaseAddressVariable)
        ' An unset or empty variable falls back to the default address.
        If String.IsNullOrEmpty(_baseAddress) Then _baseAddress = BaseAddressDefault
        If Not _baseAddress.EndsWith("/") Then _baseAddress &= "/"
    End Sub

    ''' <summary>
    ''' Posts the request (Nothing sends "{}") and gives the reply text.
    ''' </summary>
    Private Function Send(method As String, request As Object) As String
        ' Each call makes a new WebClient and disposes it when the call returns or throws, so no
        ' headers carry over between calls.
        Using client As New Net.WebClient()
            ' This encoding is used both to encode the JSON body and to decode the reply text.
            client.Encoding = Text.Encoding.UTF8
            client.Headers(Net.HttpRequestHeader.Authorization) = _authorizationKey
            client.Headers(Net.HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            ' A Nothing request serializes an empty object, so the body is "{}" rather than
            ' "null". A non-success status makes UploadString throw WebException before any
            ' parsing happens.
            Return client.UploadString(_baseAddress & method, "POST", JsonConvert.SerializeObject(If(request, New Object())))
        End Using
    End Function

    Private Function Post(Of TResponse)(method As String, request As Object) As TResponse
        ' The reply text must be JSON shaped like TResponse. Malformed or mismatched JSON makes
        ' JsonConvert throw, not the web call.
        Return JsonConvert.DeserializeObject(Of TResponse)(Send(method, request))
    End Function

    Public Function GetMyClinics() As MyClinicsResponse
        Return Post(Of MyClinicsResponse)("GetMyClinics", Nothing)
    End Function

    Public Function GetPatients(clinicId As Integer) As PatientsResponse
        ' This method builds its ClinicRequest from a plain id, while GetClinicFoodItems takes one
        ' ready-made from the caller.
        Return Post(Of PatientsResponse)("GetPatients", New ClinicRequest() With {.ClinicId = clinicId})
    End Function

    Public Function CreatePatient(request As CreatePatientRequest) As PatientDetailsResponse
        Return Post(Of PatientDetailsResponse)("CreatePatient", request)
    End Function

    Public Function EditPatientContactDetails(request As EditPatientContactDetailsRequest) As PatientDetailsResponse
        Return Post(Of PatientDetailsResponse)("EditPatientContactDetails", request)
    End Function

    Public Sub AddOrEditExternalMeasurement(request As AddOrEditExternalMeasurementRequest)
        ' Methods declared as Sub call Send directly and discard the reply text, so only a thrown
        ' exception signals failure.
        Send("AddOrEditExternalMeasurement", request)
    End Sub

    Public Function CreateVisit(request As CreateVisitRequest) As CreateVisitResponse
        Return Post(Of CreateVisitResponse)("CreateVisit", request)
    End Function

    Public Sub EditVisitDetails(request As EditVisitDetailsRequest)
        Send("EditVisitDetails", request)
    End Sub

    Public Sub EditTextField(request As EditTextFieldRequest)
        Send("EditTextField", request)
    End Sub

    Public Sub EditFigureValue(request As EditFigureValueRequest)
        Send("EditFigureValue", request)
    End Sub

    Public Sub EditFigureSource(request As EditFigureSourceRequest)
        Send("EditFigureSource", request)
    End Sub

    Public Function GetFoodItems() As List(Of FoodItemResponse)
        ' Sends "{}" and expects a bare JSON array rather than an object that wraps the list.
        Return Post(Of List(Of FoodItemResponse))("GetFoodItems", Nothing)
    End Function

    Public Function GetClinicFoodItems(request As ClinicRequest) As List(Of FoodItemResponse)
        Return Post(Of List(Of FoodItemResponse))("GetClinicFoodItems", request)
    End Function

    Public Sub CreateFoodItem(request As CreateFoodItemRequest)
        Send("CreateFoodItem", request)
    End Sub

    Public Function CreateSheet(request As CreateSheetRequest) As SheetResponse
        Return Post(Of SheetResponse)("CreateSheet", request)
    End Function

    Public Sub UpdateVisitSheetsFigures(request As UpdateVisitSheetsFiguresRequest)
        ' As with the other Subs, any reply body is ignored, and the call succeeds silently unless
        ' it throws.
        Send("UpdateVisitSheetsFigures", request)
    End Sub

    Public Function AddSheetRow(request As AddSheetRowRequest) As SheetRowResponse
        Return Post(Of SheetRowResponse)("AddSheetRow", request)
    End Function

    Public Function AddTextSheetRow(request As AddTextSheetRowRequest) As SheetRowResponse
        ' Shares SheetRowResponse with AddSheetRow; only the method name and the request type
        ' differ.
        Return Post(Of SheetRowResponse)("AddTextSheetRow", request)
    End Function

End Class
