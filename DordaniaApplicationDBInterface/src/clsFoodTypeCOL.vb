' Keeps loaded food types both in the base list and in a Hashtable keyed by FoodTypeID, so a type
' can be found by its ID or through a clsFoodTypeAmount's FoodTypeID. Add and Clear update both
' stores together to keep them in step.
Imports Dordania.Application.DB.Direct

Public Class clsFoodTypeCOL
  Inherits clsFoodTypeDBCOL
  Private ValueObject As Hashtable

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
    ValueObject = New Hashtable
  End Sub

  Public Sub Clear()
    ValueObject.Clear()
    MyBase.Clear()
  End Sub

  Public Overrides Sub Add(ByRef NewClass As Direct.clsFoodTypeDB)
    ' Hashtable.Add throws ArgumentException on a duplicate key, so a second type with the same
    ' FoodTypeID fails here before the base list is touched.
    ValueObject.Add(NewClass.FoodTypeID, NewClass)
    MyBase.Add(NewClass)
  End Sub

  Default Public ReadOnly Property ItemByFoodTypeID(ByVal FoodTypeAmount As clsFoodTypeAmount) As clsFoodType
    Get
      Return DirectCast(ValueObject.Item(FoodTypeAmount.FoodTypeID), clsFoodType)
    End Get
  End Property

  Default Public ReadOnly Property ItemByFoodTypeID(ByVal FoodTypeID As Long) As clsFoodType
    Get
      Return DirectCast(ValueObject.Item(FoodTypeID), clsFoodType)
    End Get
  End Property

  Shadows Property Item(ByVal Index As Integer) As clsFoodType
    Get
      Return DirectCast(MyBase.Item(Index), clsFoodType)
    End Get
    Set(ByVal Value As clsFoodType)
      MyBase.Item(Index) = Value
    End Set
  End Property

  Public Overloads Overrides Function GetNewObject() As Direct.clsFoodTypeDB
    Return New clsFoodType(DBConnect)
  End Function

End Class
