' Lets a user build a seven-day activity diary. Each day is kept as one delimited string in
' txtDays, and the ListView1 rows are only a view that txt2Lists rebuilds from that string.
' Themes, activities and each activity's P factor come from tblActivity in a Jet database, and an
' entry's calories are P times duration times the current user's weight. Add and Change open an
' edit panel through SetEditMode. OK writes the entry back with AddLine or ChangeLine, and leaving
' edit mode re-renders the list and the day and week totals. Days can be copied to other days, and
' the whole week can be exported to a text file and imported again.
Imports System.Data.OleDb
Imports System.IO
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct

Partial Public Class frmActivitiesBuild
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' P factor of the activity being edited. LoadP sets it, it is reset to 0 when the theme or
    ''' activity changes, and btnChange_Click derives it back from a row's calories.
    ''' </summary>
    Dim PValue As Double
    ''' <summary>
    ''' True while the edit panel is open; a ListView1 selection change checks it to abandon the
    ''' edit.
    ''' </summary>
    Dim EditMode As Boolean = False
    ''' <summary>
    ''' Decides in btnOK_Click whether the entry is appended as a new record or overwrites the
    ''' selected one.
    ''' </summary>
    Dim NewAdded As Boolean = False
    Dim ActiveIndex As Integer
    ''' <summary>
    ''' Zero-based index into txtDays of the day shown; the day numbers in the copy prompt are one
    ''' higher.
    ''' </summary>
    Dim ActiveDay As Integer = 0

    Public CurrentUser As clsUser
    ''' <summary>
    ''' Lets a clicked sender be turned into a day index; MakeArrays fills slots 0 to 6 and slot 7
    ''' stays empty.
    ''' </summary>
    Dim rdbDaysArray(0 To 7) As RadioButton
    ''' <summary>
    ''' One string per day, with records separated by "|" and each one ended by it, and fields
    ''' separated by ";" in the order theme, activity, duration, calories, P. For example
    ''' "A;B;10;150.0;0.5|".
    ''' </summary>
    Public txtDays(0 To 7) As String

    ''' <summary>
    ''' Must run before anything indexes rdbDaysArray, such as SetEditMode, SetActive or a day
    ''' click.
    ''' </summary>
    Private Sub MakeArrays()
        rdbDaysArray(0) = rdbDay1
        rdbDaysArray(1) = rdbDay2
        rdbDaysArray(2) = rdbDay3
        rdbDaysArray(3) = rdbDay4
        rdbDaysArray(4) = rdbDay5
        rdbDaysArray(5) = rdbDay6
        rdbDaysArray(6) = rdbDay7
    End Sub

    ''' <summary>
    ''' Adds one row per non-empty record, so row indexes match record positions as long as no empty
    ''' record sits between separators. The trailing "|" gives an empty last element, which is
    ''' skipped.
    ''' </summary>
    Private Sub txt2Lists(ByVal ofDay As Integer)
        Dim i, j As Integer
        Dim temp() As String

        ListView1.Items.Clear()
        If txtDays(ofDay) = "" Then Exit Sub
        temp = Split(txtDays(ofDay), "|")
        For i = 0 To UBound(temp)
            If temp(i) <> "" Then
                Dim vals() As String
                vals = temp(i).Split(";")
                ' Pads short records so vals(3) can be read; the fifth field, P, is not shown.
                If UBound(vals) < 3 Then ReDim Preserve vals(0 To 3)
                ListView1.Items.Add(NewItem(vals(0), vals(1), vals(2), vals(3)))
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds one record in the field order that txt2Lists and btnChange_Click read back; AddLine
    ''' adds the separator.
    ''' </summary>
    Private Function NewLine(Optional ByVal ThemeName As String = "", Optional ByVal ActivityName As String = "", Optional ByVal Duration As String = "", Optional ByVal CalValue As String = "", Optional ByVal PValue As String = "") As String
        NewLine = ThemeName & ";" & ActivityName & ";" & Duration & ";" & CalValue & ";" & PValue
    End Function

    ''' <summary>
    ''' Appends the record and its "|", keeping the rule that every record ends with a separator.
    ''' </summary>
    Private Sub AddLine(ByVal inDay As Integer, ByVal txtLine As String)
        txtDays(inDay) = txtDays(inDay) & txtLine & "|"
    End Sub

    ''' <summary>
    ''' Overwrites the record at atIndex in place. The empty last element left by the trailing "|"
    ''' is restored by Join, so the separator survives.
    ''' </summary>
    Private Sub ChangeLine(ByVal inDay As Integer, ByVal txtLine As String, ByVal atIndex As Integer)
        Dim temp() As String

        temp = Split(txtDays(inDay), "|")
        temp(atIndex) = txtLine
        txtDays(inDay) = Join(temp, "|")
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the theme list with each distinct Theme once. The icon mapping in
    ''' cmbTheme_SelectedIndexChanged assumes lstvIcons holds the icons in the reverse of this
    ''' order.
    ''' </summary>
    Private Sub LoadThemes()
        Dim txtConnection As String
        Dim Conn As OleDbConnection
        Dim Comm As OleDbCommand
        Dim Reader As OleDbDataReader

        cmbTheme.Items.Clear()
        cmbActivity.Items.Clear()

        txtConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<password>;"
        Conn = New OleDbConnection(txtConnection)
        Conn.Open()
        Comm = New OleDbCommand("SELECT Theme FROM tblActivity GROUP BY tblActivity.Theme", Conn)
        Reader = Comm.ExecuteReader
        While Reader.Read
            cmbTheme.Items.Add(Reader(0))
        End While
        Reader.Close()
        Conn.Close()

    End Sub

    ''' <summary>
    ''' Appends one theme's activities sorted by name, reading the name from column 2 by position.
    ''' The caller clears the list first.
    ''' </summary>
    Private Sub LoadActivities(ByVal ThemeName As String)
        Dim txtConnection As String
        Dim Conn As OleDbConnection
        Dim Comm As OleDbCommand
        Dim Reader As OleDbDataReader

        txtConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<password>;"
        Conn = New OleDbConnection(txtConnection)
        Conn.Open()

        Comm = New OleDbCommand("SELECT * FROM tblActivity WHERE Theme=? ORDER BY Activity", Conn)
        Comm.Parameters.AddWithValue("Theme", ThemeName)
        Reader = Comm.ExecuteReader
        While Reader.Read
            cmbActivity.Items.Add(Reader(2))
        End While
        Reader.Close()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Sets PValue from the P column of the first row matching both names. If no row matches,
    ''' PValue keeps its previous value, which cmbActivity_SelectedIndexChanged sets to 0
    ''' beforehand.
    ''' </summary>
    Private Sub LoadP(ByVal ThemeName As String, ByVal ActivityName As String)
        Dim txtConnection As String
        Dim Conn As OleDbConnection
        Dim Comm As OleDbCommand
        Dim Reader As OleDbDataReader
        Dim txt As String

        txtConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<password>;"
        Conn = New OleDbConnection(txtConnection)
        Conn.Open()

        Comm = New OleDbCommand("SELECT * FROM tblActivity WHERE Theme=? AND Activity=?", Conn)
        Comm.Parameters.AddWithValue("Theme", ThemeName)
        Comm.Parameters.AddWithValue("Activity", ActivityName)
        Reader = Comm.ExecuteReader
        If Reader.Read Then
            PValue = Reader("P")
        End If
        Reader.Close()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Shows calories with one decimal; for example P 0.5, duration 5 and weight 60 give 150, shown
    ''' as 150.0.
    ''' </summary>
    Private Sub LoadCalValue()
        lblCal.Text = FormatNumber(GetCalValue(PValue, numDuration.Text), 1)
    End Sub

    Private Function GetCalValue(ByVal PValue As Double, ByVal Duration As Double) As Double
        ' Any error in the product makes the function return its default of 0.
        On Error Resume Next
        GetCalValue = PValue * Duration * CurrentUser.Weight
    End Function

    ''' <summary>
    ''' Calories cannot be computed without a weight, so the form closes at once; the Closing
    ''' handler then returns Cancel without asking.
    ''' </summary>
    Private Sub frmActivitiesBuild_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CopyStyle(Me)
        lstvIcons.BackColor = Panel1.BackColor
        MakeArrays()
        LoadThemes()
        UpdateSums()

        If CurrentUser.Weight = 0 Then
            MsgBox("חסרה מדידה של גובה ומשקל", MsgBoxStyle.Exclamation)
            Me.Close()
        End If
    End Sub

    Private Sub cmbTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTheme.SelectedIndexChanged
        cmbActivity.Items.Clear()
        If Not cmbTheme.SelectedIndex = -1 Then
            LoadActivities(cmbTheme.Text)
            ' Icons are in reverse order: with 5 icons, theme 0 selects icon 4 and theme 4 selects
            ' icon 0.
            lstvIcons.Items(lstvIcons.Items.Count - 1 - cmbTheme.SelectedIndex).Selected = True
        End If
        ' Each theme change starts over with a duration of 5 and no P factor until an activity is
        ' picked.
        numDuration.Text = 5
        PValue = 0
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The blank row is selected while EditMode is still False, so the selection handler does
        ' not close the panel. Because leaving edit mode rebuilds the list, the blank row
        ' disappears on cancel.
        ListView1.Items.Add(NewItem("", "", "", "")).Selected = True
        ActiveIndex = ListView1.Items.Count - 1
        ' For a new entry the combos only allow values loaded from the database.
        cmbTheme.DropDownStyle = ComboBoxStyle.DropDownList
        cmbActivity.DropDownStyle = ComboBoxStyle.DropDownList
        cmbTheme.Enabled = True
        cmbActivity.Enabled = True
        NewAdded = True
        cmbTheme.SelectedIndex = -1
        SetEditMode(True)
        lblCal.Text = "0"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SetEditMode(False)
    End Sub
    ''' <summary>
    ''' Panel1 holds the editors. While it is shown, the actions, closing, day switching and copying
    ''' are disabled, so the active day cannot change during an edit.
    ''' </summary>
    Private Sub SetEditMode(ByVal NewMode As Boolean)
        Panel1.Visible = NewMode
        grpActions.Enabled = Not NewMode
        btnClose.Enabled = Not NewMode
        For i As Integer = 0 To 6
            rdbDaysArray(i).Enabled = Not NewMode
        Next i
        btnCopy.Enabled = Not NewMode

        EditMode = NewMode
        ' Re-rendering from txtDays drops a blank row left by btnAdd_Click or shows the record
        ' just written.
        If Not NewMode Then
            txt2Lists(ActiveDay)
        End If
        UpdateSums()
    End Sub

    Private Sub cmbActivity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbActivity.SelectedIndexChanged
        PValue = 0
        If Not cmbActivity.SelectedIndex = -1 Then
            LoadP(cmbTheme.Text, cmbActivity.Text)
        End If
        LoadCalValue()
    End Sub

    Private Sub numDuration_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDuration.ValueChanged
        numDuration.Text = numDuration.Value
        LoadCalValue()
    End Sub

    Private Function NewItem(Optional ByVal ThemeName As String = "", Optional ByVal ActivityName As String = "", Optional ByVal Duration As String = "", Optional ByVal CalValue As String = "") As ListViewItem
        Dim tmpItem As New ListViewItem

        tmpItem.Text = ""
        tmpItem.SubItems.Add(CalValue)
        tmpItem.SubItems.Add(Duration)
        tmpItem.SubItems.Add(ActivityName)
        tmpItem.SubItems.Add(ThemeName)
        NewItem = tmpItem
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim IsChangeMade As Boolean = False
        If cmbTheme.Text = "" Then
            MsgBox("יש לבחור נושא מהרשימה")
            Exit Sub
        End If
        If cmbActivity.Text = "" Then
            MsgBox("יש לבחור פעילות מהרשימה")
            Exit Sub
        End If

        If NewAdded Then
            ' New records go to the end of the day string, matching the row appended in
            ' btnAdd_Click.
            AddLine(ActiveDay, NewLine(cmbTheme.Text, cmbActivity.Text, numDuration.Text, lblCal.Text, PValue))
        Else
            ' Overwrites the record whose position equals the selected row's index.
            ChangeLine(ActiveDay, NewLine(cmbTheme.Text, cmbActivity.Text, numDuration.Text, lblCal.Text, PValue), GetSelectedIndex(ListView1))
        End If
        SetEditMode(False)
    End Sub

    ''' <summary>
    ''' Picking another row while editing abandons the edit without saving.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If EditMode Then
            SetEditMode(False)
        End If
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("לא קיימות פעילויות")
            Exit Sub
        End If
        If GetSelectedIndex(ListView1) = -1 Then
            MsgBox("יש לבחור פעילות מהטבלה")
            Exit Sub
        End If
        NewAdded = False
        Dim crtItem As ListViewItem = ListView1.SelectedItems(0)

        ' DropDown style lets the stored text be shown even when it is not an item in the list.
        cmbTheme.DropDownStyle = ComboBoxStyle.DropDown
        cmbActivity.DropDownStyle = ComboBoxStyle.DropDown
        ' Setting the theme text may select a matching item and run cmbTheme_SelectedIndexChanged,
        ' which resets the duration and PValue. That is why the other fields are set after this
        ' line.
        cmbTheme.Text = crtItem.SubItems(4).Text
        ' Recovers P as calories divided by weight and by duration; for example 150 / 60 / 5 gives
        ' 0.5.
        PValue = CDbl(crtItem.SubItems(1).Text) / CurrentUser.Weight / CDbl(crtItem.SubItems(2).Text)
        cmbActivity.Text = crtItem.SubItems(3).Text
        numDuration.Text = crtItem.SubItems(2).Text
        lblCal.Text = crtItem.SubItems(1).Text

        crtItem = Nothing
        ' When changing a row, only the duration stays editable.
        cmbTheme.Enabled = False
        cmbActivity.Enabled = False
        SetEditMode(True)
    End Sub

    ''' <summary>
    ''' Shared by all seven day buttons; the sender's position in rdbDaysArray becomes the
    ''' zero-based active day.
    ''' </summary>
    Private Sub rdbDay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDay1.Click, rdbDay2.Click, rdbDay3.Click, rdbDay7.Click, rdbDay6.Click, rdbDay5.Click, rdbDay4.Click
        SetActive(mdlGlobal.GetIndexOf(sender, rdbDaysArray))
        txt2Lists(ActiveDay)
        UpdateSums()
    End Sub

    ''' <summary>
    ''' Gives the active day's button the darker colour and every other button the lighter one.
    ''' </summary>
    Private Sub SetActive(ByVal NewDay As Integer)
        ActiveDay = NewDay
        On Error Resume Next
        For i As Integer = 0 To 6
            rdbDaysArray(i).BackColor = Color.LightSteelBlue
        Next i
        rdbDaysArray(ActiveDay).BackColor = Color.SteelBlue
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The answer is returned through DialogResult: Yes gives OK, No gives Cancel, and Cancel keeps
    ''' the form open.
    ''' </summary>
    Private Sub frmActivitiesBuild_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If CurrentUser.Weight = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else

            Select Case MsgBox("?האם ברצונך לשמור שינויים", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Case MsgBoxResult.No
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Re-renders the active day each time the form is activated.
    ''' </summary>
    Private Sub frmActivitiesBuild_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txt2Lists(ActiveDay)
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Dim CopyDays, v1, v2 As String
        Dim CopyDaysAry() As String
        Dim CopyDay As Integer

        ' Target days are entered as a comma-separated list from 1 to 7; all seven are offered by
        ' default.
        CopyDays = InputBox("?לאיזה יום להעתיק תפריט זה" & Chr(13) & Chr(10) & "הכנס ערך: 1=ראשון, 7=שבת", , "1,2,3,4,5,6,7")

        ' An empty answer, which is also what a cancelled box returns, splits into one empty part
        ' and fails the numeric check.
        CopyDaysAry = Split(CopyDays, ",")

        ' Every part is checked before any day changes, so bad input copies nothing.
        For Each v1 In CopyDaysAry
            If Not IsNumeric(v1) Then
                MsgBox("!יש להכניס מספרים בלבד מופרדים בפסיקים", MsgBoxStyle.Critical)
                Exit Sub
            End If

            CopyDay = v1

            If CopyDay < 1 Or CopyDay > 7 Then
                MsgBox("!יש להכניס מספרים בטווח בין 1 ל- 7 בלבד", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next

        For Each v1 In CopyDaysAry
            CopyDay = v1
            ' The active day is skipped. For example, with ActiveDay 2 and input "1,3", only
            ' txtDays(0) is replaced.
            If Not CopyDay = ActiveDay + 1 Then
                txtDays(CopyDay - 1) = txtDays(ActiveDay)
            End If
        Next
        UpdateSums()


        MsgBox("העתקת יום בוצעה בהצלחה", MsgBoxStyle.Information)

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("לא קיימים פריטים")
        Else
            If ListView1.SelectedItems.Count = 0 Then
                MsgBox("יש לבחור את הפריט למחיקה")
            Else
                ' Blanks the selected record and closes the gap. For example, "a|b|c|" with row 1
                ' deleted becomes "a||c|" and then "a|c|". Deleting row 0 gives "|b|c|", whose
                ' leading "|" is stripped on the next lines.
                Dim txtLines() As String
                txtLines = Split(txtDays(ActiveDay), "|")
                txtLines(GetSelectedIndex(ListView1)) = ""
                txtDays(ActiveDay) = Replace(Join(txtLines, "|"), "||", "|")
                If Mid(txtDays(ActiveDay), 1, 1) = "|" Then txtDays(ActiveDay) = Mid(txtDays(ActiveDay), 2)
                txt2Lists(ActiveDay)
                UpdateSums()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the spinner value into its text when focus leaves, then recomputes calories.
    ''' </summary>
    Private Sub numDuration_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDuration.Leave
        numDuration.Text = numDuration.Value
        LoadCalValue()
    End Sub

    ''' <summary>
    ''' Recomputes calories while typing. Non-numeric text is replaced by 5, and an empty box is
    ''' left alone.
    ''' </summary>
    Private Sub numDuration_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numDuration.KeyUp
        If IsNumeric(numDuration.Text) Then
            LoadCalValue()
        Else
            If numDuration.Text <> "" Then
                numDuration.Text = 5
            End If
        End If
    End Sub

    Private Sub UpdateSums()
        ' The day total and the week total are both rounded; the week total is divided by 7
        ' whatever the number of filled days.
        txtDayCalSum.Text = System.Math.Round(SumCalActDay(txtDays(ActiveDay), CurrentUser.Weight))
        txtWeekCalAverage.Text = System.Math.Round(SumCalActWeek(txtDays, CurrentUser.Weight) / 7)

        ' The duration total is treated as minutes; for example 95 becomes TimeSerial(1, 35, 0),
        ' shown as a short time.
        Dim SumDuration As Double = System.Math.Round(SumDurationActDay(txtDays(ActiveDay)))

        ListView3.Items.Clear()
        ListView3.Items.Add(NewItem("", "סך כל הפעילויות", FormatDateTime(TimeSerial(Int(SumDuration / 60), SumDuration Mod 60, 0), DateFormat.ShortTime), System.Math.Round(SumCalActDay(txtDays(ActiveDay), CurrentUser.Weight)))).Selected = True
    End Sub

    ''' <summary>
    ''' Double-clicking a row starts editing it.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        btnChange_Click(sender, e)
    End Sub

    Private Sub rdbDay1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDay1.CheckedChanged
    End Sub

    Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileName As String
            fileName = SaveFileDialog1.FileName

            Dim outFile As StreamWriter = New StreamWriter(fileName)
            ' Joins the day strings with "<"; mnuImport_Click splits on the same character.
            outFile.Write(Join(txtDays, "<"))
            outFile.Close()

            MsgBox("יומן הפעילויות נשמר בהצלחה")
        End If
    End Sub

    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileName As String
            fileName = OpenFileDialog1.FileName

            ' Reads the file as UTF-8, which is the default encoding of the StreamWriter used by
            ' the export.
            Dim inFile As StreamReader = New StreamReader(fileName, System.Text.Encoding.UTF8)
            ' The array is replaced by however many parts the file contains, padded to eight days.
            txtDays = Split(inFile.ReadToEnd, "<")
            If UBound(txtDays) < 7 Then ReDim Preserve txtDays(0 To 7)
            inFile.Close()
            txt2Lists(ActiveDay)
            UpdateSums()
        End If
    End Sub

    ''' <summary>
    ''' Selecting an icon selects the theme through the reversed index, which in turn reloads the
    ''' activities.
    ''' </summary>
    Private Sub lstvIcons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvIcons.SelectedIndexChanged
        If lstvIcons.SelectedItems.Count = 0 Then Exit Sub
        cmbTheme.SelectedIndex = lstvIcons.Items.Count - 1 - lstvIcons.SelectedItems(0).Index
    End Sub

End Class
