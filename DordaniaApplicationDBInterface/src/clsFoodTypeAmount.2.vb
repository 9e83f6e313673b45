' Loads the food-type-amount rows that apply to a calorie level within one food group. It joins to
' the food-type table only to filter by that table's group.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsFoodTypeAmount
    Inherits clsFoodTypeAmountDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

End Class
Public Class clsFoodTypeAmountCOL
    Inherits clsFoodTypeAmountDBCOL
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Public Overloads Property Item(ByVal Index As Integer) As clsFoodTypeAmount
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As clsFoodTypeAmount)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public Overrides Function GetNewObject() As Direct.clsFoodTypeAmountDB
        Return New clsFoodTypeAmount(DBConnect)
    End Function
    ''' <summary>
    ''' Fills this collection and returns the Integer result of LoadBySQLQuery.
    ''' </summary>
    Public Overloads Function LoadByCaloriesGroupName(ByVal valCalories As Long, ByVal valGroupName As String) As Integer
        Dim SQL As String
        Dim PrmCol As New clsOLEDBParamCOL()
        SQL = ""
        ' Only FTA columns are selected, so each result row has the shape of a food-type-amount
        ' record even though the query joins another table.
        SQL &= "Select FTA.*" & vbNewLine
        SQL &= "From tblFoodTypeAmount As FTA" & vbNewLine
        SQL &= "Inner Join tblFoodType As FT On FT.FoodTypeID = FTA.FoodTypeID" & vbNewLine
        ' The calorie band is inclusive, so a value equal to LowBorder or HighBorder is included.
        SQL &= "Where FTA.LowBorder <= @Calories And FTA.HighBorder >= @Calories" & vbNewLine
        SQL &= "And FT.Group = @GroupName" & vbNewLine
        SQL &= "" & vbNewLine
        PrmCol.Add("@Calories", OleDbType.BigInt, valCalories, ParameterDirection.Input)
        PrmCol.Add("@GroupName", OleDbType.VarChar, valGroupName, ParameterDirection.Input)

        Return Me.LoadBySQLQuery(SQL, PrmCol)
    End Function
End Class
