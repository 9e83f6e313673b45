' Shows a questionnaire in a grid where each question sits on an even row and its answer on the
' odd row after it. Load takes questions from DefaultQuestionnaire.txt in the startup folder when
' no measurement was passed to the constructor, and otherwise takes questions and answers from
' that measurement's FoodMenu text. Saving answers joins every row with the literal text
' "\NEWLINE" into a new or existing clsMeasurement. Saving the questionnaire writes only the even
' rows back to the default file, one per line.
Imports System.IO

Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct
Imports Dordania.Global.Types

Public Class frmQuestionnaire
    Private CurrentUser As clsUser
    ''' <summary>
    ''' Set by the constructor. It decides whether Load reads the default file or this record's
    ''' saved text, and whether saving answers inserts a record or updates one.
    ''' </summary>
    Private SelectedMeasurement As clsMeasurement

    Private Sub frmQuestionnaire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CopyStyle(Me)

        If SelectedMeasurement Is Nothing Then
            If Not File.Exists(Application.StartupPath & "\DefaultQuestionnaire.txt") Then
                Exit Sub
            End If

            Dim q As String = File.ReadAllText(Application.StartupPath & "\DefaultQuestionnaire.txt")

            ' Each line becomes one question. An empty file still gives one empty question, and a
            ' trailing line break adds one more.
            Dim loQuestions As String() = Split(q, vbNewLine)

            For Each s As String In loQuestions
                ' Adds a question row and an empty answer row. The row two from the end is the
                ' question slot of the new pair.
                gridQA.Rows.Add(2)
                gridQA.Rows(gridQA.Rows.Count - 2).Cells(0).Value = s
            Next
        Else
            ' The stored text alternates question and answer, so row i gets piece i and the
            ' pairing comes back as it was saved.
            Dim loQuestions As String() = Split(SelectedMeasurement.FoodMenu, "\NEWLINE")

            gridQA.Rows.Add(loQuestions.Length)
            For i As Integer = 0 To loQuestions.Length - 1
                gridQA.Rows(i).Cells(0).Value = loQuestions(i)
            Next i

            dtpQADate.Value = SelectedMeasurement.AddDate
            txtTitle.Text = SelectedMeasurement.Recommendation
        End If
    End Sub

    Private Sub gridQA_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles gridQA.CellBeginEdit
        ' Even rows hold questions, so only answer rows can be typed in. Questions change only
        ' through the edit button.
        If e.RowIndex Mod 2 = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridQA_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridQA.CellEndEdit
        gridQA.AutoResizeRows()
    End Sub

    Public Sub New(ByVal CurrentUser As clsUser, Optional ByVal SelectedMeasurement As clsMeasurement = Nothing)
        InitializeComponent()
        Me.CurrentUser = CurrentUser
        Me.SelectedMeasurement = SelectedMeasurement
    End Sub

    Private Sub btnNewQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewQuestion.Click
        Dim NewItem As String = InputBox("הוספת שאלה חדשה:")

        If NewItem = "" Then
            Exit Sub
        End If

        gridQA.Rows.Add(2)
        gridQA.Rows(gridQA.Rows.Count - 2).Cells(0).Value = NewItem
    End Sub

    Private Sub btnEditQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditQuestion.Click
        If gridQA.Rows.Count = 0 Then
            MsgBox("לא קיימות שאלות!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Rounds the current row down to the question row of its pair. For example, row 5 gives
        ' Floor(2.5) * 2 = 4, and row 4 stays 4.
        Dim ChosenQuestion As Integer = Math.Floor(gridQA.CurrentRow.Index / 2) * 2
        Dim ExistingQuestion As String = gridQA.Rows(ChosenQuestion).Cells(0).Value
        Dim EditedQuestion As String = InputBox("עריכת שאלה:", DefaultResponse:=ExistingQuestion)

        If EditedQuestion = "" Then
            Exit Sub
        End If

        gridQA.Rows(ChosenQuestion).Cells(0).Value = EditedQuestion
    End Sub

    Private Sub btnDeleteQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteQuestion.Click
        If gridQA.Rows.Count = 0 Then
            MsgBox("לא קיימות שאלות!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim ChosenQuestion As Integer = Math.Floor(gridQA.CurrentRow.Index / 2) * 2

        If MsgBox("האם למחוק את השאלה המסומנת?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Once the question row is removed, its answer shifts up to the same index, so the second
        ' RemoveAt deletes the answer.
        gridQA.Rows.RemoveAt(ChosenQuestion)
        gridQA.Rows.RemoveAt(ChosenQuestion)
    End Sub

    Private Sub btnSaveAnswers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAnswers.Click
        Dim monAnswers As New List(Of String)

        ' Takes every row, questions and answers alike, so the stored text keeps the even/odd
        ' pairing that Load relies on.
        For Each gridRow As DataGridViewRow In gridQA.Rows
            monAnswers.Add(gridRow.Cells(0).Value)
        Next

        Dim menText As String = Join(monAnswers.ToArray(), "\NEWLINE")

        If SelectedMeasurement Is Nothing Then
            ' A new record gets the user's ID and the current time. The date picker is read only
            ' when updating an existing record.
            SelectedMeasurement = New clsMeasurement(DBConnectUser, DBConnectStat)
            With SelectedMeasurement
                .UserID = CurrentUser.UserID
                .AddDate = Now
                .Insert()

                .FoodMenu = menText
                .Hidden = "Questionnaire"
                .Recommendation = ""
                .Recommendation = txtTitle.Text
            End With

            ' Adds the new record to the user's list and keeps it in SelectedMeasurement, so a
            ' later click takes the Update branch.
            CurrentUser.GetMeasurements.Add(SelectedMeasurement)
        Else
            SelectedMeasurement.AddDate = dtpQADate.Value
            SelectedMeasurement.Recommendation = txtTitle.Text
            SelectedMeasurement.FoodMenu = menText
            SelectedMeasurement.Update()
        End If

        MsgBox("התשובות נשמרו לתיק לקוח בהצלחה!", MsgBoxStyle.Information)
    End Sub

    Private Sub gridQA_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridQA.CellContentClick

    End Sub

    Private Sub gridQA_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridQA.CellValueChanged
        gridQA.AutoResizeRows()
    End Sub

    Private Sub btnSaveQuestionnaire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveQuestionnaire.Click
        Dim monQuestionnaire As New List(Of String)

        ' Step 2 takes only question rows, so answers never reach the default file. Joining with
        ' vbNewLine matches the Split in Load.
        For i As Integer = 0 To gridQA.Rows.Count - 1 Step 2
            monQuestionnaire.Add(gridQA.Rows(i).Cells(0).Value)
        Next

        File.WriteAllText(Application.StartupPath & "\DefaultQuestionnaire.txt", Join(monQuestionnaire.ToArray(), vbNewLine))
        MsgBox("השאלות נשמרו אל שאלון ברירת המחדל", vbInformation)
    End Sub
End Class
