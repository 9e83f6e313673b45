Imports Dordania.Application.DB.Interface

''' <summary>
''' Holds the program's shared state and helpers in one module: connection strings built at load,
''' the two lazily created database connections, registry-backed settings, report file handling and
''' the health-value checks. The text and group functions go through DBConnectUser and
''' GetSystemMessage through DBConnectStat, so InitializeDBConnect has to run before them. The rank
''' and RDA lookups open their own connections instead.
''' </summary>
Module mdlGlobal
    Public Const DEMO As Boolean = False
    Public WasZero As Boolean = False
    ''' <summary>
    ''' Six subject-data records, indexed 0 to 5.
    ''' </summary>
    Public zeroData(0 To 5) As Dordania.Application.UnitScan.SUBJ_DATA_100
    Public UnitInfo As Dordania.Application.UnitScan.clsUnitInfo

    ''' <summary>
    ''' Pairs a unit name with a weight. UnitBox fills it, and leaves weight 0 and an empty name
    ''' when its dialog is cancelled.
    ''' </summary>
    Public Structure FoodUnitType
        Dim UnitWt As Single
        Dim UnitName As String
    End Structure

    ''' <summary>
    ''' Combines right alignment with right-to-left reading so message boxes lay out Hebrew text.
    ''' Pass it as the style argument.
    ''' </summary>
    Public msgBoxHebrew As Integer = MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading

    ''' <summary>
    ''' Upper limits for the blood values. The Has_ and Est_ functions below compare against the
    ''' same numbers written as literals, so changing a value here does not move those checks.
    ''' </summary>
    Public Const UBndCholesterolTotal As Integer = 200
    Public Const UBndCholesterolLDL As Integer = 130
    Public Const UBndTrig As Integer = 150
    Public Const UBndSystolic As Integer = 130
    Public Const UBndDiastolic As Integer = 85
    Public Const UBndGlucose As Integer = 100

    ''' <summary>
    ''' Lower limits. The HDL pair matches the per-gender thresholds in Est_CholesterolHDL, and the
    ''' glucose one matches the low bound in Has_HighGlucose and Est_Glucose, again as literals
    ''' there.
    ''' </summary>
    Public Const LBndCholesterolHDLMen As Integer = 40
    Public Const LBndCholesterolHDLWomen As Integer = 50
    Public Const LBndGlucose As Integer = 74

    ' --------------------------- קבועים ----------------------

    Public BaseConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Persist Security Info=False;Jet OLEDB:Database Password=tut1;"

    Public DataBaseFileNameStat As String = "Static.mdb"
    ''' <summary>
    ''' Module fields are initialized in declaration order, so BaseConnString must stay declared
    ''' above this line or the format would run on Nothing. The file name has no directory, so the
    ''' Jet provider resolves it against the process's current directory.
    ''' </summary>
    Public ConnStringStat As String = GetConnString(DataBaseFileNameStat)
    Public DBConnectStat As Dordania.Application.DB.Direct.clsDBConnect

    ''' <summary>
    ''' GetUserPath is read once, when the module is first used, so a later SetUserPath changes
    ''' neither this name nor ConnStringUser. The stored path is joined directly to the file name,
    ''' so it needs its trailing separator.
    ''' </summary>
    Public DataBaseFileNameUser As String = GetUserPath() & "User.mdb"
    Public ConnStringUser As String = GetConnString(DataBaseFileNameUser)
    ''' <summary>
    ''' Created by InitializeDBConnect from ConnStringUser; it stays Nothing until then.
    ''' </summary>
    Public DBConnectUser As Dordania.Application.DB.Direct.clsDBConnect

    Public DataBaseFileNameFood As String = "FoodList.mdb"
    Public DataBasePasswordStat As Object = "tut1"

    Public Const NA As String = "<לא זמין>"
    '------------------------ בקרה -----------------------

    Public Class MealBox
        ''' <summary>
        ''' Lines sit at indices 0 to UBound-2. The constructor leaves UBound at 1, and each add or
        ''' removal keeps two unused slots at the end, which is why LinesCount and the loops below
        ''' subtract from UBound. Example: after two NewLine calls UBound is 3, the lines are at 0
        ''' and 1, and LinesCount is 2.
        ''' </summary>
        Public FoodLines() As FoodLine

        Public Sub NewLine(ByVal Name As String, ByVal Amount As Integer, _
                                Optional ByVal GroupName As String = "", _
                                Optional ByVal MoreValues As String = "")
            Dim MaxNum As Integer

            ' Growing by one and writing at the old UBound-1 fills the first spare slot and keeps
            ' two spare ones. With UBound 1 (an empty box) the array becomes 0..2 and the line
            ' lands at index 0. MoreValues is split on "$" here, while NewFromText splits on ",".
            MaxNum = UBound(FoodLines)
            ReDim Preserve FoodLines(MaxNum + 1)
            FoodLines(MaxNum - 1) = New FoodLine
            FoodLines(MaxNum - 1).Name = Name
            FoodLines(MaxNum - 1).Amount = Amount
            FoodLines(MaxNum - 1).GroupName = GroupName
            FoodLines(MaxNum - 1).MoreValues = MoreValues.Split("$"c)

        End Sub

        Public Sub RemoveLine(ByVal Index As Integer)
            Dim i As Integer

            Array.Clear(FoodLines, Index, 1)
            For i = Index To UBound(FoodLines) - 2
                FoodLines(i) = FoodLines(i + 1)
            Next
            ReDim Preserve FoodLines(UBound(FoodLines) - 1)


        End Sub


        Public Sub RemoveAll()
            Dim i As Integer

            ' The loop bound is fixed before the first pass, so it runs LinesCount times. Each
            ' pass removes index 0, which leaves the empty two-slot array.
            For i = 0 To UBound(FoodLines) - 2
                RemoveLine(0)
            Next

        End Sub


        Public Sub NewFromText(ByVal Txt As String)
            Dim txts() As String
            Dim MaxNum As Integer

            ' Parses one line in the FoodLine.ToString form: name, amount, group and the comma
            ' list, separated by "<". Fewer than four parts makes txts(3) throw. Val reads the
            ' amount, so a non-numeric amount gives 0. The slot handling matches NewLine.
            txts = Txt.Split("<"c)
            MaxNum = UBound(FoodLines)
            ReDim Preserve FoodLines(MaxNum + 1)
            FoodLines(MaxNum - 1) = New FoodLine
            FoodLines(MaxNum - 1).Name = txts(0)
            FoodLines(MaxNum - 1).Amount = Val(txts(1))
            FoodLines(MaxNum - 1).GroupName = txts(2)
            FoodLines(MaxNum - 1).MoreValues = txts(3).Split(","c)

        End Sub

        Public Sub New()
            ' Two slots with UBound 1: an empty box whose LinesCount is 0.
            ReDim FoodLines(1)
        End Sub

        Public Function LinesCount() As Integer
            LinesCount = UBound(FoodLines) - 1
        End Function

        ''' <summary>
        ''' Multiplies the chosen MoreValues entry of each line by the line's amount and adds the
        ''' products. Both pass through Val, so blanks count as 0. Example: entries "10" and "5"
        ''' with amounts 2 and 3 give 10*2 + 5*3 = 35. ValueNumber must be within each line's
        ''' MoreValues array.
        ''' </summary>
        Public Function SumValue(ByVal ValueNumber As Integer) As Double
            Dim i As Integer


            SumValue = 0
            For i = 0 To UBound(FoodLines) - 2
                SumValue += Val(FoodLines(i).MoreValues(ValueNumber)) * Val(FoodLines(i).Amount)
            Next

        End Function

        Public Overrides Function ToString() As String
            Dim i As Integer

            ' Writes the line count first, then one FoodLine.ToString per line, each ended by a
            ' line break. FromString reads this layout back.
            ToString = CType(LinesCount(), String) & vbCrLf
            For i = 0 To UBound(FoodLines) - 2
                ToString &= FoodLines(i).ToString() & vbCrLf
            Next

        End Function

        Public Sub FromString(ByVal Txt As String)
            Dim txts() As String
            Dim Num As Integer
            Dim i As Integer


            ' Replaces the current contents: it clears the box, reads the count from the first
            ' line and parses that many following lines. The first line must convert to an
            ' Integer, and the text must hold at least that many lines.
            RemoveAll()
            txts = Split(Txt, vbCrLf)
            Num = txts(0)
            For i = 1 To Num
                NewFromText(txts(i))
            Next

        End Sub

    End Class

    Public Class FoodLine
        Public Name As String
        Public Amount As Single
        Public GroupName As String
        ''' <summary>
        ''' 27 slots (0 to 26), though ToString writes only entries 0 to 25.
        ''' </summary>
        Public MoreValues(0 To 26) As String

        Public Overrides Function ToString() As String
            Dim i As Integer


            ' Produces "Name<Amount<Group<" followed by 26 values, each ended by a comma.
            ' Splitting that tail on "," in NewFromText therefore gives 27 parts, the last one
            ' empty.
            ToString = Name & "<" & CType(Amount, String) & "<" & GroupName & "<"
            For i = 0 To 25
                ToString &= MoreValues(i) & ","
            Next

        End Function

    End Class

    '------------------------ פונקציות וסבים --------------------

    Public Sub Text2Comb(ByVal FileName As String, ByVal LST As System.Windows.Forms.ComboBox)
        Dim inTXT As System.IO.StreamReader

        ' Reads StartupPath\MedicalForm\<FileName>.txt in the system's default ANSI code page and
        ' appends each line to the combo box. Existing items are kept.
        inTXT = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & "\MedicalForm\" & FileName & ".txt", System.Text.Encoding.Default)
        While inTXT.Peek <> -1
            LST.Items.Add(inTXT.ReadLine())
        End While
    End Sub


    Public Function GetUserPath() As String
        ' Reads the registry value through VB's GetSetting, giving "" when the key is absent.
        GetUserPath = GetSetting("RenlaLix", "Path", "User", "")
    End Function

    Public Function GetAppType() As String
        GetAppType = GetSetting("RenlaLix", "Style", "Type", "")
    End Function

    '--------------------- GetIndexOf --------------------------------------------
    Public Function GetIndexOf(ByRef Some As Object, ByRef InArray() As Object) As Integer

        ' Compares with Is, so it matches the same object instance, not an equal value; two
        ' separately boxed equal numbers are different objects. An empty array gives UBound -1,
        ' the loop does not run, and -1 comes back as for no match.
        Dim i As Integer

        For i = 0 To UBound(InArray)
            If Some Is InArray(i) Then Return i
        Next

        Return -1

    End Function

    Sub SetUserPath(ByVal NewSet As String)
        SaveSetting("RenlaLix", "Path", "User", NewSet)
    End Sub

    Public Function GetAppMethod() As String
        GetAppMethod = GetSetting("RenlaLix", "Style", "Method", "")
    End Function

    Sub SetAppMethod(ByVal NewSet As String)
        SaveSetting("RenlaLix", "Style", "Method", NewSet)
    End Sub


    'Get the Subject Data
    Public Function GetSubjectData(ByVal Measurement As clsMeasurement) As Dordania.Application.UnitScan.SUBJ_DATA_100
        ' Age, gender and height come from the measurement's user, while weight, exercise level
        ' and measurement type come from the measurement itself. The two IRed readings are
        ' converted to Long and the two filter readings to Single to fit the structure's fields.
        Dim user As clsUser
        Dim SD As New Dordania.Application.UnitScan.SUBJ_DATA_100

        user = Measurement.GetUser



        With SD
            .Age = user.Age
            .ExLevel = Measurement.ExLevel
            .Gender = user.Gender
            .Height = user.Height
            .MeasurementType = Measurement.MeasurementType
            .Weight = Measurement.Weight

            .sampleADs.IRed1 = CType(Measurement.IRed1, Long)
            .sampleADs.IRed2 = CType(Measurement.IRed2, Long)
            .sampleODs.filter1 = CType(Measurement.Filter1, Single)
            .sampleODs.filter2 = CType(Measurement.Filter2, Single)

        End With

        Return SD

    End Function


    ''' <summary>
    ''' Maps the stored duration value to a list position, highest value first: 4 to 0, 3 to 1, 2 to
    ''' 2, 0 to 3. Exercise_Duration_IndexToValue is its inverse. An unlisted value leaves the
    ''' function's default result, 0.
    ''' </summary>
    Public Function ExerciseDuration_ValueToIndex(ByVal Value As Integer) As Integer
        Select Case Value
            Case 4
                Return 0
            Case 3
                Return 1
            Case 2
                Return 2
            Case 0
                Return 3
        End Select

    End Function

    ''' <summary>
    ''' Same pattern over five values: 5, 4, 3, 2 and 0 map to positions 0 to 4. An unlisted value,
    ''' such as 1, gives 0. Exercise_Intensity_IndexToValue reverses it.
    ''' </summary>
    Public Function ExerciseIntensity_ValueToIndex(ByVal Value As Integer) As Integer

        Select Case Value
            Case 5
                Return 0
            Case 4
                Return 1
            Case 3
                Return 2
            Case 2
                Return 3
            Case 0
                Return 4
        End Select

    End Function

    ''' <summary>
    ''' Same five-value mapping as intensity, reversed by Exercise_Frequency_IndexToValue. An
    ''' unlisted value gives 0.
    ''' </summary>
    Public Function Exercise_Frequency_ValueToIndex(ByVal Value As Integer) As Integer

        Select Case Value
            Case 5
                Return 0
            Case 4
                Return 1
            Case 3
                Return 2
            Case 2
                Return 3
            Case 0
                Return 4
        End Select

    End Function


    ''' <summary>
    ''' Starts the file through the shell, so a document opens in its associated program. A relative
    ''' FileName is resolved against the current directory.
    ''' </summary>
    Public Function ExecuteFile(ByVal FileName As String) As Boolean
        Dim exec As New System.Diagnostics.Process

        exec.StartInfo.FileName = FileName
        exec.StartInfo.UseShellExecute = True
        exec.StartInfo.RedirectStandardOutput = False
        ' Mono opens no document itself: the desktop's opener does, given the full path.
        If Environment.OSVersion.Platform = PlatformID.Unix Then exec.StartInfo = New ProcessStartInfo("xdg-open", """" & IO.Path.GetFullPath(FileName.Replace("\", "/")) & """") With {.UseShellExecute = False}
        exec.Start()

    End Function

    ''' <summary>
    ''' Removes every .html file from the ReportsTemp folder under the current directory. Errors
    ''' such as a missing folder are caught, so callers carry on; when a debugger is attached, it
    ''' stops there.
    ''' </summary>
    Public Sub DeleteOldReports()
        Dim FileName As String

        Try
            For Each FileName In System.IO.Directory.GetFiles("ReportsTemp")
                If System.IO.Path.GetExtension(FileName) = ".html" Then System.IO.File.Delete(FileName)
            Next

        Catch ex As Exception
            System.Diagnostics.Debugger.Break()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the clinic name, address and phone placeholders from the global text store, so
    ''' DBConnectUser must be initialized first.
    ''' </summary>
    Public Sub ReplaceReportGlobalInfo(ByRef ReportTemplate As String)

        ReplaceReportValue(ReportTemplate, "ClinicName", GetTextGlobalDefault("Clinic.Name"))
        ReplaceReportValue(ReportTemplate, "ClinicAddress", GetTextGlobalDefault("Clinic.Address"))
        ReplaceReportValue(ReportTemplate, "ClinicPhone", GetTextGlobalDefault("Clinic.Phone"))

    End Sub

    Public Sub ReplaceReportValue(ByRef ReportTemplate As String, ByVal Key As String, ByVal Value As String)

        ' Placeholders take the form <=Key=>, and every occurrence is replaced. Example: Key
        ' "ClinicName" replaces "<=ClinicName=>".
        ReportTemplate = ReportTemplate.Replace("<=" & Key & "=>", Value)

    End Sub

    Public Sub ReportUnHideSegment(ByRef ReportTemplate As String, ByVal SegmentName As String)

        ' A hidden segment is wrapped as <!--Name: ... :Name--> so the browser ignores it, and
        ' removing both markers leaves its content in the page. Example: "<!--Fat:<p>x</p>:Fat-->"
        ' becomes "<p>x</p>". Segments left untouched stay hidden.
        ReportTemplate = Replace(ReportTemplate, "<!--" & SegmentName & ":", "")
        ReportTemplate = Replace(ReportTemplate, ":" & SegmentName & "-->", "")

    End Sub

    Public Sub ViewReport(ByVal ReportContent As String)

        ' Old reports are removed before the new one is written, so the file just saved is not
        ' deleted.
        DeleteOldReports()
        ExecuteFile("ReportsTemp\" & SaveReportContent(ReportContent))

    End Sub

    Public Function SaveReportContent(ByVal ReportContent As String) As String
        Dim FileName As String

        ' Builds the name from the year, then month, day, hour, minute and second as two digits
        ' each, then the millisecond count. Two calls give the same name only within the same
        ' millisecond. Now is read separately for each part.
        FileName = Now.Year.ToString() & Format(Now.Month, "00") & Format(Now.Day, "00") _
                & Format(Now.Hour, "00") & Format(Now.Minute, "00") _
                & Format(Now.Second, "00") & Format(Now.Millisecond, "") & ".html"
        WriteFileContent("ReportsTemp\" & FileName, ReportContent)

        SaveReportContent = FileName

    End Function

    ''' <summary>
    ''' Creates or overwrites the file and writes the text in StreamWriter's default UTF-8 encoding.
    ''' </summary>
    Public Sub WriteFileContent(ByVal FilePath As String, ByVal FileContent As String)
        Dim sw As New System.IO.StreamWriter(FilePath)

        sw.Write(FileContent)
        sw.Close()

    End Sub

    Public Function GetReportContent(ByVal ReportName As String) As String

        ' Templates come from the Reports folder under the program's startup path, whereas
        ' generated reports go to ReportsTemp relative to the current directory.
        Return GetFileContent(System.Windows.Forms.Application.StartupPath & "\Reports\" & ReportName & ".html")

    End Function

    Public Function GetFileContent(ByVal FilePath As String) As String
        Dim sr As System.IO.StreamReader

        sr = New System.IO.StreamReader(FilePath)
        GetFileContent = sr.ReadToEnd()
        sr.Close()

    End Function


    ''' <summary>
    ''' Inverse of Exercise_Frequency_ValueToIndex: positions 0 to 4 become 5, 4, 3, 2 and 0. Any
    ''' other position returns 0.
    ''' </summary>
    Public Function Exercise_Frequency_IndexToValue(ByVal SelectIndex As Integer) As Integer

        Select Case SelectIndex
            Case 0
                Return 5
            Case 1
                Return 4
            Case 2
                Return 3
            Case 3
                Return 2
            Case 4
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Inverse of ExerciseIntensity_ValueToIndex, with the same five values. Other positions return
    ''' 0.
    ''' </summary>
    Public Function Exercise_Intensity_IndexToValue(ByVal SelectIndex As Integer) As Integer

        Select Case SelectIndex
            Case 0
                Return 5
            Case 1
                Return 4
            Case 2
                Return 3
            Case 3
                Return 2
            Case 4
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Inverse of ExerciseDuration_ValueToIndex: positions 0 to 3 become 4, 3, 2 and 0. Other
    ''' positions return 0.
    ''' </summary>
    Public Function Exercise_Duration_IndexToValue(ByVal SelectIndex As Integer) As Integer

        Select Case SelectIndex
            Case 0
                Return 4
            Case 1
                Return 3
            Case 2
                Return 2
            Case 3
                Return 0
        End Select

    End Function

    '########## Language Functions ###########

    Public Function GetTextGlobal(ByVal Group As Integer, ByVal Key As String) As String

        ' Looks up a text entry of the global object type, with object ID 0, in the given group
        ' through DBConnectUser.
        Return clsObjectText.GetText(DBConnectUser, Global.Dordania.Global.Types.enmObjectDataType.Global, 0, Group, Key)

    End Function

    ''' <summary>
    ''' Group 0 is the group used for settings such as the clinic details and Online.Collect.
    ''' </summary>
    Public Function GetTextGlobalDefault(ByVal Key As String) As String

        Return GetTextGlobal(0, Key)

    End Function

    Public Sub SetTextGlobal(ByVal Group As Integer, ByVal Key As String, ByVal Text As String)

        clsObjectText.SetText(DBConnectUser, Global.Dordania.Global.Types.enmObjectDataType.Global, 0, Group, Key, Text)

    End Sub

    Public Sub SetTextGlobalDefault(ByVal Key As String, ByVal Text As String)

        SetTextGlobal(0, Key, Text)

    End Sub

    Public Function GetGroupsName() As System.Collections.Specialized.StringCollection

        ' Gives the distinct group names in tblUsers, sorted; grouping by the one column collapses
        ' duplicates.
        Return DBConnectUser.GetCOLByQueryString("Select GroupName From tblUsers Group By GroupName Order By GroupName")

    End Function

    Public Function GetCOMPort() As Integer
        ' The registry string, default "1", is converted to Integer on return. A stored value that
        ' is not a number makes this conversion throw.
        GetCOMPort = GetSetting("RenlaLix", "Device", "Port", "1")
    End Function

    Public Sub SetCOMPort(ByVal Port As Integer)
        SaveSetting("RenlaLix", "Device", "Port", Port.ToString())
    End Sub

    Public Function GetConnString(ByVal valDataBaseFileName As String, Optional ByVal Password As String = "") As String
        Dim str As Object

        ' Puts the file name into the {0} slot of BaseConnString and, when a password is given,
        ' appends a Password entry.
        str = String.Format(BaseConnString, valDataBaseFileName)
        If Password <> "" Then
            str &= ";Password=" & Password
        End If

        Return str

    End Function

    Public Sub InitializeDBConnect()

        ' Each connection object is created only if it is still Nothing, so repeated calls keep
        ' the existing ones. They use the connection strings fixed at module load.
        If (DBConnectStat Is Nothing) Then DBConnectStat = New Dordania.Application.DB.Direct.clsDBConnect(ConnStringStat)

        If (DBConnectUser Is Nothing) Then DBConnectUser = New Dordania.Application.DB.Direct.clsDBConnect(ConnStringUser)

    End Sub

    Public Function GetSystemMessage(ByVal MessageKey As String)
        ' Reads from the static database, so InitializeDBConnect must have run. The result is
        ' returned as Object.
        Dim msg As New clsSystemMessage(DBConnectStat)

        msg.LoadByMessageKey(MessageKey)

        Return msg.MessageContent

    End Function

    ''' <summary>
    ''' Computes a check digit. Characters 1, 3, 5... are added as digits, and characters 2, 4, 6...
    ''' are doubled and reduced by Addition; the result is 10 minus the total's last digit. Example:
    ''' "12" gives 1 plus 2*2=4, so 5, and 10-5=5. A total ending in 0 gives 10, not 0. The loop
    ''' stops at Len-1, so for odd lengths the last character is not counted. Non-digits count as 0
    ''' through Val.
    ''' </summary>
    Public Function FastCalc(ByVal st1 As String) As Integer
        Dim SumOdd As Integer
        Dim SumEven As Integer
        Dim i As Integer

        For i = 1 To Len(st1) - 1 Step 2
            SumOdd = SumOdd + Addition(CType(Val(Mid(st1, i, 1)), Integer))
            SumEven = SumEven + Addition(CType(Val(Mid(st1, i + 1, 1)) * 2, Integer))
        Next
        Return 10 - ((SumOdd + SumEven) Mod 10)

    End Function

    Private Function Addition(ByVal tmp As Integer) As Integer

        ' Values 0 to 9 pass through unchanged; larger ones become the sum of their two digits, so
        ' 14 gives 4+1 = 5. Doubled digits reach at most 18, which gives 9.
        If tmp Mod 10 = tmp Then
            Return tmp
        Else
            Addition = tmp Mod 10
            Addition += Int(tmp / 10)
        End If

    End Function

    '------------------- שבירת מחרוזת לפי תוים -----------------------------------
    Public Function GetSplitNumber(ByVal txt As String, ByVal SplitChar As Char, ByVal Number As Integer) As String
        Dim sp() As String

        ' In VB string comparison Nothing and "" are equal, so both return "" before any split. A
        ' Number beyond the last part throws.
        If txt = Nothing Then Return ""

        sp = txt.Split(SplitChar)
        Return sp(Number)

    End Function

    Public Function NumsOnly(ByVal st1 As String) As String
        Dim i As Integer

        ' Keeps the characters that IsNumeric accepts on their own and drops the rest, so "a1b2"
        ' gives "12". When nothing matches, the result stays Nothing.
        For i = 0 To st1.Length - 1
            If IsNumeric(st1.Chars(i)) Then NumsOnly = NumsOnly & (CType(st1.Chars(i), String))
        Next

    End Function


    Public Function FloatOnly(ByVal st1 As String) As String
        Dim i As Integer

        For i = 0 To st1.Length - 1
            ' And binds tighter than Or, so a digit is always kept, and a point is kept only while
            ' none has been kept yet. Example: "1.2.3" gives "1.23". InStr on the initial Nothing
            ' result returns 0, so the first point passes.
            If IsNumeric(st1.Chars(i)) Or (CType(st1.Chars(i), String) = ".") And (InStr(FloatOnly, ".") = 0) Then FloatOnly = FloatOnly & (CType(st1.Chars(i), String))
        Next

    End Function

    '------------- הבאת דרגת גמישות מטבלה -----------------
    Public Function GetElastRank(ByVal Measurement As clsMeasurement) As String
        ' Opens its own connection to Static.mdb rather than using DBConnectStat, and closes it at
        ' the end.
        Dim Gender As Integer
        Dim Age As Double
        Dim Elast As Double
        Dim ConnStr As String
        Dim db As System.Data.OleDb.OleDbConnection
        Dim com As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader

        ' איתחול הנתונים
        Gender = CType(Measurement.GetUser().Gender, Integer)
        Age = Measurement.GetUser().Age
        Elast = Measurement.ElasticityRange

        ' יצירת חיבור למסד הנתונים הקבוע עם התבניות
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=tut1;"
        db = New System.Data.OleDb.OleDbConnection(ConnStr)
        db.Open()

        ' קבלת שורת הנתונים המתאימה
        com = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblElastRank WHERE Gender=? AND Age_Min<=? AND Age_Max>? AND Value_Min<=? AND Value_Max>?", db)
        com.Parameters.AddWithValue("@Gender", Gender)
        com.Parameters.AddWithValue("@AgeMin", Age)
        com.Parameters.AddWithValue("@AgeMax", Age)
        com.Parameters.AddWithValue("@ValueMin", Elast)
        com.Parameters.AddWithValue("@ValueMax", Elast)
        dr = com.ExecuteReader
        ' The result of Read is not checked, so when no band matches, dr(6) throws. Column 6 of
        ' the matching row is the rank returned.
        dr.Read()

        ' שליחת הנתונים
        GetElastRank = CType(dr(6), String)

        ' סגירת החיבור
        dr.Close()
        db.Close()

    End Function
    '------------- הבאת דרגת כח אחיזה מטבלה -----------------
    Public Function GetHandGripRank(ByVal Measurement As clsMeasurement) As String
        ' Same lookup as GetElastRank, against tblHandGripRank with the hand-grip value.
        Dim Gender As Integer
        Dim Age As Double
        Dim HandGrip As Double
        Dim ConnStr As String
        Dim db As System.Data.OleDb.OleDbConnection
        Dim com As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader

        ' איתחול הנתונים
        Gender = CType(Measurement.GetUser().Gender, Integer)
        Age = Measurement.GetUser().Age
        HandGrip = Measurement.HandGrip

        ' יצירת חיבור למסד הנתונים הקבוע עם התבניות
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=tut1;"
        db = New System.Data.OleDb.OleDbConnection(ConnStr)
        db.Open()

        ' קבלת שורת הנתונים המתאימה
        com = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblHandGripRank WHERE Gender=? AND Age_Min<=? AND Age_Max>? AND Value_Min<=? AND Value_Max>?", db)
        com.Parameters.AddWithValue("@Gender", Gender)
        com.Parameters.AddWithValue("@AgeMin", Age)
        com.Parameters.AddWithValue("@AgeMax", Age)
        com.Parameters.AddWithValue("@ValueMin", HandGrip)
        com.Parameters.AddWithValue("@ValueMax", HandGrip)
        dr = com.ExecuteReader
        dr.Read()

        ' שליחת הנתונים
        GetHandGripRank = CType(dr(6), String)

        ' סגירת החיבור
        dr.Close()
        db.Close()

    End Function

    '------------ דרייש מטבלה --------------
    Public Function GetRDA(ByVal User As clsUser, ByVal ValueNum As Integer, Optional ByVal PregnetMode As Integer = 0) As String
        ' Adding PregnetMode to the gender code selects a different row set for the same age, so
        ' the table's Gender column carries those combined codes.
        Dim Gender As Integer
        Dim Age As Double

        Dim ConnStr As String
        Dim db As System.Data.OleDb.OleDbConnection
        Dim com As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader

        Gender = CType(User.Gender, Integer)
        Age = User.Age
        Gender += PregnetMode

        ' יצירת חיבור למסד הנתונים הקבוע עם התבניות
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=tut1;"
        db = New System.Data.OleDb.OleDbConnection(ConnStr)
        db.Open()

        ' קבלת שורת הנתונים המתאימה
        com = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblRDA WHERE Gender=? AND Age_Min<=? AND Age_Max>?", db)
        com.Parameters.AddWithValue("@Gender", Gender)
        com.Parameters.AddWithValue("@AgeMin", Age)
        com.Parameters.AddWithValue("@AgeMax", Age)

        dr = com.ExecuteReader
        ' Unlike the rank lookups, this one checks both for a row and for a null cell, and returns
        ' "" in either case. The column read is 3 + ValueNum, so ValueNum 0 reads column 3.
        If dr.Read() Then
            ' שליחת הנתונים
            If (dr(3 + ValueNum) Is System.DBNull.Value) Then
                GetRDA = ""
            Else
                GetRDA = CType(dr(3 + ValueNum), String)
            End If
        Else
            GetRDA = ""
        End If

        ' סגירת החיבור
        dr.Close()
        db.Close()

    End Function


    ''' <summary>
    ''' Same lookup as GetElastRank, against tblPushupsRank with the push-up count. A value outside
    ''' every band makes dr(6) throw.
    ''' </summary>
    Public Function GetPushupsRank(ByVal Measurement As clsMeasurement) As String
        Dim Gender As Integer
        Dim Age As Double
        Dim Pushups As Double
        Dim ConnStr As String
        Dim db As System.Data.OleDb.OleDbConnection
        Dim com As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader

        ' איתחול הנתונים
        Gender = CType(Measurement.GetUser().Gender, Integer)
        Age = Measurement.GetUser().Age
        Pushups = Measurement.Pushups

        ' יצירת חיבור למסד הנתונים הקבוע עם התבניות
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=tut1;"
        db = New System.Data.OleDb.OleDbConnection(ConnStr)
        db.Open()

        ' קבלת שורת הנתונים המתאימה
        com = New System.Data.OleDb.OleDbCommand("SELECT * FROM tblPushupsRank WHERE Gender=? AND Age_Min<=? AND Age_Max>? AND Value_Min<=? AND Value_Max>?", db)
        com.Parameters.AddWithValue("@Gender", Gender)
        com.Parameters.AddWithValue("@AgeMin", Age)
        com.Parameters.AddWithValue("@AgeMax", Age)
        com.Parameters.AddWithValue("@ValueMin", Pushups)
        com.Parameters.AddWithValue("@ValueMax", Pushups)
        dr = com.ExecuteReader
        dr.Read()

        ' שליחת הנתונים
        GetPushupsRank = CType(dr(6), String)

        ' סגירת החיבור
        dr.Close()
        db.Close()

    End Function

    '-------------------- קבל מארז של יחידת מזון, מטאבלה ----------------------

    Public Function UnitBox(ByVal foodcode As Double, ByVal ID As Double) As FoodUnitType
        Dim fu As New frmFoodUnits

        ' A zero food code means the unit is looked up by ID instead.
        If foodcode = 0 Then
            fu.LoadFromID(ID)
        Else
            fu.LoadFromCode(foodcode)
        End If
        If fu.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen weight is divided by 100, so 250 becomes 2.5. Cancelling gives weight 0
            ' and an empty name, which callers can test for.
            UnitBox.UnitWt = fu.FinalWt / 100
            UnitBox.UnitName = fu.FinalName
        Else
            UnitBox.UnitWt = 0
            UnitBox.UnitName = ""
        End If

    End Function

    '-------------------- שימושית לתפריט ----------------------
    Public Function List2Text(ByVal lst1 As System.Windows.Forms.ListBox) As String
        ' Each item is followed by a line break. An empty list returns Nothing.
        Dim i As Integer

        For i = 0 To lst1.Items.Count - 1
            List2Text &= lst1.Items.Item(i) & vbCrLf
        Next

    End Function

    ''' <summary>
    ''' Items are appended to what the list already holds, and blank lines are dropped, so an empty
    ''' item does not survive a round trip through List2Text.
    ''' </summary>
    Public Sub Text2List(ByRef lst1 As System.Windows.Forms.ListBox, ByVal txt1 As String)
        Dim txts() As String
        Dim i As Integer

        txts = Split(txt1, vbCrLf)
        For i = 0 To UBound(txts)
            ' List2Text ends each item with a line end: what follows the last is no item.
            If txts(i) <> "" Then lst1.Items.Add(txts(i))
        Next
    End Sub

    '---------------------- הכנס תאריך ---------------------------

    Function DateBox() As Date
        Dim db As New frmDateBox

        ' Cancelling returns the current date and time rather than signalling that no date was
        ' chosen.
        If db.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return db.DateValue
        Else
            Return Now()
        End If

    End Function


    '------------------- בחר מספור ברירת מחדל ------------------
    Public Sub DefaultComboIndex(ByRef cmb1 As System.Windows.Forms.ComboBox, ByVal DefaultIndex As Integer)

        ' Sets the default only when nothing is selected, so an existing choice is kept.
        If cmb1.SelectedIndex = -1 Then cmb1.SelectedIndex = DefaultIndex

    End Sub

    '------------------ צור חלון הקלטה מ6100 ------------------
    Function Show6100(ByVal Gender As Dordania.Global.Types.enmGender, ByVal Height As String, ByVal Weight As String, ByVal BirthDate As Date) As Single
        Dim i10 As New Device6100

        ' Any gender other than Male is sent as "F".
        If Gender = Global.Dordania.Global.Types.enmGender.Male Then
            i10.Sex = "M"
        Else
            i10.Sex = "F"
        End If
        i10.UsePort = CType(GetCOMPort, String)
        i10.UHeight = Height
        i10.UWeight = Weight
        i10.DDay = BirthDate.Day
        i10.DMonth = BirthDate.Month
        i10.DYear = BirthDate.Year
        ' Shown modally; Result is read after the window closes.
        i10.ShowDialog()

        Show6100 = i10.Result

    End Function

#Region "Copy Visuall Style"
    Public Sub CopyStyle(ByVal Into As System.Windows.Forms.Form)
        ' A HomeUser form is created only to read its colours, then disposed.
        Dim fu As New HomeUser

        Into.BackColor = fu.BackColor
        DoControls(Into.Controls)

        fu.Dispose()

    End Sub

    ''' <summary>
    ''' Buttons get the colours of HomeUser's btnSave and group boxes those of gpbFrame; panels, tab
    ''' controls and tab pages get the background colour only. Recursion descends only into those
    ''' four container types, so controls inside other containers keep their colours. ctl is Object,
    ''' so the property settings are late-bound. Each call builds and disposes its own HomeUser.
    ''' </summary>
    Private Sub DoControls(ByVal Into As System.Windows.Forms.Control.ControlCollection)
        Dim fu As New HomeUser
        Dim ctl As Object
        For Each ctl In Into
            If TypeOf ctl Is System.Windows.Forms.Button Then
                ctl.ForeColor = fu.btnSave.ForeColor
                ctl.BackColor = fu.btnSave.BackColor
            End If
            If TypeOf ctl Is System.Windows.Forms.GroupBox Then
                ctl.ForeColor = fu.gpbFrame.ForeColor
                ctl.BackColor = fu.gpbFrame.BackColor
                Call DoControls(ctl.Controls)
            End If
            If TypeOf ctl Is System.Windows.Forms.Panel Then
                ctl.BackColor = fu.gpbFrame.BackColor
                Call DoControls(ctl.Controls)
            End If
            If TypeOf ctl Is System.Windows.Forms.TabControl Then
                ctl.BackColor = fu.BackColor
                Call DoControls(ctl.Controls)
            End If
            If TypeOf ctl Is System.Windows.Forms.TabPage Then
                ctl.BackColor = fu.BackColor
                Call DoControls(ctl.Controls)
            End If

        Next
        fu.Dispose()

    End Sub
#End Region

    Public Function FormatTextNum(ByVal st1 As String, ByVal Style As String) As String


        ' Non-numeric text gives "" rather than an error. Example: "3.14159" with style "0.00"
        ' gives "3.14".
        If IsNumeric(st1) Then
            Return Format(Val(st1), Style)
        Else
            Return ""
        End If

    End Function

    Public Function GetSelectedIndex(ByVal lstv1 As System.Windows.Forms.ListView)

        ' Gives the index of the first selected item, or -1 when nothing is selected. The return
        ' type is Object.
        If lstv1.SelectedItems.Count = 0 Then
            Return -1
        Else
            Return lstv1.SelectedItems(0).Index
        End If

    End Function
    '-------------------- רישום אונליין ------------------
    Public Function RegOnline(ByVal UserID As String, ByVal Pass As String) As Boolean
        Dim Status As String
        Dim PC As String

        RegOnline = False
        ' The stored type is cleared before the check so that a failed registration leaves none.
        ' CheckOK writes the new type on success.
        PC = Global.Dordania.Application.Protect.clsService.GetWindowsSerial
        SaveSetting("RenlaLix", "Style", "Type", "")
        Status = CheckOK(UserID, Pass, PC)
        Select Case Status
            Case "NONE"
                MsgBox("שם המשתמש או הסיסמה שגויים או שהמשתמש אינו קיים")
            Case "WAIT"
                MsgBox("שם המשתמש טרם אושר להפעלת התוכנה")
            Case "BADPC"
                MsgBox("שם המשתמש הופעל תחת מחשב אחר")
            Case "OK"
                MsgBox("ניתן כעת להשתמש בתוכנה")
                ' GetAppType is read after CheckOK has stored the type, so the protect code is
                ' built from this machine's serial and the newly granted type.
                Global.Dordania.Application.Protect.clsService.SetPresetCodeWord(PC)
                Global.Dordania.Application.Protect.clsService.SetProtectCode(Global.Dordania.Application.Protect.clsService.GetDordaniaProtectCode(PC, mdlGlobal.GetAppType))
                RegOnline = True
            Case Else
                MsgBox("התרחשה שגיאה לא ידועה או בעיית התחברות לאינטרנט")
        End Select

    End Function

    Public Function CheckOK(ByVal UserID As String, ByVal UserPass As String, ByVal PC As String) As String
        Dim stt As Object

        ' Any error, including a failed download, jumps to KillErr. A reply matching none of the
        ' words also falls through to that label and returns "Error".
        On Error GoTo KillErr
        stt = GetWebText("http://www.registration.example/CHECK-OK.asp?ID=" & UserID & "&Pass=" & UserPass & "&PC=" & PC)
        stt = UCase(stt)
        ' The reply is upper-cased and searched in this order, so a reply holding both NONE and OK
        ' counts as NONE. When several type words appear, the last SaveSetting wins: SPORT over
        ' DIET over HOME.
        If InStr(stt, "NONE") Then Return "NONE"
        If InStr(stt, "WAIT") Then Return "WAIT"
        If InStr(stt, "BADPC") Then Return "BADPC"
        If InStr(stt, "OK") Then
            If InStr(stt, "HOME") Then SaveSetting("RenlaLix", "Style", "Type", "Home")
            If InStr(stt, "DIET") Then SaveSetting("RenlaLix", "Style", "Type", "Diet")
            If InStr(stt, "SPORT") Then SaveSetting("RenlaLix", "Style", "Type", "Sport")
            Return "OK"
        End If

KillErr:
        Return "Error"

    End Function

    Public Function GetWebText(ByVal stLink As String) As String
        Dim wbc As New Net.WebClient
        Dim str As String
        Dim data() As Byte

        data = wbc.DownloadData(stLink)

        ' Decoded as ASCII, so bytes above 127 become question marks. The words CheckOK searches
        ' for are plain ASCII.
        str = System.Text.Encoding.ASCII.GetString(data)

        Return str

    End Function

    '-------------------- חישובים שונים של הרכב גוף ------------------------
    Function CalcFatFromWaist(ByVal Gender As Global.Dordania.Global.Types.enmGender, ByVal Weight As Double, ByVal Waist As Double) As Double

        ' Centimetres become inches and kilograms become pounds before the formula. Example: a man
        ' at 90 cm and 80 kg gives 35.43 in and 176.21 lb. Then -98.42 + 147.05 - 14.45 = 34.18,
        ' and 34.18 divided by 176.21, times 100, gives 19.4. FormatNumber rounds to one decimal,
        ' and the string is converted back to Double.
        Waist = Waist / 2.54
        Weight = Weight / 0.454

        If Gender = Global.Dordania.Global.Types.enmGender.Male Then
            CalcFatFromWaist = FormatNumber(((-98.42 + (4.15 * Waist) - (0.082 * Weight)) / Weight) * 100, 1)
        Else
            CalcFatFromWaist = FormatNumber(((-76.76 + (4.15 * Waist) - (0.082 * Weight)) / Weight) * 100, 1)
        End If

    End Function

    ''' <summary>
    ''' Each of the four gender and age branches uses a different set of girths. The optional girths
    ''' default to 0, so an omitted girth that a branch needs contributes nothing. Age 18 uses the
    ''' adult formulas, and any gender other than Female takes the male branch.
    ''' </summary>
    Public Function CalcFatFromScopes(ByVal Gender As Global.Dordania.Global.Types.enmGender, ByVal Age As Double, ByVal FOREARM As Double, ByVal ABDOMEN As Double, Optional ByVal BUTTOCKS As Double = 0, Optional ByVal THIGH As Double = 0, Optional ByVal ARM As Double = 0) As Double

        If Gender = Global.Dordania.Global.Types.enmGender.Female Then
            If Age < 18 Then
                CalcFatFromScopes = ((ABDOMEN * 0.5263 + THIGH * 0.8192 - FOREARM * 1.6968) - 19.6)
            Else
                CalcFatFromScopes = ((ABDOMEN * 0.4674 + THIGH * 0.4868 - FOREARM * 0.5693) - 19.6)
            End If
        Else
            If Age < 18 Then
                CalcFatFromScopes = ((ARM * 1.4571 + ABDOMEN * 0.5166 - FOREARM * 2.1377) - 10.2)
            Else
                CalcFatFromScopes = ((BUTTOCKS * 0.4125 + ABDOMEN * 0.3526 - FOREARM * 1.1819) - 15)
            End If
        End If

    End Function

    Function GetGlucoseUnits(ByVal Index As Integer) As String

        ' 0 and 1 are the two units shown; other indexes give "".
        Select Case Index
            Case 0
                GetGlucoseUnits = "mg/dl"
            Case 1
                GetGlucoseUnits = "mmol"
            Case Else
                Return ""
        End Select


    End Function

    '--------------- שמות לייבלים ---------------------

    Function GetLabelName(ByVal CurrentUser As clsUser, ByVal Num As Integer, Optional ByVal DefText As String = "") As String

        ' Stored under a separate registry application name and keyed by user ID, so each user
        ' keeps their own label names.
        Return GetSetting("TelreRia", "FoodBuild", CurrentUser.UserID & "\" & "NameLabel" & Num, DefText)

    End Function

    Sub SetLabelName(ByVal CurrentUser As clsUser, ByVal Num As Integer, ByVal NewText As String)

        SaveSetting("TelreRia", "FoodBuild", CurrentUser.UserID & "\" & "NameLabel" & Num, NewText)

    End Sub

    '----------------------- פיסת השומן --------------------
    Function FromCaliper(ByVal Gender As Global.Dordania.Global.Types.enmGender, _
                            ByVal Age As Double, _
                            ByRef Owner As System.Windows.Forms.Form) As Double
        ' Shown modally over Owner; the fat value is read after the window closes.
        Dim frm1 As New DeviceCaliper


        frm1.CurrentGender = Gender
        frm1.CurrentAge = Age
        frm1.ShowDialog(Owner)
        Return (frm1.GetFat)

    End Function

    Function ExFrequency_Name(ByVal ExerciseFrequency As Double) As String

        ' The Double is narrowed to Integer on the call, using VB's rounding to even, so 2.5
        ' becomes 2. Unlisted values map to position 0 and so get the first text.
        Select Case Exercise_Frequency_ValueToIndex(ExerciseFrequency)
            Case 0
                Return "יומי או כמעט כל יום"
            Case 1
                Return "3 עד 5 פעמים בשבוע"
            Case 2
                Return "פעם עד פעמיים בשבוע"
            Case 3
                Return "מספר פעמים בחודש"
            Case 4
                Return "פחות מפעם בחודש"
        End Select

    End Function

    Function ExIntensity_Name(ByVal ExerciseIntensity As Double) As String

        ' Same narrowing and mapping as ExFrequency_Name, through the intensity table.
        Select Case ExerciseIntensity_ValueToIndex(ExerciseIntensity)
            Case 0
                Return "קשה"
            Case 1
                Return "קשה מתון"
            Case 2
                Return "מתון"
            Case 3
                Return "מתון קל"
            Case 4
                Return "קל"
        End Select

    End Function

    Function ExDuration_Name(ByVal ExerciseDuration As Double) As String

        ' Same narrowing and mapping, through the four-value duration table.
        Select Case ExerciseDuration_ValueToIndex(ExerciseDuration)
            Case 0
                Return "מעל 30 דקות"
            Case 1
                Return "בין 20-30 דקות"
            Case 2
                Return "בין 10-20 דקות"
            Case 3
                Return "מתחת ל 10 דקות"
        End Select

    End Function


    Function DaActivity_Name(ByVal DailyActivity As Double) As String


        ' Only values 2, 3 and 4 have names; other values return Nothing.
        Select Case DailyActivity
            Case 2
                Return "קל"
            Case 3
                Return "מתון"
            Case 4
                Return "קשה"
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Stia is the tolerance: differences up to it count as equal. Example: A 10, B 7 and Stia 2
    ''' give -1; A 7 and B 10 give 1; A 10 and B 9 give 0.
    ''' </summary>
    Function WhichBigger(ByVal SideA As Double, ByVal SideB As Double, ByVal Stia As Double) As Integer
        '-1 - A
        '1 - B
        '0 - same

        If Math.Abs(SideA - SideB) <= Stia Then
            Return 0
        Else
            If (SideA - SideB) > Stia Then
                Return -1
            Else
                If (SideA - SideB) < Stia Then
                    Return 1
                Else
                End If
            End If
        End If

    End Function

    '--------------------- בדוק אם יש משהו בשם הארוחה, ------------------------------------
    Function MealNameFormat(ByVal st1 As String, Optional ByVal ShowAlternative As Boolean = False)


        ' "^^^" separates an alternative and "###" starts a note. With ShowAlternative, both
        ' become HTML line breaks with labels; without it, the text is cut at the first marker.
        ' "^^^" is handled first, so when cutting, a note after the alternative goes too. Example:
        ' "Rice^^^Pasta###no salt" gives "Rice".
        If InStr(st1, "^^^") Then
            If ShowAlternative Then
                st1 = Replace(st1, "^^^", "<br>&nbsp;&nbsp;&nbsp;&nbsp; או- &nbsp;")
            Else
                st1 = Mid(st1, 1, InStr(st1, "^^^") - 1)
            End If
        End If

        If InStr(st1, "###") Then
            If ShowAlternative Then
                st1 = Replace(st1, "###", "<br>&nbsp;&nbsp;&nbsp;&nbsp; הערה: &nbsp;")
            Else
                st1 = Mid(st1, 1, InStr(st1, "###") - 1)
            End If
        End If

        Return st1

    End Function

    Function MealCommentFormat(ByVal st1 As String) As String

        ' Returns what follows the first "###", or "" when there is no note. It pairs with the cut
        ' in MealNameFormat.
        If InStr(st1, "###") = 0 Then Return "" Else Return Mid(st1, InStr(st1, "###") + 3)

    End Function

    Public Function Has_HighCholesterolTotal(ByVal Measurement As clsMeasurement) As Boolean

        ' A zero total means no reading and gives False, even if LDL is high. Otherwise an LDL
        ' above 130 also makes this True, so total 180 with LDL 140 returns True.
        If Measurement.CholesterolTotal = 0 Then
            Return False
        ElseIf Measurement.CholesterolTotal > 200 Or Measurement.CholesterolLDL > 130 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Has_HighCholesterolLDL(ByVal Measurement As clsMeasurement) As Boolean

        ' Strictly above 130, whereas Est_CholesterolLDL labels 130 itself as high.
        If Measurement.CholesterolLDL = 0 Then
            Return False
        ElseIf Measurement.CholesterolLDL > 130 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Has_HighTrig(ByVal Measurement As clsMeasurement) As Boolean

        ' No zero test is needed here, since 0 is not above 150.
        If Measurement.Trig > 150 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Has_HighPressure(ByVal Measurement As clsMeasurement) As Boolean

        ' Both readings are required: either one being zero gives False. The limits here are
        ' inclusive, so 130/80 counts as high.
        If Measurement.SystolicPressure = 0 Then
            Return False
        ElseIf Measurement.DiastolicPressure = 0 Then
            Return False
        ElseIf Measurement.SystolicPressure >= 130 Or Measurement.DiastolicPressure >= 85 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Has_HighGlucose(ByVal Measurement As clsMeasurement) As Boolean

        ' True for readings outside 74 to 100 in either direction, so a low value such as 70 also
        ' returns True.
        If Measurement.Glucose = 0 Then
            Return False
        ElseIf Measurement.Glucose > 100 Or Measurement.Glucose < 74 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Zero is shown as "-" for no reading. Values from 110 to 200 inclusive are normal.
    ''' </summary>
    Function Est_CholesterolTotal(ByVal Measurement As clsMeasurement) As String

        If Measurement.CholesterolTotal = 0 Then
            Return "-"
        ElseIf Measurement.CholesterolTotal > 200 Then
            Return "גבוה"
        ElseIf Measurement.CholesterolTotal < 110 Then
            Return "נמוך"
        Else
            Return "תקין"
        End If

    End Function

    ''' <summary>
    ''' 130 and above is high; below 40 is low.
    ''' </summary>
    Function Est_CholesterolLDL(ByVal Measurement As clsMeasurement) As String

        If Measurement.CholesterolLDL = 0 Then
            Return "-"
        ElseIf Measurement.CholesterolLDL >= 130 Then
            Return "גבוה"
        ElseIf Measurement.CholesterolLDL < 40 Then
            Return "נמוך"
        Else
            Return "תקין"
        End If

    End Function

    ''' <summary>
    ''' The low limit depends on the user's gender: 50 for women and 40 for men. A gender that is
    ''' neither gives normal.
    ''' </summary>
    Function Est_CholesterolHDL(ByVal Measurement As clsMeasurement) As String

        If Measurement.CholesterolHDL = 0 Then
            Return "-"
        ElseIf Measurement.GetUser.Gender = Global.Dordania.Global.Types.enmGender.Female And Measurement.CholesterolHDL < 50 Then
            Return "נמוך"
        ElseIf Measurement.GetUser.Gender = Global.Dordania.Global.Types.enmGender.Male And Measurement.CholesterolHDL < 40 Then
            Return "נמוך"
        Else
            Return "תקין"
        End If

    End Function

    ''' <summary>
    ''' Below 10 is low; above 150 is high.
    ''' </summary>
    Function Est_Trig(ByVal Measurement As clsMeasurement) As String

        If Measurement.Trig = 0 Then
            Return "-"
        ElseIf Measurement.Trig > 150 Then
            Return "גבוה"
        ElseIf Measurement.Trig < 10 Then
            Return "נמוך"
        Else
            Return "תקין"
        End If

    End Function

    ''' <summary>
    ''' Normal needs both readings below 130/85, and high needs systolic 140 or more or diastolic 90
    ''' or more. Anything between is borderline. Example: 135/80 is borderline and 125/92 is high.
    ''' </summary>
    Function Est_Pressure(ByVal Measurement As clsMeasurement) As String

        If Measurement.SystolicPressure = 0 Then
            Return "-"
        ElseIf Measurement.DiastolicPressure = 0 Then
            Return "-"
        ElseIf Measurement.SystolicPressure < 130 And Measurement.DiastolicPressure < 85 Then
            Return "תקין"
        ElseIf Measurement.SystolicPressure >= 140 Or Measurement.DiastolicPressure >= 90 Then
            Return "גבוה"
        Else
            Return "גבולי"
        End If
    End Function

    ''' <summary>
    ''' 74 to 100 inclusive is normal.
    ''' </summary>
    Function Est_Glucose(ByVal Measurement As clsMeasurement) As String

        If Measurement.Glucose = 0 Then
            Return "-"
        ElseIf Measurement.Glucose > 100 Then
            Return "גבוה"
        ElseIf Measurement.Glucose < 74 Then
            Return "נמוך"
        Else
            Return "תקין"
        End If

    End Function
    '------------------- Convert Zero to Null ------------------
    Public Function Zero2Null(ByVal Num1 As Double) As String

        ' Zero is shown as blank rather than "0".
        If Num1 = 0 Then
            Return ""
        Else
            Return CType(Num1, String)
        End If

    End Function
    '----------------------- ספור כמה תווים מתוך כמות אולי מכילה מחרוזת --------------------------
    Public Function CountChar(ByVal Ch As Char, ByVal St As String) As Integer
        ' Counts the occurrences of Ch; an empty string gives 0.
        Dim i As Integer

        CountChar = 0
        For i = 1 To St.Length
            If CType(Ch, String) = Mid(St, i, 1) Then
                CountChar = CountChar + 1
            End If
        Next

    End Function

    '----------------------- ביקור הבא, דע אם למלא -----------------------------------------
    Public Function NextVisitFormat(ByVal Measurement As clsMeasurement, Optional ByVal NamedFormat As Microsoft.VisualBasic.DateFormat = DateFormat.GeneralDate) As String

        ' An OLE Automation value of 0 marks an unset date. A next visit on or before the
        ' measurement's own date also gives "-".
        If Measurement.NextVisit.ToOADate = 0 Then
            Return "-"
        ElseIf Measurement.NextVisit.ToOADate <= Measurement.AddDate.ToOADate Then
            Return "-"
        Else
            Return FormatDateTime(Measurement.NextVisit, NamedFormat)
        End If

    End Function

    '-------------------- בדיקת עדכון אונליין --------------------
    Public Function OnlineUpdate(ByVal ID As Double, Optional ByVal MsgName As String = "") As Boolean
        ' OnlineSend.txt under the startup path holds IDs, each followed by a semicolon.
        Dim Stt As System.IO.StreamReader
        Dim Txt As Object

        Stt = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & "\OnlineSend.txt")
        Txt = Stt.ReadToEnd()
        Stt.Close()
        ' The ID is turned into text and searched for as a substring, so it also counts as present
        ' when it appears inside a longer stored ID. The function returns True only in this
        ' branch; an ID added below still returns False.
        If InStr(Txt, ID) Then
            OnlineUpdate = True
        Else
            ' The user is asked only when the global setting Online.Collect is "1". On Yes, the
            ' file is rewritten with the old content plus this ID and a semicolon.
            If mdlGlobal.GetTextGlobalDefault("Online.Collect") = "1" Then
                If MsgBox("?האם להוסיף את הלקוח " & MsgName & " אל עדכוני לקוחות אולניין לשליחה", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Stw As New System.IO.StreamWriter(System.Windows.Forms.Application.StartupPath & "\OnlineSend.txt")
                    Stw.Write(Txt & ID & ";")
                    Stw.Close()
                End If
            End If
        End If

    End Function

    Public Sub ReColumn(ByVal lstView As System.Windows.Forms.ListView)
        Dim RestWidth As Integer
        Dim Info As System.Windows.Forms.ColumnHeader

        ' Starting from minus the first column's width and adding every column leaves the width of
        ' the others. Example: a list 500 wide with columns of 100, 150 and 120 gives RestWidth
        ' 270 and a first column of 500 - 270 - 27 = 203. When the result is not positive, the
        ' column is set to 0.
        RestWidth = -lstView.Columns(0).Width
        For Each Info In lstView.Columns

            RestWidth += Info.Width
        Next

        If lstView.Width - RestWidth - 27 > 0 Then
            lstView.Columns(0).Width = lstView.Width - RestWidth - 27
        Else
            lstView.Columns(0).Width = 0
        End If

    End Sub

    '------------------ Days -----------------
    Public Function GetActDay(ByVal txtActDays() As String, ByVal DayNum As Integer) As String

        ' Days are indexed from 0; an out-of-range DayNum throws.
        Return txtActDays(DayNum)

    End Function

    Public Function GetActLineCount(ByVal txtActDay As String) As Double
        Dim txts() As String

        ' A day holds activity lines separated by "|". Splitting "" gives one empty part, so an
        ' empty day counts as one line, which the duration and calorie readers turn into 0.
        txts = Split(txtActDay, "|")
        Return UBound(txts) + 1

    End Function

    Public Function GetActLine(ByVal txtActDay As String, ByVal Index As Integer) As String

        Return GetSplitNumber(txtActDay, "|", Index)

    End Function

    ''' <summary>
    ''' Field 2 of a ";"-separated activity line is the duration, returned as text. An empty line
    ''' returns 0.
    ''' </summary>
    Public Function GetDurationFromActLine(ByVal txtActLine As String)

        If txtActLine = "" Then Return 0
        Return GetSplitNumber(txtActLine, ";", 2)

    End Function

    ''' <summary>
    ''' Returns field 4. An empty line returns "" through GetSplitNumber.
    ''' </summary>
    Public Function GetPValFromActLine(ByVal txtActLine As String)

        Return GetSplitNumber(txtActLine, ";", 4)

    End Function


    ''' <summary>
    ''' Field 3 is the calorie figure, taken as stored; Weight does not change the result.
    ''' </summary>
    Public Function GetCalFromActLine(ByVal txtActLine As String, ByVal Weight As Double) As Double

        If txtActLine = "" Then Return 0
        Return GetSplitNumber(txtActLine, ";", 3)

    End Function

    ''' <summary>
    ''' Example: "a;b;30;120|c;d;15;60" has two lines with calories 120 and 60, so this returns 180,
    ''' and SumDurationActDay returns 45.
    ''' </summary>
    Public Function SumCalActDay(ByVal txtActDay As String, ByVal Weight As Double) As Double
        Dim i As Integer

        For i = 0 To GetActLineCount(txtActDay) - 1
            SumCalActDay += GetCalFromActLine(GetActLine(txtActDay, i), Weight)
        Next

    End Function

    Public Function SumDurationActDay(ByVal txtActDay As String) As Double
        Dim i As Integer

        For i = 0 To GetActLineCount(txtActDay) - 1
            ' The text durations are converted to Double as they are added.
            SumDurationActDay += GetDurationFromActLine(GetActLine(txtActDay, i))
        Next

    End Function


    Public Function SumCalActWeek(ByVal txtActDays() As String, ByVal Weight As Double) As Double
        Dim i As Integer

        ' Reads days 0 to 6, so the array needs at least seven entries.
        For i = 0 To 6
            SumCalActWeek += SumCalActDay(txtActDays(i), Weight)
        Next

    End Function

End Module
