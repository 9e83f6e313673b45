''' <summary>
''' Request body that sets, for one figure field of a visit, which unit key it uses. Both keys are
''' plain strings.
''' </summary>
Public Class EditFigureUnitRequest

    <Newtonsoft.Json.JsonProperty("clinic_id")>
    Public Property ClinicId As Integer

    <Newtonsoft.Json.JsonProperty("visit_id")>
    Public Property VisitId As Integer

    <Newtonsoft.Json.JsonProperty("figure_field_key")>
    Public Property FigureFieldKey As String

    <Newtonsoft.Json.JsonProperty("unit_key")>
    Public Property UnitKey As String

End Class
