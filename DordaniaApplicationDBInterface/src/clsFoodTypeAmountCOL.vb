' Loads the food type amount rows whose calorie band holds a value and whose food type belongs to
' a named group. GetNewObject and Item keep the items typed as clsFoodTypeAmount, and the load
' returns the base loader's Integer result.
Imports Dordania.Application.DB.Direct

Public Class clsFoodTypeAmountCOL
  Inherits clsFoodTypeAmountDBCOL

  Public Sub New(ByRef tmpDBConnect As clsDBConnect)
    MyBase.New(tmpDBConnect)
  End Sub

  Default Public Overloads Property Item(ByVal Index As Integer) As clsFoodTypeAmount
    Get
      Return DirectCast(MyBase.Item(Index), clsFoodTypeAmount)
    End Get
    Set(ByVal Value As clsFoodTypeAmount)
      MyBase.Item(Index) = Value
    End Set
  End Property

  Public Overloads Overrides Function GetNewObject() As Direct.clsFoodTypeAmountDB
    Return New clsFoodTypeAmount(DBConnect)
  End Function

  Public Function LoadByCaloriesGroupName(ByVal valCalories As Long, ByVal valGroupName As String) As Integer
    Dim PC As New clsOLEDBParamCOL
    Dim SqlStr As String

    SqlStr = ""
    SqlStr &= "Select FTA.*" & vbNewLine
    SqlStr &= "From tblFoodTypeAmount As FTA" & vbNewLine
    SqlStr &= "Inner Join tblFoodType As FT On FT.FoodTypeID = FTA.FoodTypeID" & vbNewLine
    ' The join keeps only food types in the group; a row matches when valCalories lies within its
    ' inclusive LowBorder to HighBorder band, so 1800 matches a 1500 to 2000 row.
    SqlStr &= "Where FTA.LowBorder <= @Calories And FTA.HighBorder >= @Calories" & vbNewLine
    SqlStr &= "And FT.Group = @GroupName" & vbNewLine
    SqlStr &= "" & vbNewLine

    PC.Add("@Calories", OleDb.OleDbType.BigInt, valCalories, ParameterDirection.Input)
    PC.Add("@GroupName", OleDb.OleDbType.VarChar, valGroupName, ParameterDirection.Input)

    Return LoadBySQLQuery(SqlStr, PC)
  End Function
End Class
