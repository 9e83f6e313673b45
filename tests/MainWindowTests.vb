Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Dordania.Application.DB.Interface
Imports RenlaLix
Imports Xunit
Imports RenlaLix.Tests.Dialogs

''' <summary>
''' The main window's jobs through its own menus, buttons and lists, on fresh databases, with a user at
''' its dialogs.
''' </summary>
<Collection("Current folder")>
Public Class MainWindowTests

    ''' <summary>
    ''' Reads a message text by its key from the static database (through DBConnectStat), so the
    ''' asserts compare against what the program itself shows rather than a copied text.
    ''' </summary>
    Private Shared Function Message(ByVal Window As MeasurementsManagment, ByVal Key As String) As String
        Dim M As New clsSystemMessage(Window.CurrentUser.DBConnectStat)
        M.LoadByMessageKey(Key)
        Return M.MessageContent
    End Function

    <Fact>
    Public Sub ListsShowEachKindOfRecordAndASelectedMeasurementItsSummary()
        ' FreshDatabases comes first in the Using, so the folder is current and the two
        ' connections are cleared before MainWindow opens them; the window is disposed before the
        ' folder is restored.
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            ' One record of each kind: a plain one, FoodMenu, Questionnaire and Medical. They are
            ' added before Show, because records added later need LoadMeasurements and
            ' UpdateMeasurementList (as the delete-button test does).
            FreshDatabases.Record(Window, "", #3/1/2024#).Summary = "ירידה במשקל"
            FreshDatabases.Record(Window, "FoodMenu", #3/2/2024#)
            FreshDatabases.Record(Window, "Questionnaire", #3/3/2024#).Recommendation = "שינה"
            FreshDatabases.Record(Window, "Medical", #4/1/2024#).Pulse = 66
            Window.Show()

            ' The label is first name, a space, then last name, as the later "דנה ביתי" shows
            ' after only the first name changes.
            Assert.Equal("משתמש ביתי", Part(Window, "lblUsername").Text)
            ' The medical list's third column holds the pulse, 66, set on the Medical record.
            Assert.Equal("66", Part(Window, "lstvMedical").Items(0).SubItems(2).Text)
            ' The last measurement is the newest plain one, not the newer medical record.
            Assert.Equal(#3/1/2024#, Window.GetLastMeasurement().AddDate)
            ' Only the FoodMenu record lands here, so the list has exactly one row.
            Assert.Equal(1, Part(Window, "lstvFoodMenus").Items.Count)
            Assert.Equal("שינה", Part(Window, "lstvQuestionnaire").Items(0).SubItems(1).Text)
            ' The only plain record is the 3/1 one, so row 0 is it; selecting it fills the summary
            ' box and the group caption.
            Part(Window, "lstvwMeasurements").Items(0).Selected = True
            Assert.Equal("ירידה במשקל", Part(Window, "txtSummary").Text)
            ' FormatDateTime follows the current culture, as the window's own date text does, so
            ' the expected ending matches on any machine.
            Assert.EndsWith(FormatDateTime(#3/1/2024#, DateFormat.ShortDate), Part(Window, "GroupBox2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub PersonalDetailsSaveTheUserAndTheWindowShowsTheNewName()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Window.Show()
            ' The handler runs on the personal-details form that mnuUser opens; it fills the first
            ' name and saves.
            Using User As New Dialogs(Sub(F)
                                          Part(F, "txtFirstName").Text = "דנה"
                                          Part(F, "btnSave").PerformClick()
                                      End Sub)
                Part(Window, "mnuUser").PerformClick()
                User.Done()
            End Using

            ' The main window's label reflects the saved name without a reload.
            Assert.Equal("דנה ביתי", Part(Window, "lblUsername").Text)
            ' A second window loads the user anew from User.mdb, proving the save reached the
            ' database and not only the label.
            Using Again As MeasurementsManagment = mdlStart.MainWindow()
                Assert.Equal("דנה", Again.CurrentUser.FirstName)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAMeasurementOpensItForEditing()
        ' One plain record, selected, so the double-click has something to open.
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Dim M As clsMeasurement = FreshDatabases.Record(Window, "", #3/1/2024#)
            Window.Show()
            Part(Window, "lstvwMeasurements").Items(0).Selected = True

            Using User As New Dialogs(Sub(F)
                                          Dim Form As AddMeasurement = F
                                          ' AddType 1 is the value this test expects for editing
                                          ' an existing record, which is the one selected.
                                          Assert.Equal(1, Form.AddType)
                                          Assert.Equal(M.MeasurementID, Form.Measurement.MeasurementID)
                                          ' "80" is the weight FreshDatabases.Record stores.
                                          Assert.Equal("80", Part(Form, "txtWeight").Text)
                                          ' Cancel closes the dialog without changing the record.
                                          Form.DialogResult = DialogResult.Cancel
                                      End Sub)
                Raise(Part(Window, "lstvwMeasurements"), "DoubleClick")
                User.Done()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RightClickDeletesTheSelectedMeasurementAfterTwoConfirmations()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            ' Two records; selecting row 0 and then finding the 3/1 record left shows that the
            ' list puts the newest, 4/1, first.
            FreshDatabases.Record(Window, "", #3/1/2024#)
            FreshDatabases.Record(Window, "", #4/1/2024#)
            Window.Show()
            Part(Window, "lstvwMeasurements").Items(0).Selected = True

            ' Yes and Yes for the two confirmations, then OK for the closing message, whose text
            ' is checked below.
            Using User As New Dialogs(Answer(DialogResult.Yes), Answer(DialogResult.Yes), Answer(DialogResult.OK))
                ' A right-button MouseDown at (10, 10), one click, no wheel delta, raised directly
                ' on the list, is what starts the delete.
                Raise(Part(Window, "lstvwMeasurements"), "MouseDown", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
                User.Done()
                Assert.Equal(Message(Window, "MeasurementsManagement.DeleteMeasurement.OK"), User.Messages(2))
            End Using
            Assert.Equal(1, Part(Window, "lstvwMeasurements").Items.Count)
            ' The remaining record is the older one, so the deleted one was the selected newest
            ' record.
            Assert.Equal(#3/1/2024#, Window.CurrentUser.GetMeasurements().Item(0).AddDate)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteButtonWantsASelectedMeasurementAndStopsAtANo()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Window.Show()

            ' OK for "no measurement exists", OK for "none selected", No to the question, and OK
            ' for the abort message: four boxes, in that order.
            Using User As New Dialogs(Answer(DialogResult.OK), Answer(DialogResult.OK), Answer(DialogResult.No), Answer(DialogResult.OK))
                ' No records yet, so the button gets only the "no measurement" message.
                Raise(Part(Window, "btnDeleteMeasurement"), "Click")
                ' The window is already shown, so the new record reaches the list only after both
                ' reload calls.
                FreshDatabases.Record(Window, "", #3/1/2024#)
                Window.LoadMeasurements()
                Window.UpdateMeasurementList()
                ' The record exists but no row is selected.
                Raise(Part(Window, "btnDeleteMeasurement"), "Click")
                Part(Window, "lstvwMeasurements").Items(0).Selected = True
                ' With a row selected the question comes; the No answer stops the delete.
                Raise(Part(Window, "btnDeleteMeasurement"), "Click")
                User.Done()
                Assert.Equal({Message(Window, "MeasurementsManagement.DeleteMeasurement.NoMeasurementExists"),
                              Message(Window, "MeasurementsManagement.DeleteMeasurement.NoMeasurementSelected"),
                              "?האם למחוק את המדידה המסומנת", Message(Window, "Action.Abort")}, User.Messages)
            End Using
            ' The No answer left the one record in the database.
            Assert.Equal(1, Window.CurrentUser.GetMeasurements().Count)
        End Using
    End Sub

    <Fact>
    Public Sub PanelButtonsShowTheirListAlsoWhenCheckedByTheKeyboard()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            ' Show is needed, since a WinForms control reports Visible only when its parents are
            ' shown too.
            Window.Show()
            Dim Lists() As ListView = {Part(Window, "lstvMedical"), Part(Window, "lstvFoodMenus"), Part(Window, "lstvExercise"), Part(Window, "lstvFitness"), Part(Window, "lstvQuestionnaire")}
            ' Lists the panels currently visible; each step expects exactly one.
            Dim Shown = Function() Array.FindAll(Lists, Function(L) L.Visible)

            Part(Window, "radShow2").PerformClick()
            Assert.Same(Part(Window, "lstvFoodMenus"), Assert.Single(Shown()))
            Part(Window, "radShow4").PerformClick()
            Assert.Same(Part(Window, "lstvFitness"), Assert.Single(Shown()))
            Part(Window, "radShow1").PerformClick()
            Assert.Same(Part(Window, "lstvMedical"), Assert.Single(Shown()))
            ' Setting Checked without a click is what the arrow keys do, so the list must follow
            ' the change of Checked, not only a click.
            Part(Window, "radShow5").Checked = True
            Assert.Same(Part(Window, "lstvQuestionnaire"), Assert.Single(Shown()))
        End Using
    End Sub

    <Fact>
    Public Sub QuestionnaireOpensByDoubleClickAndKeepsTheAnswers()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Dim Q As clsMeasurement = FreshDatabases.Record(Window, "Questionnaire", #3/3/2024#)
            ' The stored questions text ends with the "\NEWLINE" marker; the answer typed below is
            ' expected right after it.
            Q.FoodMenu = "כמה שעות אתה ישן?\NEWLINE"
            Q.Recommendation = "שינה"
            Window.Show()
            Part(Window, "radShow5").PerformClick()
            Part(Window, "lstvQuestionnaire").Items(0).Selected = True

            Using User As New Dialogs(Sub(F)
                                          Dim Form As frmQuestionnaire = F
                                          ' The answer goes into the first cell of grid row 1.
                                          Part(Form, "gridQA").Rows(1).Cells(0).Value = "שמונה"
                                          Part(Form, "txtTitle").Text = "שינה ומנוחה"
                                          Part(Form, "btnSaveAnswers").PerformClick()
                                          ' Closing the form ends the dialog, so the DoubleClick
                                          ' raise returns.
                                          Form.Close()
                                      End Sub, Answer(DialogResult.OK))
                Raise(Part(Window, "lstvQuestionnaire"), "DoubleClick")
                User.Done()
            End Using
            ' The new title shows in the questionnaire list's second column.
            Assert.Equal("שינה ומנוחה", Part(Window, "lstvQuestionnaire").Items(0).SubItems(1).Text)
            ' The stored text is the question, the marker, then the typed answer.
            Assert.Equal("כמה שעות אתה ישן?\NEWLINEשמונה", Window.CurrentUser.GetMeasurements().Item(0).FoodMenu)
        End Using
    End Sub

    ''' <summary>
    ''' frmBackup as mnuBackup opens it, keeping its backups in Backup beside the program: here the fresh
    ''' folder's, as the test host's own folder stands for the program's.
    ''' </summary>
    Private Shared Function BackupForm(ByVal Folder As String) As frmBackup
        ' A new form each time, so each test sets its own path.
        BackupForm = New frmBackup
        ' The Backup folder is made before the form is given it.
        Directory.CreateDirectory(Path.Combine(Folder, "Backup"))
        ' ActivePath is a private instance field, set by reflection to the fresh folder's Backup.
        GetType(frmBackup).GetField("ActivePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(BackupForm, Path.Combine(Folder, "Backup") & "/")
    End Function

    <Fact>
    Public Sub BackupsAreMadeRenamedDeletedAndTheirFolderOpened()
        ' FakeOpener records what the program asks to open, so no browser or file manager starts.
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Opener As New FakeOpener()
            Window.Show()
            Dim Backup As String = Path.Combine(Db.Folder, "Backup")

            Using User As New Dialogs(Sub(F)
                                          Dim Form As frmBackup = F
                                          ' Two backups give the numbers 0001 and 0002.
                                          Part(Form, "btnBackup").PerformClick()
                                          Part(Form, "btnBackup").PerformClick()
                                          ' FindString matches by prefix, so "0001" finds that
                                          ' entry whatever name follows it.
                                          Part(Form, "lstFiles").SelectedIndex = Part(Form, "lstFiles").FindString("0001")
                                          ' This rename meets the second handler, which types the
                                          ' new name and accepts.
                                          Part(Form, "mnuRename").PerformClick()
                                          ' A cancelled rename keeps the name.
                                          Part(Form, "lstFiles").SelectedIndex = Part(Form, "lstFiles").FindString("0001")
                                          ' This rename meets the Cancel answer, and the name
                                          ' stays.
                                          Part(Form, "mnuRename").PerformClick()
                                          Part(Form, "lstFiles").SelectedIndex = Part(Form, "lstFiles").FindString("0002")
                                          ' Deleting 0002 is confirmed by the Yes answer.
                                          Part(Form, "mnuDelete").PerformClick()
                                          ' Locate asks the opener for the Backup folder; the
                                          ' first opening is checked below.
                                          Part(Form, "mnuLocate").PerformClick()
                                          Assert.Equal({"0001" & vbTab & "לפני דיאטה"}, CType(Part(Form, "lstFiles"), ListBox).Items.Cast(Of String)())
                                          Form.Close()
                                      End Sub,
                                      Sub(F)
                                          F.Controls.OfType(Of TextBox)().First().Text = "לפני דיאטה"
                                          F.DialogResult = DialogResult.OK
                                      End Sub, Answer(DialogResult.Cancel), Answer(DialogResult.Yes))
                ' The first handler runs on this dialog; the others answer the dialogs it opens in
                ' turn.
                BackupForm(Db.Folder).ShowDialog(Window)
                User.Done()
            End Using
            ' The 0001 backup is a byte-for-byte copy of User.mdb, and the F copy one of
            ' FoodList.mdb.
            Assert.Equal(File.ReadAllBytes(Path.Combine(Db.Folder, "User.mdb")), File.ReadAllBytes(Path.Combine(Backup, "0001.mdb")))
            Assert.Equal(File.ReadAllBytes(Path.Combine(Db.Folder, "FoodList.mdb")), File.ReadAllBytes(Path.Combine(Backup, "0001F.mdb")))
            ' 0002's files are gone and the name lives in 0001.txt; in ordinal order '.' (0x2E)
            ' sorts before 'F' (0x46), giving 0001.mdb, 0001.txt, 0001F.mdb.
            Assert.Equal({"0001.mdb", "0001.txt", "0001F.mdb"}, Directory.GetFiles(Backup).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N, StringComparer.Ordinal))
            ' GetFullPath resolves "Backup" against the current folder, the fresh one.
            Assert.Equal({Path.GetFullPath("Backup")}, Opener.Opened(1))
        End Using
    End Sub

    <Fact>
    Public Sub NewBackupTakesTheNextNumberAndARestoreWantsItsCopy()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Window.Show()
            Dim Backup As String = Path.Combine(Db.Folder, "Backup")
            Directory.CreateDirectory(Backup)
            ' Format with "0000" gives 0001 to 0005: text files only, no .mdb beside them.
            For N As Integer = 1 To 5
                File.WriteAllText(Path.Combine(Backup, Format(N, "0000") & ".txt"), "גיבוי " & N & vbLf)
            Next
            Dim Data() As Byte = File.ReadAllBytes(Path.Combine(Db.Folder, "User.mdb"))

            Using User As New Dialogs(Sub(F)
                                          Dim Form As frmBackup = F
                                          ' With 0001 to 0005 taken by text files alone, the new
                                          ' backup becomes 0006.
                                          Part(Form, "btnBackup").PerformClick()
                                          ' 0003 has no database copy, so the restore cannot find
                                          ' one.
                                          Part(Form, "lstFiles").SelectedIndex = Part(Form, "lstFiles").FindString("0003")
                                          ' Yes confirms the restore; OK then answers the
                                          ' wrong-format message checked below.
                                          Part(Form, "btnRollback").PerformClick()
                                          Form.Close()
                                      End Sub, Answer(DialogResult.Yes), Answer(DialogResult.OK))
                BackupForm(Db.Folder).ShowDialog(Window)
                User.Done()
                Assert.Equal(Message(Window, "Restore.WrongFileFormat"), User.Messages(1))
            End Using
            ' The new backup did not overwrite the text of 0005.
            Assert.Equal("גיבוי 5", File.ReadAllLines(Path.Combine(Backup, "0005.txt"))(0))
            Assert.True(File.Exists(Path.Combine(Backup, "0006.mdb")))
            ' The failed restore left User.mdb unchanged.
            Assert.Equal(Data, File.ReadAllBytes(Path.Combine(Db.Folder, "User.mdb")))
        End Using
    End Sub

    <Fact>
    Public Sub InfoPagesHelpAndSupportOpenInTheBrowserAndAboutShows()
        Using Db As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Opener As New FakeOpener()
            ' Beside the program: its help page, and ReportsTemp for the filled reports.
            Dim Shipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports")
            ' The window opens the help page from Reports beside the program, here the fresh
            ' folder.
            Directory.CreateDirectory(Path.Combine(Db.Folder, "Reports"))
            Directory.CreateDirectory(Path.Combine(Db.Folder, "ReportsTemp"))
            File.Copy(Path.Combine(Shipped, "help.html"), Path.Combine(Db.Folder, "Reports", "help.html"))
            Window.Show()

            Part(Window, "mnuHowto").PerformClick()
            ' The opened path is the last item of the first recorded opening.
            Assert.Equal(Path.Combine(Db.Folder, "Reports", "help.html"), Opener.Opened(1).Last())
            Part(Window, "mnuSupport").PerformClick()
            Assert.Equal("http://www.support.example/Heb/index.asp?Frame=SUPPORT.HTM", Opener.Opened(2).Last())
            ' What mnuInfo1 shows, from the template it reads beside the program.
            Dim Page As String = File.ReadAllText(Path.Combine(Shipped, "info1.html"))
            ' mdlGlobal is found by name in the program's assembly; ViewReport is called with the
            ' template text, as mnuInfo1 does.
            GetType(MeasurementsManagment).Assembly.GetType("RenlaLix.mdlGlobal").GetMethod("ViewReport").Invoke(Nothing, {Page})
            Dim Opened As String = Opener.Opened(3).Last()
            ' The page is written into ReportsTemp and then opened.
            Assert.Equal(Path.Combine(Db.Folder, "ReportsTemp"), Path.GetDirectoryName(Opened))
            ' The template has nothing filled in, so the written page equals it.
            Assert.Equal(Page, File.ReadAllText(Opened))

            Using User As New Dialogs(Answer(DialogResult.OK))
                Part(Window, "mnuAbout").PerformClick()
                User.Done()
                ' The About box's text begins with the version label.
                Assert.StartsWith("גירסא : ", User.Messages(0))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The program from its start: message boxes from the main window, then "יציאה" ends it with status 0.
    ''' </summary>
    <Fact>
    Public Sub ExitAfterMessageBoxesEndsWithStatusZero()
        ' In the test host this runs the test in its own process and returns; in that process it
        ' returns False and the test goes on.
        If RanInProgramFolder(GetType(MainWindowTests), NameOf(ExitAfterMessageBoxesEndsWithStatusZero)) Then Return
        ' The timer fires only once mdlStart.Main runs the message loop.
        Using Db As New FreshDatabases(), User As New Dialogs(Answer(DialogResult.OK), Answer(DialogResult.OK)), Started As New Timer With {.Enabled = True}
            AddHandler Started.Tick, Sub()
                                         ' Stopping first keeps the timer from firing again while
                                         ' the message boxes pump messages.
                                         Started.Stop()
                                         ' With no records, each click gets one message, answered
                                         ' by the two OKs.
                                         Raise(Part(Application.OpenForms(0), "btnDeleteMeasurement"), "Click")
                                         Raise(Part(Application.OpenForms(0), "btnDeleteMeasurement"), "Click")
                                         ' Application.OpenForms(0) is the main window; exit ends
                                         ' the program, and the host process asserts a zero exit
                                         ' code.
                                         Part(Application.OpenForms(0), "mnuExit").PerformClick()
                                     End Sub
            ' Runs the program as at its start, with the message loop going until exit.
            mdlStart.Main()
        End Using
    End Sub

End Class
