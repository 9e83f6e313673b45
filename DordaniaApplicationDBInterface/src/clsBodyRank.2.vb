' Wraps the body-rank table as typed objects and a collection. The collection is first filled with
' all rank rows for a gender whose age band holds a given age. The Get-by methods then scan those
' loaded rows for the first one whose measurement range contains a value. The Get-by methods only
' see what the last load put into the collection.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsBodyRank
    Inherits clsBodyRankDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

End Class
Public Class clsBodyRankCOL
    Inherits clsBodyRankDBCOL
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    ''' <summary>
    ''' Loads every matching rank row into this collection and returns the Integer result of
    ''' LoadBySQLQuery. Age bounds are inclusive.
    ''' </summary>
    Public Overloads Function LoadByGenderAge(ByVal valGender As enmGender, ByVal valAge As Integer) As Integer
        Dim PrmCol As New clsOLEDBParamCOL()
        Dim SQL As String
        SQL = "Select * From tblBodyRank Where  Gender = @Gender And AgeStart <= @Age And AgeEnd >= @Age"
        PrmCol.Add("@Gender", OleDbType.Integer, CInt(valGender), ParameterDirection.Input)
        PrmCol.Add("@Age", OleDbType.Integer, valAge, ParameterDirection.Input)
        Return LoadBySQLQuery(SQL, PrmCol)
    End Function
    ''' <summary>
    ''' Hides the base Item so callers get clsBodyRank without casting. Each element is converted to
    ''' clsBodyRank on read.
    ''' </summary>
    Public Shadows Property Item(ByVal Index As Integer) As clsBodyRank
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As clsBodyRank)
            MyBase.Item(Index) = Value
        End Set
    End Property
    ''' <summary>
    ''' Does a linear scan and returns the first row whose FatStart..FatEnd range contains Fat, with
    ''' both ends inclusive. When ranges overlap, collection order decides the result. It returns
    ''' Nothing when no row matches or the collection is empty. The other Get-by methods below
    ''' follow this same pattern for their own columns.
    ''' </summary>
    Public Function GetByFat(ByVal Fat As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.FatStart <= Fat And tmpBodyRank.FatEnd >= Fat Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetByAerobicPulse(ByVal AerobicPulse As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.AerobicPulseStart <= AerobicPulse And tmpBodyRank.AerobicPulseEnd >= AerobicPulse Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetByElasticityRange(ByVal ElasticityRange As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.ElasticityRangeStart <= ElasticityRange And tmpBodyRank.ElasticityRangeEnd >= ElasticityRange Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetByPushups(ByVal Pushups As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.PushupsStrat <= Pushups And tmpBodyRank.PushupsEnd >= Pushups Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetByHandGrip(ByVal HandGrip As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.HandGripStart <= HandGrip And tmpBodyRank.HandGripEnd >= HandGrip Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetBySitUps(ByVal SitUps As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.SitUpsStart <= SitUps And tmpBodyRank.SitUpsEnd >= SitUps Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    Public Function GetByLungCapacity(ByVal LungCapacity As Double) As clsBodyRank
        Dim tmpBodyRank As clsBodyRank
        For Each tmpBodyRank In Me
            If tmpBodyRank.LungCapacityStart <= LungCapacity And tmpBodyRank.LungCapacityEnd >= LungCapacity Then Return tmpBodyRank
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns a clsBodyRank bound to the same connection. The typed Item getter and the For Each
    ''' loops convert elements to clsBodyRank, so an element of any other type would fail that
    ''' conversion.
    ''' </summary>
    Public Overrides Function GetNewObject() As Direct.clsBodyRankDB
        Return New clsBodyRank(DBConnect)
    End Function
End Class
