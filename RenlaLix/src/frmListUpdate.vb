' Lists the label captions of a health form and lets the user view and edit the option text stored
' in one numbered text file per label under the MedicalForm folder beside the executable.
' Selecting entry n loads file n+1.txt and shows everything after its first line. Edit mode locks
' the list until Save or Undo. Save rewrites the file, keeping its first line and replacing the
' rest with the text box.
Imports System.IO

Public Class frmListUpdate

    Dim ActivePath As String = Application.StartupPath & "\MedicalForm\"

    Private Sub frmListUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Employ Global Style
        CopyStyle(Me)
        LoadList()
    End Sub

    Private Sub LoadList()
        ' A temporary frmHealth is created only to read its 17 label captions. List order must
        ' match the file numbering, because list position k is read as file k+1.txt.
        Dim objHealth As New frmHealth, objList As ListBox.ObjectCollection
        With Me.lstFiles
            objList = .Items

            objList.Add(objHealth.fldLabel1.Text)
            objList.Add(objHealth.fldLabel2.Text)
            objList.Add(objHealth.fldLabel3.Text)
            objList.Add(objHealth.fldLabel4.Text)
            objList.Add(objHealth.fldLabel5.Text)
            objList.Add(objHealth.fldLabel6.Text)
            objList.Add(objHealth.fldLabel7.Text)
            objList.Add(objHealth.fldLabel8.Text)
            objList.Add(objHealth.fldLabel9.Text)
            objList.Add(objHealth.fldLabel10.Text)
            objList.Add(objHealth.fldLabel11.Text)
            objList.Add(objHealth.fldLabel12.Text)
            objList.Add(objHealth.fldLabel13.Text)
            objList.Add(objHealth.fldLabel14.Text)
            objList.Add(objHealth.fldLabel15.Text)
            objList.Add(objHealth.fldLabel16.Text)
            objList.Add(objHealth.fldLabel17.Text)

            objList = Nothing

        End With
        ' The form was never shown, so it is disposed here once its captions are copied.
        objHealth.Dispose()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstFiles.SelectedIndex = -1 Then Exit Sub
        SetEditMode(True)
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged
        If lstFiles.SelectedIndex = -1 Then Exit Sub
        LoadSelected()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim entry As String, fileName As String

        ' The zero-based index is shifted by one, e.g. the third entry (index 2) gives "3.txt".
        fileName = lstFiles.SelectedIndex + 1 & ".txt"

        ' The first line is read and kept before the writer opens with append False, which
        ' truncates the file; in the other order it would be lost.
        With New StreamReader(ActivePath & fileName, System.Text.Encoding.Default)
            entry = .ReadLine
            .Close()
        End With

        With New StreamWriter(ActivePath & fileName, False, System.Text.Encoding.Default)
            .WriteLine(entry)
            .Write(txtOptions.Text)
            .Close()
        End With

        SetEditMode(False)
        LoadSelected()

    End Sub

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        SetEditMode(False)
        LoadSelected()
    End Sub

    ''' <summary>
    ''' While editing, the list and Edit are disabled, so the selection, and with it the target
    ''' file, cannot change before Save or Undo.
    ''' </summary>
    Private Sub SetEditMode(ByVal Status As Boolean)
        lstFiles.Enabled = Not Status
        btnEdit.Enabled = Not Status
        txtOptions.ReadOnly = Not Status
        btnSave.Enabled = Status
        btnUndo.Enabled = Status
    End Sub

    Private Sub LoadSelected()
        Dim fileName As String

        fileName = lstFiles.SelectedIndex + 1 & ".txt"

        With New StreamReader(ActivePath & fileName, System.Text.Encoding.Default)
            txtOptions.Clear()
            ' The first line is skipped here; Save puts it back unchanged.
            .ReadLine()
            txtOptions.Text = .ReadToEnd
            .Close()
        End With
    End Sub

    Private Sub lstFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFiles.DoubleClick

        If lstFiles.SelectedIndex = -1 Then Exit Sub

        SetEditMode(True)

    End Sub

End Class
