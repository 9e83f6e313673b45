Imports System.Data.OleDb

Public Class frmFoodAlternative
    ''' <summary>
    ''' Calories, carbohydrates, protein and fat of one unit of the line (its values 0, 10, 11
    ''' and 5), set by the caller.
    ''' </summary>
    Public ValCal As Object
    Public ValPah As Object
    Public ValHel As Object
    Public ValShu As Object
    ''' <summary>
    ''' The line's name, "(unit) name", then "^^^" before each alternative and "###" before the
    ''' comment. On OK it holds the edited name.
    ''' </summary>
    Public SelectedItem As String = ""

    Private Const MaxCandidates As Integer = 50

    Private Sub frmFoodAlternative_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblItem.Text = MealNameFormat(SelectedItem)
        lblValues.Text = "קלוריות: " & Val(ValCal) & "   פחמימות: " & Val(ValPah) & "   חלבון: " & Val(ValHel) & "   שומן: " & Val(ValShu)
        txtComment.Text = MealCommentFormat(SelectedItem)
        ' The alternatives are the pieces between "^^^" marks, before any comment.
        Dim Rest As String = SelectedItem
        If InStr(Rest, "###") Then Rest = Mid(Rest, 1, InStr(Rest, "###") - 1)
        Dim Alternatives() As String = Split(Rest, "^^^")
        For i As Integer = 1 To UBound(Alternatives)
            lstAlternatives.Items.Add(Alternatives(i))
        Next
        FillCandidates()
    End Sub

    ''' <summary>
    ''' Lists the foods in the amount that gives the same calories as the line, those closest in
    ''' carbohydrates, protein and fat (grams) first.
    ''' </summary>
    Private Sub FillCandidates()
        If Val(ValCal) <= 0 Then Exit Sub

        Dim cn As New OleDbConnection(GetConnString(DataBaseFileNameFood))
        Dim cmd As New OleDbCommand("SELECT * FROM FoodList", cn)
        Dim dr As OleDbDataReader
        Dim Found As New List(Of KeyValuePair(Of Double, String))

        cn.Open()
        dr = cmd.ExecuteReader()
        While dr.Read()
            Dim Cal As Double = If(IsDBNull(dr("אנרגיה")), 0, dr("אנרגיה"))
            If Cal > 0 Then
                ' The columns are per 100 grams.
                Dim Grams As Double = Val(ValCal) / Cal * 100
                Dim Distance As Double = Math.Abs(PerGrams(dr("פחמימות"), Grams) - Val(ValPah)) _
                    + Math.Abs(PerGrams(dr("חלבון"), Grams) - Val(ValHel)) _
                    + Math.Abs(PerGrams(dr("שומן כולל"), Grams) - Val(ValShu))
                Found.Add(New KeyValuePair(Of Double, String)(Distance, " " & dr("FoodName") & " " & CInt(Grams)))
            End If
        End While
        dr.Close()
        cn.Close()

        For Each Candidate In Found.OrderBy(Function(c) c.Key).Take(MaxCandidates)
            lstCandidates.Items.Add(Candidate.Value)
        Next
    End Sub

    Private Function PerGrams(ByVal Per100 As Object, ByVal Grams As Double) As Double
        If IsDBNull(Per100) Then Return 0
        Return Per100 * Grams / 100
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, lstCandidates.DoubleClick
        If lstCandidates.SelectedIndex = -1 Then Exit Sub
        lstAlternatives.Items.Add(lstCandidates.SelectedItem)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If lstAlternatives.SelectedIndex = -1 Then Exit Sub
        lstAlternatives.Items.RemoveAt(lstAlternatives.SelectedIndex)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Name As String = MealNameFormat(SelectedItem)

        For Each Alternative As String In lstAlternatives.Items
            Name &= "^^^" & Alternative
        Next
        ' The marks that separate values, lines, meals and days in a menu are left out of the comment.
        Dim Comment As String = Trim(txtComment.Text)
        For Each Mark As String In {"<", "$", "|", "#", "^"}
            Comment = Comment.Replace(Mark, "")
        Next
        If Comment <> "" Then Name &= "###" & Comment
        SelectedItem = Name
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
