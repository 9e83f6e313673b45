' Holds food types in a list and also in a Hashtable keyed by FoodTypeID. This allows a direct
' lookup by ID or by a food-type-amount's ID. Add and Clear update both stores so they stay in
' step.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsFoodType
    Inherits clsFoodTypeDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

End Class
Public Class clsFoodTypeCOL
    Inherits clsFoodTypeDBCOL
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
        ' ValueObject must exist before any Add, because Add writes into it first.
        ValueObject = New Hashtable
    End Sub
    Public Shadows Sub Clear()
        ValueObject.Clear()
        ' Both stores are cleared together so the ID lookup never returns a type that is no longer
        ' in the list.
        MyBase.Clear()
    End Sub
    Public Overrides Sub Add(ByRef NewClass As clsFoodTypeDB)
        ' Hashtable.Add throws on a duplicate FoodTypeID. This happens before MyBase.Add, so the
        ' list is left unchanged in that case.
        ValueObject.Add(NewClass.FoodTypeID, NewClass)
        MyBase.Add(NewClass)
    End Sub
    Default Public ReadOnly Property ItemByFoodTypeID(ByVal FoodTypeAmount As clsFoodTypeAmount) As clsFoodType
        Get
            ' A FoodTypeID with no entry in the Hashtable yields Nothing rather than an error.
            Return ValueObject(FoodTypeAmount.FoodTypeID)
        End Get
    End Property
    Default Public ReadOnly Property ItemByFoodTypeID(ByVal FoodTypeID As Long) As clsFoodType
        Get
            Return ValueObject(FoodTypeID)
        End Get
    End Property
    Public Overloads Property Item(ByVal Index As Integer) As clsFoodType
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As clsFoodType)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public Overrides Function GetNewObject() As Direct.clsFoodTypeDB
        Return New clsFoodType(DBConnect)
    End Function

End Class
