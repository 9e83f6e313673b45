''' <summary>
''' A Windows form that shows, edits and saves medical questionnaire entries for the person in
''' fldID, stored in tblMedicalForm in the User.mdb Jet database. On load, MakeArrays gathers 17
''' combo and label pairs into arrays, Text2Pack fills each pair from a numbered text file, and
''' lstDates lists every stored test date for the ID followed by one trailing entry. Choosing a date
''' in lstDates clears the form and calls LoadFromDate, which fills the controls and sets the shared
''' NeedUpdate flag when a row exists. Choosing the trailing entry asks for a new date through
''' DateBox instead. btnAdd builds one INSERT through AddField and AddCheckField, which share the
''' FieldNames, FieldValues and FieldParams accumulators; when NeedUpdate is set, the rows for the
''' ID are deleted before the insert.
''' </summary>
Public Class frmHealth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots 1 to 17 are filled by MakeArrays, and every loop uses 1 To 17, so index 0 and index 18
    ''' stay Nothing.
    ''' </summary>
    Dim fldLine(18) As System.Windows.Forms.ComboBox
    Dim fldLabel(18) As System.Windows.Forms.Label
    Dim cn As System.Data.OleDb.OleDbConnection
    Dim cmd As System.Data.OleDb.OleDbCommand
    Dim dr As System.Data.OleDb.OleDbDataReader
    Dim icount As Integer

    ''' <summary>
    ''' Comma-separated column list for the INSERT, built in call order by the Add*Field methods.
    ''' </summary>
    Dim FieldNames As String
    ''' <summary>
    ''' Value list that lines up with FieldNames, one entry per column. It holds a ? placeholder for
    ''' each AddField and a literal 0 or 1 for each AddCheckField.
    ''' </summary>
    Dim FieldValues As String
    ''' <summary>
    ''' Parameter values in placeholder order. OleDb binds ? markers by position, not by name, so
    ''' this order must match the ? order in FieldValues.
    ''' </summary>
    Dim FieldParams As New List(Of String)

    ''' <summary>
    ''' Set to True by LoadFromDate when a row exists for the ID and date. btnAdd_Click reads it to
    ''' decide whether to delete before inserting.
    ''' </summary>
    Dim NeedUpdate As Boolean

    Dim str As String

#Region " Make Form Arrays "

    ''' <summary>
    ''' Must run before any loop over fldLine or fldLabel, so that the loops can index the designer
    ''' controls by number.
    ''' </summary>
    Private Sub MakeArrays()
        fldLine(1) = fldLine1
        fldLine(2) = fldLine2
        fldLine(3) = fldLine3
        fldLine(4) = fldLine4
        fldLine(5) = fldLine5
        fldLine(6) = fldLine6
        fldLine(7) = fldLine7
        fldLine(8) = fldLine8
        fldLine(9) = fldLine9
        fldLine(10) = fldLine10
        fldLine(11) = fldLine11
        fldLine(12) = fldLine12
        fldLine(13) = fldLine13
        fldLine(14) = fldLine14
        fldLine(15) = fldLine15
        fldLine(16) = fldLine16
        fldLine(17) = fldLine17


        fldLabel(1) = fldLabel1
        fldLabel(2) = fldLabel2
        fldLabel(3) = fldLabel3
        fldLabel(4) = fldLabel4
        fldLabel(5) = fldLabel5
        fldLabel(6) = fldLabel6
        fldLabel(7) = fldLabel7
        fldLabel(8) = fldLabel8
        fldLabel(9) = fldLabel9
        fldLabel(10) = fldLabel10
        fldLabel(11) = fldLabel11
        fldLabel(12) = fldLabel12
        fldLabel(13) = fldLabel13
        fldLabel(14) = fldLabel14
        fldLabel(15) = fldLabel15
        fldLabel(16) = fldLabel16
        fldLabel(17) = fldLabel17
    End Sub

#End Region

#Region " Load Form Data "
    Private Sub frmHealth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CopyStyle(Me)

        MakeArrays()
        Dim i As Integer
        ' Reads MedicalForm\1.txt through MedicalForm\17.txt into the matching label and combo.
        For i = 1 To 17
            Text2Pack(CStr(i), fldLine(i), fldLabel(i))
        Next i
        Const ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=User.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim TestDate As Date
        Dim ntotal_test As Integer = 0
        cn.Open()
        ' Column 0 of each row is read as an OLE Automation date number, and rows are listed in
        ' the order the reader returns them.
        cmd = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblMedicalForm WHERE IDNumber=?", cn)
        cmd.Parameters.AddWithValue("@IDNumber", fldID.Text)
        dr = cmd.ExecuteReader
        While dr.Read()
            TestDate = DateTime.FromOADate(dr(0))
            lstDates.Items.Add(TestDate.ToShortDateString)
            ntotal_test = ntotal_test + 1
        End While
        dr.Close()
        cn.Close()
        lstDates.Items.Add("הוספה")
        ' Selects the last date read, which raises lstDates_SelectedIndexChanged and loads that
        ' record. With no rows the index is -1, and the handler returns without loading.
        lstDates.SelectedIndex = ntotal_test - 1
    End Sub
#End Region

#Region " Load Text From Files "
    Private Sub Text2List(ByVal FileName As String, ByVal LST As System.Windows.Forms.ListBox)
        ' Adds each line of the file to the list box, decoding it with the system default ANSI
        ' code page.
        Dim fp As New IO.StreamReader(Application.StartupPath & "\MedicalForm\" & FileName & ".txt", System.Text.Encoding.Default)
        While fp.Peek() <> -1
            LST.Items.Add(fp.ReadLine())
        End While
        fp.Close()
    End Sub

    ''' <summary>
    ''' The first line of the file becomes the label caption. A fixed item is placed at index 0
    ''' ahead of the remaining lines, so a file with a caption and three lines gives four combo
    ''' items.
    ''' </summary>
    Private Sub Text2Pack(ByVal FileName As String, ByVal LST As System.Windows.Forms.ComboBox, ByVal LBL As System.Windows.Forms.Label)
        Dim fp As New IO.StreamReader(Application.StartupPath & "\MedicalForm\" & FileName & ".txt", System.Text.Encoding.Default)
        LBL.Text = fp.ReadLine()
        LST.Items.Add("לא")
        While fp.Peek() <> -1
            LST.Items.Add(fp.ReadLine())
        End While
        fp.Close()
    End Sub

#End Region

#Region " Add Medical Form "
    'Add Medical Form to DB.
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Const ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=User.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim i As Integer

        cn.Open()

        ' Adds all the fields to be saved on file/
        AddField("TestDate", CStr(CDate(lstDates.Text).ToOADate))
        AddField("IDNumber", fldID.Text)
        AddField("FirstName", fldName.Text)
        AddField("LastName", fldLastName.Text)
        AddField("fldTest", fldTest.Text)

        ' Check boxes add no parameter, so this build produces 26 parameters (5 + 4 + 17 AddField
        ' calls) for 29 columns.
        AddCheckField("Risk1", chkRisk1.Checked)
        AddCheckField("Risk2", chkRisk2.Checked)
        AddCheckField("Risk3", chkRisk3.Checked)

        AddField("SmokeStatus", fldSmokeStatus.Text)
        ' Val gives 0 for empty or non-numeric text, and the Double is then converted to a String
        ' for AddField.
        AddField("SmokeAmount", Val(fldSmokeAmount.Text))
        AddField("SmokeStart", Val(fldSmokeStart.Text))
        AddField("SmokeEnd", Val(fldSmokeEnd.Text))

        For i = 1 To 17
            ' The combo control's Name is used as the column name, so each combo name must match a
            ' column in tblMedicalForm.
            AddField(fldLine(i).Name, fldLine(i).Text)
        Next i
        ' Runs before the insert so that the new row replaces the stored rows instead of being
        ' added alongside them.
        If NeedUpdate = True Then
            DelActiveRecord()
        End If
        ' Column and value lists come from the accumulators, and the values themselves are bound
        ' below in FieldParams order.
        Dim cmd As New System.Data.OleDb.OleDbCommand("Insert into tblMedicalForm (" & FieldNames & ") values(" & FieldValues & ")", cn)
        For Each FieldParam As String In FieldParams
            cmd.Parameters.AddWithValue("?", FieldParam)
        Next
        cmd.ExecuteNonQuery()
        cn.Close()
        cn.Dispose()
        MsgBox("הוזן בהצלחה אל מסד הנתונים")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties all three accumulators together so that column, placeholder and parameter counts
    ''' stay aligned.
    ''' </summary>
    Private Sub ClearFields()
        FieldNames = ""
        FieldValues = ""
        FieldParams.Clear()
    End Sub

    ''' <summary>
    ''' The first call starts the lists without a leading comma, and each later call appends ",name"
    ''' and ",?".
    ''' </summary>
    Private Sub AddField(ByVal FieldName As String, ByVal FieldValue As String)
        If FieldNames = "" Then
            FieldNames = FieldName
            FieldValues = "?"
        Else
            FieldNames = FieldNames & "," & FieldName
            FieldValues = FieldValues & ",?"
        End If
        FieldParams.Add(FieldValue)
    End Sub

    ''' <summary>
    ''' Writes the value text straight into FieldValues with no placeholder or parameter, so it
    ''' never shifts FieldParams positions.
    ''' </summary>
    Private Sub AddDateField(ByVal FieldName As String, ByVal FieldValue As String)
        If FieldNames = "" Then
            FieldNames = FieldName
            FieldValues = FieldValue.ToString
        Else
            FieldNames = FieldNames & "," & FieldName
            FieldValues = FieldValues & "," & FieldValue.ToString
        End If
    End Sub
    ''' <summary>
    ''' Appends a literal 1 or 0 in place of a placeholder, which keeps the positional parameter
    ''' list unchanged.
    ''' </summary>
    Private Sub AddCheckField(ByVal FieldName As String, ByVal FieldValue As Boolean)
        If FieldNames = "" Then
            FieldNames = FieldName
            If FieldValue = True Then FieldValues = "1" Else FieldValues = "0"
        Else
            FieldNames = FieldNames & "," & FieldName
            If FieldValue = True Then
                FieldValues &= ",1"
            Else : FieldValues &= ",0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The WHERE clause matches only IDNumber, so every row for that ID is removed, whatever its
    ''' TestDate.
    ''' </summary>
    Private Sub DelActiveRecord()
        Const ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=User.mdb"
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim ntotal_record As Integer = 0
        cn.Open()
        cmd = New System.Data.OleDb.OleDbCommand("DELETE * FROM tblMedicalForm WHERE IDNumber=?", cn)
        cmd.Parameters.AddWithValue("@IDNumber", fldID.Text)

        cmd.ExecuteNonQuery()
    End Sub
#End Region

#Region " Cancel "
    'Cancel add operation.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " Trap only Numeric Keys "
    Private Sub fldSmokeAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Receives the character code as a string and converts it back with CDbl. Returning True marks
    ''' the key as handled, so the text box drops it: "7" (55) and Backspace (8) pass, while "a"
    ''' (97) is dropped.
    ''' </summary>
    Private Function TrapKey(ByVal KCode As String) As Boolean
        If (CDbl(KCode) >= 48 And CDbl(KCode) <= 57) Or CDbl(KCode) = 8 Then
            ' allow numeric's 0-9 and the backspace
            TrapKey = False
        Else
            ' kill it
            TrapKey = True
        End If
    End Function

#End Region

#Region " Trap Numeric + Punctuation Keys "
    Private Sub fldPNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
#End Region

    Private Sub fldSmokeStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub fldSmokeEnd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub fldTimesActivity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub fldLengthActivity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' The selected radio caption is copied into fldSmokeStatus, which is the value saved as
    ''' SmokeStatus. This option clears and locks all three smoking fields.
    ''' </summary>
    Private Sub fldSmokeStatus1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldSmokeStatus1.CheckedChanged
        fldSmokeStatus.Text = fldSmokeStatus1.Text
        fldSmokeAmount.Text = ""
        fldSmokeStart.Text = ""
        fldSmokeEnd.Text = ""
        fldSmokeAmount.Enabled = False
        fldSmokeStart.Enabled = False
        fldSmokeEnd.Enabled = False
    End Sub

    ''' <summary>
    ''' Amount and start stay editable, while the end field is cleared and locked.
    ''' </summary>
    Private Sub fldSmokeStatus2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldSmokeStatus2.CheckedChanged
        fldSmokeStatus.Text = fldSmokeStatus2.Text
        fldSmokeEnd.Text = ""
        fldSmokeAmount.Enabled = True
        fldSmokeStart.Enabled = True
        fldSmokeEnd.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks all three smoking fields and clears none of them.
    ''' </summary>
    Private Sub fldSmokeStatus3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldSmokeStatus3.CheckedChanged
        fldSmokeStatus.Text = fldSmokeStatus3.Text
        fldSmokeAmount.Enabled = True
        fldSmokeStart.Enabled = True
        fldSmokeEnd.Enabled = True
    End Sub

    ''' <summary>
    ''' TestDate is matched as its OA number written into the SQL text, and only the ID is bound as
    ''' a parameter.
    ''' </summary>
    Private Sub LoadFromDate(ByVal UserID As String, ByVal FromDate As Date)
        Const ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=User.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim ntotal_record As Integer = 0
        Dim dr As System.Data.OleDb.OleDbDataReader
        cn.Open()
        cmd = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblMedicalForm WHERE IDNumber=? AND TestDate=" & FromDate.ToOADate, cn)
        cmd.Parameters.AddWithValue("@IDNumber", UserID)
        dr = cmd.ExecuteReader
        ' Both values are reset first, so the state is correct for a date with no stored row.
        NeedUpdate = False
        btnAdd.Enabled = True
        If dr.Read() Then
            NeedUpdate = True
            btnAdd.Enabled = False
            lstDates.Text = DateTime.FromOADate(dr(0))
            ' Columns are read by position: 4 is the test text, 5 to 7 are the risks, 8 is the
            ' status, 9 to 11 are the smoking numbers, and 12 to 28 are the combo lines.
            fldTest.Text = dr(4)
            chkRisk1.Checked = dr(5)
            chkRisk2.Checked = dr(6)
            chkRisk3.Checked = dr(7)
            Dim i As Integer
            If Not dr(8) Is DBNull.Value Then
                ' Matches the stored status against the radio captions. Checking a radio runs its
                ' CheckedChanged handler, which sets fldSmokeStatus and the field locks before the
                ' numbers below are filled in.
                Select Case dr(8)
                    Case fldSmokeStatus1.Text
                        fldSmokeStatus1.Checked = True
                    Case fldSmokeStatus2.Text
                        fldSmokeStatus2.Checked = True
                    Case fldSmokeStatus3.Text
                        fldSmokeStatus3.Checked = True
                End Select
            End If
            fldSmokeAmount.Text = dr(9)
            fldSmokeStart.Text = dr(10)
            fldSmokeEnd.Text = dr(11)

            For i = 1 To 17
                ' i = 1 reads column 12 and i = 17 reads column 28, and null columns leave the
                ' combo as ClearForm set it.
                If Not dr(11 + i) Is DBNull.Value Then fldLine(i).Text = dr(11 + i)
            Next i
        End If
        dr.Close()
        cn.Close()
    End Sub

    Private Sub ClearForm()
        fldTest.Text = ""
        chkRisk1.Checked = False
        chkRisk2.Checked = False
        chkRisk3.Checked = False
        ' Unchecking a selected radio also raises its CheckedChanged handler, so the status and
        ' smoking fields are reset after the radios.
        fldSmokeStatus1.Checked = False
        fldSmokeStatus2.Checked = False
        fldSmokeStatus3.Checked = False
        fldSmokeStatus.Text = ""
        fldSmokeAmount.Text = ""
        fldSmokeStart.Text = ""
        fldSmokeEnd.Text = ""

        Dim i As Integer
        For i = 1 To 17
            ' Index 0 is the fixed first item that Text2Pack adds to every combo.
            fldLine(i).SelectedIndex = 0
        Next i
    End Sub

    Private Sub lstDates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDates.SelectedIndexChanged
        Dim TestDate As String
        ClearForm()
        Panel1.Enabled = False
        ' With three stored dates plus the trailing entry, Count is 4, and index 3 takes the
        ' new-date path.
        Select Case lstDates.SelectedIndex
            Case -1
                Return
            Case lstDates.Items.Count - 1
                TestDate = DateBox()
                If TestDate = "" Then
                    ' An empty DateBox answer clears the selection, which raises this handler
                    ' again and hits the -1 case.
                    lstDates.SelectedIndex = -1
                Else
                    Panel1.Enabled = True
                    LoadFromDate(fldID.Text, CDate(TestDate))
                    If NeedUpdate = False Then
                        ' When no row exists for the date, the date text is inserted in front of
                        ' the trailing entry. The selection then moves back by one, which raises
                        ' this handler again.
                        lstDates.Items.Insert(lstDates.SelectedIndex, TestDate)
                        lstDates.SelectedIndex = lstDates.SelectedIndex - 1
                    End If
                End If
            ' Any stored date loads its row, and the panel is unlocked for editing.
            Case Else
                LoadFromDate(fldID.Text, CDate(lstDates.Text))
                Panel1.Enabled = True
        End Select
    End Sub


End Class
