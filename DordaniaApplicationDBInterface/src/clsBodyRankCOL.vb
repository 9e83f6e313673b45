' Loads the body rank rows for a gender and age, then finds the first loaded row whose inclusive
' start to end band for one measurement holds a given value. GetNewObject makes the base
' collection build clsBodyRank items, which the Get methods need when they iterate as clsBodyRank,
' and Item returns those items typed. The lookups search only the rows that LoadByGenderAge loaded
' last.
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class clsBodyRankCOL
  Inherits clsBodyRankDBCOL

  Public Function GetByFat(ByVal Fat As Double) As clsBodyRank
    Dim BR As clsBodyRank


    ' Rows are checked in collection order, so where bands overlap the earliest row wins. Nothing
    ' is returned when no band holds the value, for example a Fat below every FatStart.
    For Each BR In Me
      If BR.FatStart <= Fat And BR.FatEnd >= Fat Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetByAerobicPulse(ByVal AerobicPulse As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.AerobicPulseStart <= AerobicPulse And BR.AerobicPulseEnd >= AerobicPulse Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetByElasticityRange(ByVal ElasticityRange As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.ElasticityRangeStart <= ElasticityRange And BR.ElasticityRangeEnd >= ElasticityRange Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetByPushups(ByVal Pushups As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.PushupsStrat <= Pushups And BR.PushupsEnd >= Pushups Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetByHandGrip(ByVal HandGrip As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.HandGripStart <= HandGrip And BR.HandGripEnd >= HandGrip Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetBySitUps(ByVal SitUps As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.SitUpsStart <= SitUps And BR.SitUpsEnd >= SitUps Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Function GetByLungCapacity(ByVal LungCapacity As Double) As clsBodyRank
    Dim BR As clsBodyRank


    For Each BR In Me
      If BR.LungCapacityStart <= LungCapacity And BR.LungCapacityEnd >= LungCapacity Then
        Return BR
      End If
    Next

    Return Nothing
  End Function

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  ''' <summary>
  ''' Returns the base loader's Integer result; a row matches the gender and an age inside its
  ''' inclusive AgeStart to AgeEnd range.
  ''' </summary>
  Public Function LoadByGenderAge(ByVal valGender As enmGender, ByVal valAge As Integer) As Integer
    Dim PC As New clsOLEDBParamCOL
    Dim strSQL As String

    strSQL = "Select * From tblBodyRank Where  Gender = @Gender And AgeStart <= @Age And AgeEnd >= @Age"

    PC.Add("@Gender", OleDb.OleDbType.Integer, CInt(valGender), ParameterDirection.Input)
    PC.Add("@Age", OleDb.OleDbType.Integer, valAge, ParameterDirection.Input)

    Return LoadBySQLQuery(strSQL, PC)
  End Function

  ''' <summary>
  ''' Supplies the subclass, so loaded items can be cast to clsBodyRank by Item and by the Get
  ''' lookups.
  ''' </summary>
  Public Overloads Overrides Function GetNewObject() As Direct.clsBodyRankDB
    Return New clsBodyRank(DBConnect)
  End Function

  Default Public Overloads Property Item(ByVal Index As Integer) As clsBodyRank
    Get
      Return DirectCast(MyBase.Item(Index), clsBodyRank)
    End Get
    Set(ByVal Value As clsBodyRank)
      MyBase.Item(Index) = Value
    End Set
  End Property

End Class
