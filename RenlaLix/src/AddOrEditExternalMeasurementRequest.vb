''' <summary>
''' Request body for recording an external measurement of a patient at a clinic. Newtonsoft.Json
''' reads and writes it under the snake_case names in its attributes. The nested enum gives the
''' measurement kind, and the readings travel in figure_values as a list of nested key, value and
''' unit entries.
''' </summary>
Public Class AddOrEditExternalMeasurementRequest
    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("patient_id")>
    Public Property PatientId As Integer

    <Newtonsoft.Json.JsonProperty("measurement_id")>
    Public Property MeasurementId As Integer?

    <Newtonsoft.Json.JsonProperty("measurement_type_key")>
    Public Property MeasurementTypeKey As EMeasurementType

    <Newtonsoft.Json.JsonProperty("measurement_date")>
    Public Property MeasurementDate As DateTime

    <Newtonsoft.Json.JsonProperty("reference_number")>
    Public Property ReferenceNumber As String

    <Newtonsoft.Json.JsonProperty("method")>
    Public Property Method As String

    <Newtonsoft.Json.JsonProperty("place_name")>
    Public Property PlaceName As String

    <Newtonsoft.Json.JsonProperty("comments")>
    Public Property Comments As String

    <Newtonsoft.Json.JsonProperty("summary")>
    Public Property Summary As String

    <Newtonsoft.Json.JsonProperty("figure_values")>
    Public Property FigureValues As List(Of FigureKeyValueUnitObj)

    ''' <summary>
    ''' One reading in figure_values. Order makes the serializer write the key, then the value, then
    ''' the unit. Two of its JSON names differ from the property names.
    ''' </summary>
    Public Class FigureKeyValueUnitObj
        <Newtonsoft.Json.JsonProperty("FigureKey", Order:=1)>
        Public Property FigureKey As String

        <Newtonsoft.Json.JsonProperty("PropertyFigureValue", Order:=2)>
        Public Property FigureValue As Decimal

        <Newtonsoft.Json.JsonProperty("PropertyUnitKey", Order:=3)>
        Public Property UnitKey As String

    End Class

    ''' <summary>
    ''' Unless a string enum converter is configured, Newtonsoft writes these as numbers: BloodTest
    ''' 0, BodyComposition 1, MetabolicRate 2. Reordering the members changes the values sent.
    ''' </summary>
    Public Enum EMeasurementType
        BloodTest
        BodyComposition
        MetabolicRate
    End Enum
End Class
