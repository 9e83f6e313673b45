''' <summary>
''' Typed list of OleDbParameter objects for clsDBConnect's multi-parameter methods, which copy the
''' entries into each command by index, in the order they were added; the four-argument Add builds
''' each entry through clsDBConnect.GetOLEDBParam.
''' </summary>
Public Class clsOLEDBParamCOL
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As OleDb.OleDbParameter
        Get
            Return CType(Me.List.Item(index), OleDb.OleDbParameter)
        End Get
        Set(ByVal Value As OleDb.OleDbParameter)
            List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal valOLEDBParam As OleDb.OleDbParameter) As Integer
        Return List.Add(valOLEDBParam)
    End Function

    Public Sub Add(ByVal valParameterName As String, ByVal valOLEDBType As OleDb.OleDbType, ByVal valValue As Object, ByVal valDirection As ParameterDirection)
        Dim tmpOLEDBParam As OleDb.OleDbParameter
        tmpOLEDBParam = clsDBConnect.GetOLEDBParam(valParameterName, valOLEDBType, valValue, valDirection)
        Me.Add(tmpOLEDBParam)
    End Sub
End Class
