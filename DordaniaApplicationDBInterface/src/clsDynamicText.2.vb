' Gives the dynamic-text record enum-typed access to its two status keys. Lookups and property
' values are converted between these enums and the Integer values the base class stores. No other
' behaviour is added.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsDynamicText
    Inherits clsDynamicTextDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub
    ''' <summary>
    ''' Both enums are passed to the base lookup as their Integer values.
    ''' </summary>
    Public Shadows Function LoadByBodyFatStatusWeightStatus(ByVal valBodyFatStatus As enmDynamicTextBodyFat, ByVal valWeightStatus As enmDynamicTextWeight) As Boolean
        Return MyBase.LoadByBodyFatStatusWeightStatus(CInt(valBodyFatStatus), CInt(valWeightStatus))
    End Function
    Public Shadows Property BodyFatStatus() As enmDynamicTextBodyFat
        Get
            ' CType does not check the stored value, so an integer with no matching enum member
            ' comes back as an unnamed enum value.
            Return CType(MyBase.BodyFatStatus, enmDynamicTextBodyFat)
        End Get
        Set(ByVal Value As enmDynamicTextBodyFat)
            MyBase.BodyFatStatus = Value
        End Set
    End Property
    Public Shadows Property WeightStatus() As enmDynamicTextWeight
        Get
            Return CType(MyBase.WeightStatus, enmDynamicTextWeight)
        End Get
        Set(ByVal Value As enmDynamicTextWeight)
            MyBase.WeightStatus = Value
        End Set
    End Property
End Class
