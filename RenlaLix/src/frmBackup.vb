' Keeps numbered backups of the user and food databases in a Backup folder under the startup path,
' restores them, and exports or imports a single user database file. Each backup is a set of files
' sharing a four-digit number: NNNN.mdb holds the user database, NNNNF.mdb the food database, and
' NNNN.txt a label on its first line. LoadList rebuilds the list and the next free number from the
' .txt files, so backup, delete and rename each call it after changing files. Both restore paths
' close the user connection, copy over the live database and then end the application.
Imports System.IO

Public Class frmBackup
    ''' <summary>
    ''' Next free backup number; LoadList sets it, and btnBackup_Click uses it for the file names.
    ''' </summary>
    Dim lastFile As Double
    ''' <summary>
    ''' Ends with a backslash, so file names are appended directly.
    ''' </summary>
    Dim ActivePath As String = Application.StartupPath & "\Backup\"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CopyStyle(Me)
        LoadList()
    End Sub

    Private Sub LoadList()
        lastFile = 0
        Dim fl As String
        lstFiles.Items.Clear()
        Dim a As String
        ' Dir$ with a pattern returns the first match, and Dir$() with no argument returns the
        ' next one, ending with an empty string. Each list item is the number, a tab, then the
        ' label, e.g. "0003" and "before update".
        fl = Dir$(ActivePath & "*.txt")
        Do While fl <> ""
            Dim sr As New StreamReader(ActivePath & fl, System.Text.Encoding.UTF8)
            a = Replace(fl, ".txt", "") & vbTab & sr.ReadLine
            lstFiles.Items.Add(a)
            ' lastFile takes the largest number, whatever order Dir$ returns the files in; a name
            ' that is not numeric gives 0. With an empty folder the next number is 1.
            lastFile = Math.Max(lastFile, Val(Replace(fl, ".txt", "")))
            fl = Dir$()
            sr.Close()
        Loop
        ' The highest number found plus one, e.g. 0001 and 0004 give 5.
        lastFile += 1
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' Format pads to four digits, so 7 gives "0007" and the files 0007.mdb, 0007F.mdb and
        ' 0007.txt; numbers above 9999 keep all their digits.
        Dim destFollder = ActivePath & Format(lastFile, "0000")
        File.Copy(DataBaseFileNameUser, destFollder & ".mdb", True)
        File.Copy(DataBaseFileNameFood, destFollder & "F.mdb", True)
        ' The first label is the current time as text; rename can replace it later.
        Dim sw As New StreamWriter(destFollder & ".txt")
        sw.WriteLine(Now.ToString)
        sw.Close()
        LoadList()
    End Sub

    Private Sub btnRollback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollback.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("יש לבחור תחילה בגיבוי מהרשימה")
            Exit Sub
        End If
        If MsgBox("פעולה זו תמחק את הנתונים הקיימים ונתוני הגיבוי יטענו במקומם, האם להמשיך בפעולה?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            MsgBox("הפעולה בוטלה", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Items look like "0007<tab>label"; the text before the tab is the number, so flF becomes
        ' ActivePath & "0007F.mdb".
        Dim fl As String = lstFiles.Items(lstFiles.SelectedIndex)
        Dim flF As String = ActivePath & Mid(fl, 1, InStr(fl, vbTab) - 1) & "F.mdb"
        fl = ActivePath & Mid(fl, 1, InStr(fl, vbTab) - 1) & ".mdb"
        Dim didCopy As Boolean = False
        ' Only the user database file is checked before anything is overwritten.
        If Not (File.Exists(fl)) Then
            MsgBox(GetSystemMessage("Restore.WrongFileFormat"), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The live user database is closed before its file is overwritten.
        DBConnectUser.CloseConn()
        Dim keepUser As String = ""
        Dim userSaved As Boolean = False
        Try
            ' The current user database is copied to a temp file first. userSaved records that the
            ' copy exists, so it is copied back only when it is there.
            keepUser = Path.GetTempFileName()
            File.Copy(DataBaseFileNameUser, keepUser, True)
            userSaved = True
            File.Copy(fl, DataBaseFileNameUser, True)
            File.Copy(flF, Application.StartupPath & "\FoodList.mdb", True)
            didCopy = True
        Catch ex As Exception
            didCopy = False
            ' Errors while copying it back are swallowed, and the failure message follows.
            If userSaved Then
                Try
                    File.Copy(keepUser, DataBaseFileNameUser, True)
                Catch
                End Try
            End If
        End Try
        Try
            ' The temp copy is removed whether the restore worked or not.
            If keepUser <> "" Then File.Delete(keepUser)
        Catch
        End Try
        ' The application ends either way, so nothing keeps working on the closed connection.
        If didCopy Then
            MsgBox(GetSystemMessage("Restore.Success"))
            End
        Else
            MsgBox(GetSystemMessage("Restore.Failed"))
            End
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("יש לבחור תחילה בגיבוי מהרשימה")
            Exit Sub
        End If
        Dim fl As String = lstFiles.Items(lstFiles.SelectedIndex)
        If MsgBox("האם ברצונך למחוק את הגיבוי " & vbCrLf & fl, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            MsgBox("הפעולה בוטלה", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The same split on the tab gives the number, and all three files of the set are deleted.
        fl = ActivePath & Mid(fl, 1, InStr(fl, vbTab) - 1)
        File.Delete(fl & ".mdb")
        File.Delete(fl & "F.mdb")
        File.Delete(fl & ".txt")
        LoadList()
    End Sub

    Private Sub mnuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRename.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("יש לבחור תחילה בגיבוי מהרשימה")
            Exit Sub
        End If
        Dim fl As String = lstFiles.Items(lstFiles.SelectedIndex)
        ' The current label, the text after the tab, is offered as the default answer.
        Dim newName As String = Mid(fl, InStr(fl, vbTab) + 1)
        fl = ActivePath & Mid(fl, 1, InStr(fl, vbTab) - 1)
        newName = InputBox("בחר שם חדש עבור גיבוי זה", "", newName)
        ' InputBox returns an empty string on Cancel, so Cancel or a blank answer leaves the label
        ' as it was.
        If newName = "" Then Exit Sub
        ' Opening the writer on the existing .txt replaces its content, so only the label changes;
        ' the number and databases stay.
        Dim sw As New StreamWriter(fl & ".txt")
        sw.WriteLine(newName)
        sw.Close()
        LoadList()
    End Sub

    Private Sub mnuLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocate.Click
        ExecuteFile("Backup")
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged
    End Sub

    Private Sub btnCreateBackupFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateBackupFile.Click
        Try
            Dim backupFileLoc As New SaveFileDialog()

            backupFileLoc.AddExtension = True
            backupFileLoc.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' The suggested name uses dashes in the date and time, since slashes and colons cannot
            ' appear in file names.
            backupFileLoc.FileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Life-Care Backup - " & Now.ToString("dd-MM-yyyy HH-mm-ss") & ".mdb"
            backupFileLoc.Filter = "MDB File|*.mdb"
            If backupFileLoc.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim dbFileName = DataBaseFileNameUser
                ' With an empty user path, the database name is taken relative to the startup
                ' folder.
                If GetUserPath() = "" Then
                    dbFileName = Application.StartupPath & "\" & DataBaseFileNameUser
                End If
                ' Only the user database is exported; the food database is not part of this file.
                IO.File.Copy(dbFileName, backupFileLoc.FileName, True)
                MsgBox("הקובץ נוצר בהצלחה.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("נכשלה היצירה של הקובץ." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnLoadBackupFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadBackupFile.Click
        Try
            Dim backupFileLoc As New OpenFileDialog()
            backupFileLoc.AddExtension = True
            backupFileLoc.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            backupFileLoc.Filter = "MDB File|*.mdb"
            If backupFileLoc.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            If MsgBox("פעולה זו תמחק את הנתונים הקיימים ונתוני הגיבוי יטענו במקומם, האם להמשיך בפעולה?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                MsgBox("הפעולה בוטלה", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim dbFileName = DataBaseFileNameUser
            If GetUserPath() = "" Then
                dbFileName = Application.StartupPath & "\" & DataBaseFileNameUser
            End If
            ' The connection is closed before the chosen file overwrites the live database.
            DBConnectUser.CloseConn()
            IO.File.Copy(backupFileLoc.FileName, dbFileName, True)
            MsgBox(GetSystemMessage("Restore.Success"), MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(GetSystemMessage("Restore.Failed"), MsgBoxStyle.Critical)
        End Try
        End
    End Sub
End Class
