Imports System.Reflection
Imports System.Windows.Forms
Imports Dordania.Application.DB.Interface
Imports RenlaLix
Imports Xunit

''' <summary>
''' The measurement dialog through its own handlers on its real controls, on fresh databases. A dialog or
''' message the program shows modally is answered, as a user would, from a timer that ticks in its loop.
''' </summary>
<Collection("Current folder")>
Public Class AddMeasurementTests

    Private Shared Function Find(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        Return DirectCast(Form.Controls.Find(Name, True)(0), T)
    End Function

    Private Shared Sub WhenShown(ByVal FormType As String, ByVal Answer As Action(Of Form))
        Dim Timer As New Timer With {.Interval = 100}
        AddHandler Timer.Tick, Sub()
                                   For Each F As Form In Application.OpenForms
                                       If F.GetType().Name = FormType AndAlso F.Visible Then
                                           Timer.Dispose()
                                           Answer(F)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Timer.Start()
    End Sub

    ''' <summary>
    ''' The next message box: its text is noted in Seen, and it is closed after being read ReadFor ms.
    ''' </summary>
    Private Shared Sub WhenMessage(ByVal Seen As List(Of String), Optional ByVal ReadFor As Integer = 0)
        WhenShown("MessageBoxForm", Sub(Box)
                                        Seen.Add(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                                        Dim Read As Stopwatch = Stopwatch.StartNew()
                                        Do While Read.ElapsedMilliseconds < ReadFor
                                            Application.DoEvents()
                                        Loop
                                        Box.Close()
                                    End Sub)
    End Sub

    Private Shared Function Dialog(ByVal Window As MeasurementsManagment, ByVal AddType As Integer, Optional ByVal Locked As Boolean = False) As AddMeasurement
        Dialog = New AddMeasurement With {.CurrentUser = Window.CurrentUser, .AddType = AddType, .Locked = Locked}
        Dialog.Show()
    End Function

    <Fact>
    Public Sub MeasurementAddedFromTheMainWindowIsListedAndUpdatesTheUser()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Window.Show()
            WhenShown("AddMeasurement", Sub(Add)
                                            Find(Of TextBox)(Add, "txtWeight").Text = "82"
                                            Find(Of TextBox)(Add, "txtComments").Text = "בוקר"
                                            Find(Of Button)(Add, "btnSave").PerformClick()
                                        End Sub)
            Find(Of Button)(Window, "btnAddMeasurement").PerformClick()

            Assert.Equal("82.0", Find(Of ListView)(Window, "lstvwMeasurements").Items(0).SubItems(8).Text)
            ' The object data went in under the new row's id.
            Assert.Equal("בוקר", Window.GetLastMeasurement().Comments)
            Dim User As New clsUser(Window.CurrentUser.DBConnect, Window.CurrentUser.DBConnectStat)
            User.LoadFirst()
            Assert.Equal(82.0!, User.Weight)
            Assert.Equal(175.0!, User.Height)
        End Using
    End Sub

    ''' <summary>
    ''' The older of two measurements, edited: only the latest brings the user (75 kg) up to date.
    ''' </summary>
    <Fact>
    Public Sub MeasurementOpenedByDoubleClickIsUpdatedNotAdded()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            FreshDatabases.Record(Window, "", #3/1/2024#)
            FreshDatabases.Record(Window, "", #4/1/2024#)
            Window.Show()
            Dim List As ListView = Find(Of ListView)(Window, "lstvwMeasurements")
            List.Items(1).Selected = True
            Dim Shown As String = Nothing
            WhenShown("AddMeasurement", Sub(Edit)
                                            Shown = Find(Of TextBox)(Edit, "txtWeight").Text
                                            Find(Of TextBox)(Edit, "txtWeight").Text = "78"
                                            Find(Of Button)(Edit, "btnSave").PerformClick()
                                        End Sub)
            Dialogs.Raise(List, "DoubleClick")

            Assert.Equal("80", Shown)
            Assert.Equal(2, Window.CurrentUser.GetMeasurements().Count)
            Assert.Equal("78.0", List.Items(1).SubItems(8).Text)
            Dim User As New clsUser(Window.CurrentUser.DBConnect, Window.CurrentUser.DBConnectStat)
            User.LoadFirst()
            Assert.Equal(75.0!, User.Weight)
        End Using
    End Sub

    <Fact>
    Public Sub MedicalRecordIsAddedFromThePanelMenuThenViewedReadOnly()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Window.Show()
            WhenShown("AddMeasurement", Sub(Add)
                                            Find(Of TextBox)(Add, "txtPulse").Text = "66"
                                            ' Two drugs and an additive typed in, the first drug deleted.
                                            Find(Of TabControl)(Add, "tbcMain").SelectedTab = Find(Of TabPage)(Add, "tbpPhysicalCondition")
                                            For Each Typed As String() In {({"Button1", "אספירין"}), ({"Button1", "מטפורמין"}), ({"Button4", "אומגה 3"})}
                                                WhenShown("Form", Sub(Box)
                                                                      Box.Controls.OfType(Of TextBox)().Single().Text = Typed(1)
                                                                      Box.DialogResult = DialogResult.OK
                                                                  End Sub)
                                                Find(Of Button)(Add, Typed(0)).PerformClick()
                                            Next
                                            Find(Of ListBox)(Add, "lstDrugs").SelectedIndex = 0
                                            Find(Of Button)(Add, "Button2").PerformClick()
                                            Find(Of CheckBox)(Add, "chkSmoker").Checked = True
                                            ' An empty field is stored as 0.
                                            Find(Of TextBox)(Add, "txtCholesterolLDL").Text = ""
                                            Find(Of Button)(Add, "btnSave").PerformClick()
                                        End Sub)
            ' "Add new" on the medical panel, shown at start.
            DirectCast(Dialogs.Part(Window, "mnuAdd"), MenuItem).PerformClick()

            Dim M As clsMeasurement = Window.CurrentUser.GetMeasurements()(0)
            Assert.Equal("Medical", M.Hidden)
            Assert.Equal(66.0, M.Pulse)
            Assert.Equal(1.0, M.Smoker)
            Assert.Equal(0.0, M.CholesterolLDL)
            Assert.Equal("מטפורמין" & vbCrLf, M.Drugs)

            Dim Medical As ListView = Find(Of ListView)(Window, "lstvMedical")
            Medical.Items(0).Selected = True
            Dim Seen As New List(Of Boolean)
            WhenShown("AddMeasurement", Sub(View)
                                            Seen.Add(Find(Of TextBox)(View, "txtPulse").ReadOnly)
                                            Seen.Add(Not Find(Of CheckBox)(View, "chkSmoker").Enabled)
                                            Seen.Add(Find(Of Button)(View, "btnCancel").Enabled)
                                            ' A medical record has no measurement tab.
                                            Seen.Add(View.Controls.Find("txtWeight", True).Length = 0)
                                            Seen.Add(Find(Of ListBox)(View, "lstDrugs").Items.Cast(Of String).SequenceEqual({"מטפורמין"}))
                                            Seen.Add(Find(Of ListBox)(View, "lstFoodAdditive").Items.Cast(Of String).SequenceEqual({"אומגה 3"}))
                                            View.Close()
                                        End Sub)
            Dialogs.Raise(Medical, "DoubleClick")
            Assert.Equal({True, True, True, True, True, True}, Seen)
        End Using
    End Sub

    ''' <summary>
    ''' 80.5 kg with 25% fat for the seeded man: lean 60.4 kg, RMR 500 + 22 * 60.375; his fat band
    ''' tops at 20% (Static.mdb), so the optimal weight keeps the lean mass at 80% of it.
    ''' </summary>
    <Fact>
    Public Sub RecommendationsAreWorkedOutFromWhatWasTyped()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Using Add As AddMeasurement = Dialog(Window, 0)
                Find(Of TextBox)(Add, "txtWeight").Text = "80.5"
                Find(Of TextBox)(Add, "txtBodyFat").Text = "25"
                Find(Of TabControl)(Add, "tbcMain").SelectedIndex = 0

                Assert.Equal("80.5", Find(Of TextBox)(Add, "txtOldWeight").Text)
                Assert.Equal("1828", Find(Of TextBox)(Add, "txtCalcRMR").Text)
                Assert.Equal("20.0", Find(Of TextBox)(Add, "txtOptimalFat").Text)
                Assert.Equal("75.5", Find(Of TextBox)(Add, "txtNewWeight").Text)

                ' A step down of the recommended fat: the weight of 19% fat with the same lean mass.
                Find(Of Button)(Add, "btnFatMinus").PerformClick()
                Assert.Equal("19.0", Find(Of TextBox)(Add, "txtOptimalFat").Text)
                Assert.Equal("74.5", Find(Of TextBox)(Add, "txtNewWeight").Text)
                ' Food not below FoodMin; the balance is the food less RMR and the activity stepped up.
                Find(Of TextBox)(Add, "txtNewFoodCal").Text = "820"
                Find(Of Button)(Add, "btnFoodMinus").PerformClick()
                Find(Of Button)(Add, "btnActPlus").PerformClick()
                Assert.Equal("800", Find(Of TextBox)(Add, "txtNewFoodCal").Text)
                Assert.Equal("-1078", Find(Of TextBox)(Add, "txtNewTotalEnergy").Text)
                ' "=>" takes the current fat; the system's recommendation puts its own back.
                Find(Of Button)(Add, "btnFatCopy").PerformClick()
                Assert.Equal("25.0", Find(Of TextBox)(Add, "txtOptimalFat").Text)
                Find(Of Button)(Add, "Button6").PerformClick()
                Assert.Equal("20.0", Find(Of TextBox)(Add, "txtOptimalFat").Text)
                Assert.Equal("0", Find(Of TextBox)(Add, "txtNewActCal").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ValuesPastTheirBoundsAreMarkedAndFieldsTakeNumbersOnly()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Using Add As AddMeasurement = Dialog(Window, 2)
                ' Each field with its last unmarked and first marked value; the user is a man.
                For Each Bound As String() In {({"txtCholesterolTotal", "200", "201"}), ({"txtCholesterolLDL", "130", "131"}),
                                               ({"txtCholesterolHDL", "40", "39"}), ({"txtSystolicPressure", "129", "130"}),
                                               ({"txtDiastolicPressure", "84", "85"})}
                    Dim Box As TextBox = Find(Of TextBox)(Add, Bound(0))
                    Box.Text = Bound(1)
                    Assert.NotEqual(Drawing.Color.Red, Box.ForeColor)
                    Box.Text = Bound(2)
                    Assert.Equal(Drawing.Color.Red, Box.ForeColor)
                Next
                Dim HDL As TextBox = Find(Of TextBox)(Add, "txtCholesterolHDL")
                HDL.Text = ""
                Assert.NotEqual(Drawing.Color.Red, HDL.ForeColor)
                Add.CurrentUser.Gender = Dordania.Global.Types.enmGender.Female
                HDL.Text = "49"
                Assert.Equal(Drawing.Color.Red, HDL.ForeColor)
                HDL.Text = "50"
                Assert.NotEqual(Drawing.Color.Red, HDL.ForeColor)

                Dim Pulse As TextBox = Find(Of TextBox)(Add, "txtPulse")
                Pulse.Text = "6a6.5.1"
                Assert.Equal("66.51", Pulse.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The reset pings COM1 first: with no unit there, its message; with the stand-in unit, a reset and
    ''' the one scan of the man's normal type give DordaniaApplicationUnitScan's value for 80 kg and 175 cm: 20 + 10 log10(3)
    ''' - 5 log10(2) + 8 (80 * 2.2046 / 100 - 1.5) - 20 (175 / 2.54 / 100 - 0.66) + 0.5 = 25.296.
    ''' The unit gone after that reset, the reading fails with the same message.
    ''' </summary>
    <Fact>
    Public Sub BodyFatIsReadFromTheUnitAndWithoutItThePingErrorShows()
        Dim Before As String = Environment.GetEnvironmentVariable("COM1")
        Try
            Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
                Using Add As AddMeasurement = Dialog(Window, 0)
                    Dim BodyFat As TextBox = Find(Of TextBox)(Add, "txtBodyFat")
                    Find(Of TextBox)(Add, "txtWeight").Text = "80"

                    Dim Messages As New List(Of String)
                    Environment.SetEnvironmentVariable("COM1", Environment.GetEnvironmentVariable("COM" & StandInUnit.NoUnitPort))
                    WhenMessage(Messages)
                    Find(Of Button)(Add, "btnReadBodyFat").PerformClick()
                    Assert.Equal("", BodyFat.Text)

                    Environment.SetEnvironmentVariable("COM1", Environment.GetEnvironmentVariable("COM" & StandInUnit.Port))
                    Find(Of Button)(Add, "btnReadBodyFat").PerformClick()
                    Assert.Equal("25.3", BodyFat.Text)

                    Environment.SetEnvironmentVariable("COM1", Environment.GetEnvironmentVariable("COM" & StandInUnit.NoUnitPort))
                    WhenMessage(Messages)
                    Find(Of Button)(Add, "btnReadBodyFat").PerformClick()
                    Assert.Equal({"אין תקשורת עם היחידה. יש לבדוק את החיבור", "אין תקשורת עם היחידה. יש לבדוק את החיבור"}, Messages)
                End Using
            End Using
        Finally
            Environment.SetEnvironmentVariable("COM1", Before)
        End Try
    End Sub

    <Fact>
    Public Sub ActivityAnamnesisIsKeptAsTheListedWeek()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow()
            Using Add As AddMeasurement = Dialog(Window, 2), User As New Answers()
                User.Answer(Of frmActivitiesBuild)(Sub(F)
                                                       F.txtDays(0) = "כללי;הליכה;30;100;0.05|"
                                                       F.btnClose.PerformClick()
                                                   End Sub)
                Find(Of TabControl)(Add, "tbcMain").SelectedTab = Find(Of TabPage)(Add, "tbpPhysicalCondition")
                Find(Of Button)(Add, "btnActLog").PerformClick()
            End Using
            Window.Show()

            Assert.Single(Find(Of ListView)(Window, "lstvFitness").Items)
            Assert.Equal("כללי;הליכה;30;100;0.05|<<<<<<<", Window.GetLastFitness().FoodMenu)
        End Using
    End Sub

    ''' <summary>
    ''' The stand-in devices' fat for what they were sent: 1.2 BMI + 0.23 age - 10.8 (a man) - 5.4.
    ''' </summary>
    Private Shared Function StandInFat(ByVal Age As Integer, ByVal Weight As Double, Optional ByVal Height As Double = 1.75) As String
        Return Trim(Str(Math.Round(1.2 * Weight / Height ^ 2 + 0.23 * Age - 10.8 - 5.4, 1)))
    End Function

    Private Shared Function Methods(ByVal Add As AddMeasurement) As String()
        Return Find(Of ListView)(Add, "lstvMethods").Items.Cast(Of ListViewItem).Select(Function(Row) Row.SubItems(2).Text & " " & Row.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>
    ''' The 6100 on the program's COM port is sent the seeded man's sex and birth date and the height
    ''' and weight in the dialog.
    ''' </summary>
    <Fact>
    Public Sub The6100MethodGivesTheUnitsFat()
        Dim Before As String = Environment.GetEnvironmentVariable("COM1")
        Environment.SetEnvironmentVariable("COM1", Environment.GetEnvironmentVariable("COM" & StandInUnit.Port6100))
        Try
            Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Add As AddMeasurement = Dialog(Window, 0)
                Find(Of TextBox)(Add, "txtWeight").Text = "80"
                Find(Of Button)(Add, "btnReadBodyFat").ContextMenu.MenuItems(0).PerformClick()
                Dim Age As Integer = Today.Year - 1985 - If(Today < New Date(Today.Year, 6, 15), 1, 0)
                Assert.Equal({"6100 " & StandInFat(Age, 80)}, Methods(Add))
            End Using
        Finally
            Environment.SetEnvironmentVariable("COM1", Before)
        End Try
    End Sub

    ''' <summary>
    ''' The Multi-Nurse on its default ports: the scale's weight is taken, then the cuff's fat for the
    ''' man's age and the dialog's height. The frame takes whole centimetres; with 170.5 and an odd age
    ''' its check byte summed the half and rounded to another sum, and the cuff refused the frame.
    ''' </summary>
    <Fact>
    Public Sub TheMultiNurseMethodGivesTheCuffsFatAndTheScalesWeight()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Add As AddMeasurement = Dialog(Window, 0)
            Window.CurrentUser.BirthDate = Today.AddYears(-41).AddDays(-100)
            Find(Of TextBox)(Add, "txtHeight").Text = "170.5"
            Dim Cuff As String = Environment.GetEnvironmentVariable("COM0"), Silent As String = Environment.GetEnvironmentVariable("COM" & StandInUnit.Port6100)
            WhenShown("MultiNurseMsr", Sub(Nurse)
                                           Dim Button1 As Button = Find(Of Button)(Nurse, "Button1")
                                           Dialogs.Raise(Nurse, "Activated")
                                           For Each Caption As String In {"המשך", "בחר משקל זה", "מדידה", "מדידה"}
                                               Dim Waited As Stopwatch = Stopwatch.StartNew()
                                               Do Until Button1.Text = Caption And Button1.Enabled Or Waited.ElapsedMilliseconds > 20000
                                                   Application.DoEvents()
                                               Loop
                                               ' The first measurement goes to a port where no cuff answers (the 6100's, which
                                               ' waits for its ESC): it ends after a minute with nothing heard, the second is measured.
                                               If Caption = "מדידה" Then Environment.SetEnvironmentVariable("COM0", If(Environment.GetEnvironmentVariable("COM0") = Cuff, Silent, Cuff))
                                               Button1.PerformClick()
                                           Next
                                           Find(Of Button)(Nurse, "btnMeasure").PerformClick()
                                           ' A refused frame leaves btnMeasure off; the window is closed then, with no method.
                                           Nurse.Close()
                                       End Sub)
            Find(Of Button)(Add, "btnReadBodyFat").ContextMenu.MenuItems(5).PerformClick()
            Assert.Equal({"Multi-Nurse " & StandInFat(41, 78.5, 1.7)}, Methods(Add))
            Assert.Equal("78.5", Find(Of TextBox)(Add, "txtWeight").Text)
        End Using
    End Sub

    ''' <summary>
    ''' With no device answering, each screen shows its own port message and adds no method.
    ''' </summary>
    <Fact>
    Public Sub WithoutTheDevicesTheirScreensShowTheirPortMessage()
        Dim Before() As String = {Environment.GetEnvironmentVariable("COM1"), Environment.GetEnvironmentVariable("COM0")}
        Environment.SetEnvironmentVariable("COM1", Environment.GetEnvironmentVariable("COM" & StandInUnit.NoUnitPort))
        Environment.SetEnvironmentVariable("COM0", Environment.GetEnvironmentVariable("COM" & StandInUnit.NoUnitPort))
        Try
            Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Add As AddMeasurement = Dialog(Window, 0)
                Dim Shown As New List(Of String)
                ' Read for 3 s, past the 6100's wait for its READY.
                WhenMessage(Shown, 3000)
                Find(Of Button)(Add, "btnReadBodyFat").ContextMenu.MenuItems(0).PerformClick()
                WhenShown("MultiNurseMsr", Sub(Nurse)
                                               Dialogs.Raise(Nurse, "Activated")
                                               Shown.Add(Find(Of Label)(Nurse, "Label1").Text)
                                               Nurse.Close()
                                           End Sub)
                Find(Of Button)(Add, "btnReadBodyFat").ContextMenu.MenuItems(5).PerformClick()
                Assert.Equal({"חלה שגיאה במהלך ניסיון גישה אל הפורט", "שגיאה בהגדרת מאזני משקל"}, Shown)
                Assert.Empty(Methods(Add))
            End Using
        Finally
            Environment.SetEnvironmentVariable("COM1", Before(0))
            Environment.SetEnvironmentVariable("COM0", Before(1))
        End Try
    End Sub

    ''' <summary>
    ''' The man's circumferences by the adult formula, 0.4125 * 100 + 0.3526 * 90 - 1.1819 * 28 - 15 =
    ''' 24.9, then without the forearm by the waist's, at 78 kg 20.1: their average goes to body fat.
    ''' </summary>
    <Fact>
    Public Sub MethodsAverageGoesToBodyFatAndDocumentsOpenTheirFolder()
        Using Fresh As New FreshDatabases(), Window As MeasurementsManagment = mdlStart.MainWindow(), Opener As New FakeOpener()
            Using Add As AddMeasurement = Dialog(Window, 0)
                For Each Typed As String() In {({"txtWeight", "78"}), ({"txtScopeAbdomen", "90"}), ({"txtScopeButtox", "100"}), ({"txtScopeForearm", "28"})}
                    Find(Of TextBox)(Add, Typed(0)).Text = Typed(1)
                Next
                Dim ByCircumferences As MenuItem = Find(Of Button)(Add, "btnReadBodyFat").ContextMenu.MenuItems(3)
                ByCircumferences.PerformClick()
                Find(Of TextBox)(Add, "txtScopeForearm").Text = ""
                ByCircumferences.PerformClick()
                Dim Methods As ListView = Find(Of ListView)(Add, "lstvMethods")
                Assert.Equal({"24.9", "20.1"}, Methods.Items.Cast(Of ListViewItem).Select(Function(Row) Row.SubItems(1).Text))
                Dialogs.Raise(Find(Of TextBox)(Add, "txtMethodsAverage"), "DoubleClick")
                Assert.Equal("22.5", Find(Of TextBox)(Add, "txtBodyFat").Text)
                ' "x" clears and hides them.
                Find(Of Button)(Add, "Button7").PerformClick()
                Assert.Empty(Methods.Items)
                Assert.False(Find(Of GroupBox)(Add, "grpMethods").Visible)
                ' On the recommendations tab.
                Find(Of TabControl)(Add, "tbcMain").SelectedTab = Find(Of TabPage)(Add, "tbpTreatments")
                Find(Of Button)(Add, "cmdDocuments").PerformClick()
                Assert.Equal(IO.Path.Combine(Fresh.Folder, "Documents"), Assert.Single(Opener.Opened(1)))
            End Using
        End Using
    End Sub

End Class
