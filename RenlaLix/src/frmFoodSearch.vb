Imports System.Data.OleDb
Imports System.Globalization

Public Class frmFoodSearch
    ''' <summary>
    ''' The text the search starts with (frmFoodBuild passes the letter typed).
    ''' </summary>
    Public StartItem As String = ""
    ''' <summary>
    ''' "" when nothing was chosen; otherwise the food line "Name&lt;Amount&lt;GroupName&lt;v0,...,v25,"
    ''' that MealBox.NewFromText reads, with the values for one unit.
    ''' </summary>
    Public GetItem As String = ""

    ''' <summary>
    ''' The FoodList columns behind the food line's values 0 to 25, by index. The program reads 0
    ''' as calories, 5 as fat, 10 as carbohydrates and 11 as protein (grams); captions for 1 to 25
    ''' are the lines of FoodForm\FoodValues.txt, in this order. Index 25 has no column and stays 0.
    ''' </summary>
    Private Shared ReadOnly ValueColumns() As String = {"אנרגיה", "סידן", "ברזל", "נתרן", "כולסטרול",
        "שומן כולל", "שומן רווי", "כהל", "לחות", "סיבים תזונתיים", "פחמימות", "חלבון",
        "ויטמין A )", "ויטמין 6B", "ויטמין 21B", "ויטמין C", "ויטמין E", "אבץ", "קרוטן", "תיאמין",
        "ריבופלאוין", "מגנזיום", "ניאצין", "נחושת", "אשלגן", ""}

    Private FoundID As New List(Of Integer)
    Private FoundCode As New List(Of Double)

    Private Sub frmFoodSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSearch.Text = StartItem
        txtSearch.SelectionStart = txtSearch.Text.Length
        ' Setting the same text raises no TextChanged, so the first list is filled here.
        If StartItem = "" Then FillList("")
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        FillList(txtSearch.Text)
    End Sub

    ''' <summary>
    ''' Lists the foods whose name contains the text.
    ''' </summary>
    Private Sub FillList(ByVal Text As String)
        Dim cn As New OleDbConnection(GetConnString(DataBaseFileNameFood))
        Dim cmd As New OleDbCommand("SELECT ID, foodcode, FoodName FROM FoodList WHERE FoodName LIKE ? ORDER BY FoodName", cn)
        Dim dr As OleDbDataReader

        cmd.Parameters.AddWithValue("@FoodName", "%" & Text & "%")
        lstFoods.BeginUpdate()
        lstFoods.Items.Clear()
        FoundID.Clear()
        FoundCode.Clear()
        cn.Open()
        dr = cmd.ExecuteReader()
        While dr.Read()
            FoundID.Add(dr("ID"))
            FoundCode.Add(dr("foodcode"))
            lstFoods.Items.Add(dr("FoodName"))
        End While
        dr.Close()
        cn.Close()
        lstFoods.EndUpdate()
        If lstFoods.Items.Count > 0 Then lstFoods.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Asks the unit (mdlGlobal.UnitBox) and builds GetItem from the food's row; a cancelled unit
    ''' keeps the search open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstFoods.SelectedIndex = -1 Then Exit Sub

        Dim Unit As FoodUnitType = UnitBox(FoundCode(lstFoods.SelectedIndex), FoundID(lstFoods.SelectedIndex))
        If Unit.UnitWt = 0 Then Exit Sub

        Dim cn As New OleDbConnection(GetConnString(DataBaseFileNameFood))
        Dim cmd As New OleDbCommand("SELECT * FROM FoodList WHERE ID=?", cn)
        Dim dr As OleDbDataReader
        Dim Item As String

        cmd.Parameters.AddWithValue("@ID", FoundID(lstFoods.SelectedIndex))
        cn.Open()
        dr = cmd.ExecuteReader()
        dr.Read()
        Item = "(" & Unit.UnitName & ") " & dr("FoodName") & "<1<<"
        For Each Column As String In ValueColumns
            Dim Value As Double = 0
            If Column <> "" AndAlso Not IsDBNull(dr(Column)) Then Value = dr(Column) * Unit.UnitWt
            ' Invariant digits, because the values are joined with commas and read back with Val.
            Item &= Math.Round(Value, 3).ToString(CultureInfo.InvariantCulture) & ","
        Next
        dr.Close()
        cn.Close()

        GetItem = Item
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstFoods_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstFoods.DoubleClick
        btnOK_Click(sender, e)
    End Sub
End Class
