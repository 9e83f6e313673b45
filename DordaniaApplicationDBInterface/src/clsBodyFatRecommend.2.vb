' Loads the recommended body-fat row for an age and gender through the inherited LoadBySQLQuery.
' It also derives FE from that row's S1 and S2 values.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsBodyFatRecommend
    Inherits clsBodyFatRecommendDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Public Function LoadByAgeGender(ByVal Age As Integer, ByVal valGender As enmGender) As Boolean
        Dim SQL As String
        Dim PrmCol As New clsOLEDBParamCOL

        ' The age band is inclusive at both ends, so ages equal to AgeStart or AgeEnd match.
        SQL = "Select * From tblBodyFatRecommend Where @Age>=AgeStart And @Age<=AgeEnd And Gender = @Gender"
        PrmCol.Add("@Age", OleDbType.Integer, Age, ParameterDirection.Input)
        PrmCol.Add("@Gender", OleDbType.Integer, CInt(valGender), ParameterDirection.Input)
        Return LoadBySQLQuery(SQL, PrmCol)

    End Function
    Public ReadOnly Property FE() As Double
        Get
            ' FE is half the span between S1 and S2; for example, S1 = 12 and S2 = 20 gives 4. Its
            ' sign follows S2 - S1.
            Return (Me.S2 - Me.S1) / 2
        End Get
    End Property

End Class
