' Loads the reserve body-fat row for one gender whose height band contains a given height. A
' default property then selects one of the row's age-bracket columns. The row must be loaded
' before that property is read.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsBodyFatReserve
    Inherits clsBodyFatReserveDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    Public Function LoadByGenderHeight(ByVal valGender As enmGender, ByVal Height As Integer) As Boolean
        Dim PrmCol As New clsOLEDBParamCOL()
        Dim SQL As String
        SQL = "Select * From tblBodyFatReserve Where StartHeight <= @Height And EndHeight >= @Height And Gender = @Gender"
        PrmCol.Add("@Height", OleDbType.Integer, Height, ParameterDirection.Input)
        PrmCol.Add("@Gender", OleDbType.Integer, CInt(valGender), ParameterDirection.Input)
        Return LoadBySQLQuery(SQL, PrmCol)
    End Function

    ''' <summary>
    ''' Every Integer age falls into exactly one case. Age 45 reads Age41_50, age 30 reads Age0_30,
    ''' and zero or negative ages also fall into the first case.
    ''' </summary>
    Default Public ReadOnly Property BodyFat(ByVal Age As Integer) As Double
        Get
            Select Case Age
                Case Is <= 30
                    Return Me.Age0_30
                Case 31 To 40
                    Return Me.Age31_40
                Case 41 To 50
                    Return Me.Age41_50
                Case 51 To 60
                    Return Me.Age51_60
                Case Is >= 61
                    Return Me.Age61_Over
            End Select
        End Get
    End Property
End Class
