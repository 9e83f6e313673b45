' Collects fitness-test inputs through input boxes and turns them into an aerobic capacity value,
' a rank string and a target pulse, kept in the public fields. Each button handler runs one test.
' Button1_Click and Button2_Click look values up in tables of a Jet database: one by age and 2000
' run time, the other by age, gender and a training-volume level through Vo2MaxByDivuah. The other
' handlers apply fixed formulas, and Button5_Click scales its result by MekademAstrand's age
' factor. Measurement must be set before any button is clicked, because every handler reads the
' user or the pulse from it. A handler sets DialogResult to OK and closes the form only after
' assigning its results, so cancelled or rejected input leaves the fields untouched.
Imports Dordania.Global.Types

Public Class frmAerobicTest
    ''' <summary>
    ''' Stays -1 until a handler completes. Handlers assign Double results to this Integer field, so
    ''' each value is rounded to the nearest whole number, with ties going to even.
    ''' </summary>
    Public AerobicVo2Max As Integer = -1
    ''' <summary>
    ''' Also -1 until a handler completes, and rounded to a whole number in the same way as
    ''' AerobicVo2Max.
    ''' </summary>
    Public AerobicTargetPulse As Integer = -1
    Public AerobicRank As String
    ''' <summary>
    ''' Read by every handler for the user's age, gender, weight and stored pulse, so it must be
    ''' assigned before the form is used.
    ''' </summary>
    Public Measurement As Dordania.Application.DB.Interface.clsMeasurement

    ''' <summary>
    ''' Finds the first tblByDivuah row whose age band contains xAge, with Age_Min inclusive and
    ''' Age_Max exclusive, and whose Gender column equals the gender's integer value. It then
    ''' returns the column selected by xLevel.
    ''' </summary>
    Private Function Vo2MaxByDivuah(ByVal xAge As Double, ByVal xGender As enmGender, ByVal xLevel As enmLevel) As Double
        'Vo2Max CONSTS 
        Dim cstTableVo2Max As String = "tblByDivuah"

        Dim cstFieldAgeMin As String = "Age_Min"
        Dim cstFieldAgeMax As String = "Age_Max"
        Dim cstFieldGender As String = "Gender"

        'Connecting the DataBase 
        Dim xConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<db-password>;"
        Dim xConnect As New OleDb.OleDbConnection(xConString)
        Using xConnect

            'Select the Table which holds the Vo2Max table 
            xConnect.Open()
            ' Only table and column names are concatenated, and all of them come from the
            ' constants above. OleDb binds the ? markers by position, not by the @ names, so the
            ' AddWithValue calls must stay in the order AgeMin, AgeMax, Gender.
            Dim xSelectVo2MaxCommand As New OleDb.OleDbCommand("SELECT * FROM " & cstTableVo2Max & " WHERE " & cstFieldAgeMin & "<=? AND " & cstFieldAgeMax & ">? AND " & cstFieldGender & "=?", xConnect)
            xSelectVo2MaxCommand.Parameters.AddWithValue("@AgeMin", xAge)
            xSelectVo2MaxCommand.Parameters.AddWithValue("@AgeMax", xAge)
            xSelectVo2MaxCommand.Parameters.AddWithValue("@Gender", CInt(xGender))
            Dim xVo2MaxReader As OleDb.OleDbDataReader
            xVo2MaxReader = xSelectVo2MaxCommand.ExecuteReader()
            Using xVo2MaxReader

                'Analyze the rules and calculate Vo2Max 
                If Not xVo2MaxReader.Read() Then
                    Return Double.NaN
                End If

                ' The level columns follow the first four columns, read by ordinal, so the table's column
                ' order is part of the contract. Only the first matching row is used. With no match, Read
                ' returns False and NaN is returned.
                Return CDbl(xVo2MaxReader.Item(4 + CInt(xLevel)))
            End Using
        End Using

    End Function

    ''' <summary>
    ''' 2000 run test. It accepts ages from 20 up to but not including 50 and asks for resting pulse
    ''' and run time. It then finds the tblRun2000 row whose age band and run-time band both contain
    ''' the inputs, with lower bounds inclusive and upper bounds exclusive.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Analyze the run time client, calculate Vo2Max and target pulse according to the rule table 
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xRunTime As Double 'משך זמן ריצת 2000 בדקות רצף 
        Dim xVo2Max As Double
        Dim xLevel As Double '(מקדם (על פי רמת מתאמן
        Dim xPulse As Double = Measurement.Pulse

        If xAge >= 50 Or xAge < 20 Then
            MsgBox("מבחן זה מיועד לנבדקים מגיל 20 עד גיל 50 בלבד")
        Else
            Dim sans As String = "-1"
            sans = InputBox("ציין דופק במנוחה", , xPulse)

            ' InputBox returns an empty string on Cancel, and IsNumeric rejects it. So Cancel, a
            ' literal -1, non-numeric text or a literal 0 all end the handler silently, while
            ' entries such as 0.0 or other negative numbers pass. The same pattern guards every
            ' prompt in the handlers except Button5_Click.
            If sans = "-1" Or IsNumeric(sans) = False Then
                Exit Sub
            ElseIf sans = "0" Then
                Exit Sub
            End If
            ' CSng narrows the text to Single before it widens to Double, so an entry keeps only
            ' about seven significant digits.
            xPulse = CSng(sans)

            sans = "-1"
            sans = InputBox("ציין תוצאת ריצת 2000 בדקות")

            If sans = "-1" Or IsNumeric(sans) = False Then
                Exit Sub
            ElseIf sans = "0" Then
                Exit Sub
            End If
            xRunTime = CSng(sans)

            'Vo2Max CONSTS 
            Dim cstTableRun2000 As String = "tblRun2000"

            Dim cstFieldAgeMin As String = "Age_Min"
            Dim cstFieldAgeMax As String = "Age_Max"
            Dim cstFieldRunMin As String = "Run_Min"
            Dim cstFieldRunMax As String = "Run_Max"

            'Connecting the DataBase 
            Dim xConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Static.mdb;Jet OLEDB:Database Password=<db-password>;"
            Dim xConnect As New OleDb.OleDbConnection(xConString)
            Using xConnect


                'Select the Table which holds the rules 
                xConnect.Open()
                ' The four parameters below bind by position to the ? markers in the order AgeMin,
                ' AgeMax, RunMin, RunMax.
                Dim xSelectVo2MaxCommand As New OleDb.OleDbCommand("SELECT * FROM " & cstTableRun2000 & " WHERE " & cstFieldAgeMin & "<=? AND " & cstFieldAgeMax & ">? AND " & cstFieldRunMin & "<=? AND " & cstFieldRunMax & ">?", xConnect)
                xSelectVo2MaxCommand.Parameters.AddWithValue("@AgeMin", xAge)
                xSelectVo2MaxCommand.Parameters.AddWithValue("@AgeMax", xAge)
                xSelectVo2MaxCommand.Parameters.AddWithValue("@RunMin", xRunTime)
                xSelectVo2MaxCommand.Parameters.AddWithValue("@RunMax", xRunTime)
                Dim xVo2MaxReader As OleDb.OleDbDataReader
                xVo2MaxReader = xSelectVo2MaxCommand.ExecuteReader()
                Using xVo2MaxReader


                    'Analyze the VO2Max rules and calculate Vo2Max 
                    If Not xVo2MaxReader.Read() Then
                        MsgBox("תוצאת הריצה אינה נמצאת בטבלת הנתונים")
                        Exit Sub
                    End If


                    ' Columns are read by ordinal: 5 feeds AerobicVo2Max, 6 feeds AerobicRank and
                    ' 7 is the coefficient in the target-pulse formula. Reordering the table's
                    ' columns would silently change the results.
                    xVo2Max = xVo2MaxReader.Item(5)
                    AerobicRank = xVo2MaxReader.Item(6)
                    xLevel = xVo2MaxReader.Item(7)
                    'Analyze and calculate the target pulse 
                    xPulse = xPulse + xLevel * (220 - xAge - xPulse)

                    AerobicVo2Max = xVo2Max
                    ' The target pulse is rest + coefficient × (220 − age − rest). For example,
                    ' rest 60, age 30 and coefficient 0.7 give 60 + 0.7 × 130 = 151.
                    AerobicTargetPulse = xPulse

                    ' Also closed when leaving the Using blocks on any path.
                    xVo2MaxReader.Close()
                    xConnect.Close()
                End Using
            End Using

            ' Reached only after a matching row is found. Every earlier Exit Sub leaves
            ' DialogResult unset and the form open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Training-volume test. It asks for resting pulse, sessions per week, minutes per session and
    ''' months of activity, and turns them into a score. The score picks the level and a coefficient
    ''' of 0.65, 0.8 or 0.9, and Vo2MaxByDivuah supplies VO2max for that level.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Analyze the client's details, calculate Vo2Max and target pulse 

        Dim xAge As Double = Measurement.GetUser.Age
        Dim xGender As Double = Measurement.GetUser.Gender
        Dim xLevel, xVo2Max As Double
        Dim xRank As String
        Dim xPulse As Double = Measurement.Pulse

        'get exercise time details 
        Dim xPulseInMinute, xTimesInWeek, xMinutesInPulse, xMonthsInYear As Double

        'ask the rest's pulse 
        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        'ask how many sessions in a week 
        sans = "-1"
        sans = InputBox("מספר אימונים בשבוע", )

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xTimesInWeek = CSng(sans)

        'ask minutes in a session 
        sans = "-1"
        sans = InputBox("משך האימון בדקות")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xMinutesInPulse = CSng(sans)

        'ask for amount of months 
        sans = "-1"
        sans = InputBox("מספר חודשי פעילות רצופה")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xMonthsInYear = CSng(sans)

        'Calculate pulse (רמת דופק) 
        xPulseInMinute = xTimesInWeek * (xMinutesInPulse / 10) * xMonthsInYear

        'Analyze the rules and calculate 
        If xPulseInMinute < 9 Then
            ' The score is sessions × (minutes / 10) × months. For example, 3 × (30 / 10) × 3 = 27
            ' is above 9 and selects the high level. A score of exactly 9, such as 1 × 3 × 3,
            ' selects medium, and anything below 9 selects low.
            xRank = "נמוך"
            xVo2Max = Vo2MaxByDivuah(xAge, xGender, enmLevel.Low)
            xLevel = 0.65

        End If

        If xPulseInMinute = 9 Then
            xRank = "בינוני"

            xVo2Max = Vo2MaxByDivuah(xAge, xGender, enmLevel.Medium)
            xLevel = 0.8
        End If

        If xPulseInMinute > 9 Then
            xRank = "גבוה"
            'Analyze Vo2Max 
            xVo2Max = Vo2MaxByDivuah(xAge, xGender, enmLevel.High)
            xLevel = 0.9
        End If

        ' Vo2MaxByDivuah returns NaN when no row matches the user's age and gender, and in that
        ' case none of the public fields are assigned.
        If Double.IsNaN(xVo2Max) Then
            MsgBox("לא נמצאו נתונים מתאימים לגיל ולמין הנבדק")
            Exit Sub
        End If

        'Analyze and calculate the target pulse 
        xPulse = xPulse + xLevel * (220 - xAge - xPulse)

        ' Same target-pulse form as Button1_Click. For example, rest 60, age 40 and the high
        ' coefficient 0.9 give 60 + 0.9 × 120 = 168.
        AerobicVo2Max = xVo2Max
        AerobicRank = xRank
        AerobicTargetPulse = xPulse
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    ''' <summary>
    ''' Speed formula: VO2max = base − 0.1938 × weight + 4.47 × (km/h ÷ 1.609, which is mph) −
    ''' 0.1453 × resting pulse. The base is 61.132 for males and 54.07 for females. For example, a
    ''' male of 80 kg at 10 km/h with pulse 60 gives 45.628 + 27.781 − 8.718 ≈ 64.69, which is
    ''' stored as 65.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xGender As enmGender = Measurement.GetUser.Gender
        ' Weight is read through DirectCast to clsUserDB, so GetUser must return that type here
        ' and in the other handlers that read weight, or InvalidCastException is thrown.
        Dim xWeight As Double = DirectCast(Measurement.GetUser, Dordania.Application.DB.Direct.clsUserDB).Weight
        Dim xPulse As Double = Measurement.Pulse
        Dim xPace As Double

        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        sans = "-1"
        sans = InputBox("מהירות בקמ""ש")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPace = CSng(sans)

        ' A gender other than Male or Female matches neither case, and AerobicVo2Max keeps its
        ' previous value, initially -1.
        Select Case xGender
            Case enmGender.Male

                AerobicVo2Max = (61.132 - (0.1938 * xWeight) + (4.47 * xPace / 1.609) - (0.1453 * xPulse))

            Case enmGender.Female
                AerobicVo2Max = (54.07 - (0.1938 * xWeight) + (4.47 * xPace / 1.609) - (0.1453 * xPulse))

        End Select
        ' Here the target pulse is 220 − age − resting pulse, with no coefficient and without
        ' adding the resting pulse back. For example, age 30 and rest 60 give 130, and the later
        ' formula handlers use the same expression.
        AerobicTargetPulse = 220 - xAge - xPulse
        ' The formula tests have no rank table, so each of them stores this same fixed rank text.
        AerobicRank = "חסר"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xPulse As Double = Measurement.Pulse

        Dim xHours As Double

        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        sans = "-1"
        sans = InputBox("(זמן בדקות (שבר עשרוני")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xHours = CSng(sans)


        ' A cubic in the entered time. For example, an entry of 10 gives 14.8 − 13.79 + 45.1 − 1.2
        ' = 44.91, which is stored as 45.
        AerobicVo2Max = 14.8 - (1.379 * xHours) + (0.451 * (xHours ^ 2)) - (0.0012 * (xHours ^ 3))
        AerobicTargetPulse = 220 - xAge - xPulse
        AerobicRank = "חסר"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xPulse As Double = Measurement.Pulse

        Dim xDistance As Double

        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        sans = "-1"
        sans = InputBox("מרחק במטרים")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xDistance = CSng(sans)

        ' For example, 2400 m gives (2400 − 504.9) / 44.73 ≈ 42.37, which is stored as 42.
        ' Distances below 504.9 produce negative values.
        AerobicVo2Max = (xDistance - 504.9) / 44.73
        AerobicTargetPulse = 220 - xAge - xPulse
        AerobicRank = "חסר"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xPulse As Double = Measurement.Pulse
        Dim xMETs As Double
        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        sans = "-1"
        sans = InputBox("METs מאמץ")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xMETs = CSng(sans)

        ' Multiplies the METs entry by 3.5. For example, 10 METs gives 35.
        AerobicVo2Max = xMETs * 3.5
        AerobicTargetPulse = 220 - xAge - xPulse
        AerobicRank = "חסר"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xWeight As Double = DirectCast(Measurement.GetUser, Dordania.Application.DB.Direct.clsUserDB).Weight
        Dim xPulse As Double = Measurement.Pulse
        Dim xPower As Double

        Dim sans As String = "-1"
        sans = InputBox("ציין דופק במנוחה", , xPulse)

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPulse = CSng(sans)

        sans = "-1"
        sans = InputBox("(הספק מכני מרבי ברכיבה על אופניים (בוואט")

        If sans = "-1" Or IsNumeric(sans) = False Then
            Exit Sub
        ElseIf sans = "0" Then
            Exit Sub
        End If
        xPower = CSng(sans)

        ' For example, 300 W at 75 kg gives 10.8 × 300 / 75 + 7 = 50.2, which is stored as 50. A
        ' weight of 0 makes the quotient infinite, and the Integer assignment then throws
        ' OverflowException.
        AerobicVo2Max = (10.8 * xPower / xWeight) + 7
        AerobicTargetPulse = 220 - xAge - xPulse
        AerobicRank = "חסר"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Submaximal cycle test. The exercise pulse must be 130–160, and the load entry must be 75–150
    ''' for males or 50–125 otherwise. The load entry times 6 gives the workload, 450–900 for males
    ''' and 300–750 otherwise. Here Cancel is caught by the empty-string check, and non-numeric or
    ''' out-of-range entries show a message before exiting.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim xAge As Double = Measurement.GetUser.Age
        Dim xPulse As Double = Measurement.Pulse
        Dim xGender As enmGender = Measurement.GetUser.Gender
        Dim xWeight As Double = DirectCast(Measurement.GetUser, Dordania.Application.DB.Direct.clsUserDB).Weight
        Dim xWattPerMinute As Double = 0
        Dim xPulsePerMinute As Double = 0
        Dim xJMin, xJMax, xJCur As Double

        ' MekademAstrand would return 0 for these ages, so the test is refused before any prompt.
        If xAge < 15 Then 'No way 
            MsgBox("מבחן זה אינו מתאים לנבדקים מתחת לגיל 15")
            Exit Sub

        End If

        'Get pulse 
        Dim sans As String = ""
        sans = InputBox("(ציין דופק ביחידות של פעימות לדקה (טווח בין 130-160")

        If sans = "" Then
            Exit Sub
        ElseIf IsNumeric(sans) = False Then
            MsgBox("הוכנס ערך שאינו מספרי")
            Exit Sub
        ElseIf CDbl(sans) < 130 Or CDbl(sans) > 160 Then
            MsgBox("הוכנס ערך שאינו בטווח המתאים")
            Exit Sub
        Else
            xPulsePerMinute = CDbl(sans)
            sans = ""

            If xGender = enmGender.Male Then
                sans = InputBox("(ציין וואט ביחידות של ק""ג לדקה (טווח בין 75-150")
                If sans = "" Then
                    Exit Sub
                ElseIf IsNumeric(sans) = False Then
                    MsgBox("הוכנס ערך שאינו מספרי")
                    Exit Sub
                ElseIf CDbl(sans) < 75 Or CDbl(sans) > 150 Then
                    MsgBox("הוכנס ערך שאינו בטווח המתאים")
                    Exit Sub
                End If
            Else
                sans = InputBox("(ציין וואט ביחידות של ק""ג לדקה (טווח בין 50-125")
                If sans = "" Then
                    Exit Sub
                ElseIf IsNumeric(sans) = False Then
                    MsgBox("הוכנס ערך שאינו מספרי")
                    Exit Sub
                ElseIf CDbl(sans) < 50 Or CDbl(sans) > 125 Then
                    MsgBox("הוכנס ערך שאינו בטווח המתאים")
                    Exit Sub
                End If
            End If

            xWattPerMinute = CDbl(sans)
            xWattPerMinute = xWattPerMinute * 6

            ' Each xJ value is a quadratic in exercise pulse, and xJCur is a linear interpolation
            ' by workload between two such curves. Male workloads below 750 run from the 450 curve
            ' to the 750 curve; from 750 up they run from the 750 curve to the 900 curve. The
            ' lower branch's xJMax equals the upper branch's xJMin, so the two segments meet at
            ' 750. For other genders the same scheme uses 300, 600 and 750.
            If xGender = enmGender.Male Then
                If xWattPerMinute < 750 Then
                    xJMin = (15.614286) + (xPulsePerMinute * -0.148869) + (xPulsePerMinute * xPulsePerMinute * 0.0003869)
                    xJMax = (17.9) + (xPulsePerMinute * -0.164167) + (xPulsePerMinute * xPulsePerMinute * 0.0004167)
                    xJCur = xJMin + ((xJMax - xJMin) / 300) * (xWattPerMinute - 450)

                Else
                    xJMax = (17.142857) + (xPulsePerMinute * -0.143274) + (xPulsePerMinute * xPulsePerMinute * 0.0003274)
                    xJMin = (17.9) + (xPulsePerMinute * -0.164167) + (xPulsePerMinute * xPulsePerMinute * 0.0004167)
                    xJCur = xJMin + ((xJMax - xJMin) / 150) * (xWattPerMinute - 750)
                End If

            Else
                If xWattPerMinute < 600 Then
                    xJMin = (15.754286) + (xPulsePerMinute * -0.154577) + (xPulsePerMinute * xPulsePerMinute * 0.0004077)
                    xJMax = (25.235714) + (xPulsePerMinute * -0.265089) + (xPulsePerMinute * xPulsePerMinute * 0.0007589)
                    xJCur = xJMin + ((xJMax - xJMin) / 300) * (xWattPerMinute - 300)

                Else
                    xJMax = (25.371429) + (xPulsePerMinute * -0.251845) + (xPulsePerMinute * xPulsePerMinute * 0.0006845)
                    xJMin = (25.235714) + (xPulsePerMinute * -0.265089) + (xPulsePerMinute * xPulsePerMinute * 0.0007589)
                    xJCur = xJMin + ((xJMax - xJMin) / 150) * (xWattPerMinute - 600)
                End If

            End If
            ' Example: a male with pulse 150 and entry 100 (workload 600) gets xJMin ≈ 1.9892,
            ' xJMax ≈ 2.6507 and xJCur ≈ 2.3199. Multiplying by 1000 and dividing by 75 kg gives
            ' 30.93 after rounding. At age 30 the factor is 1, so the stored value is 31.
            AerobicVo2Max = MekademAstrand(xAge) * Math.Round(((xJCur * 1000) / xWeight), 2)

            ' Uses the stored Measurement.Pulse rather than the exercise pulse entered above,
            ' because this handler never asks for a resting pulse.
            AerobicTargetPulse = 220 - xAge - xPulse
            AerobicRank = "חסר"
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If


    End Sub
    ''' <summary>
    ''' Returns an age factor by band, each lower bound inclusive. Under 15 gives 0, 15–24 gives 1.1
    ''' and 25–34 gives 1. The factor then steps down every five years from 35 through 64: 0.87,
    ''' 0.83, 0.78, 0.75, 0.71 and 0.68. From 65 up it is 0.65, and age 42, for example, gives 0.83.
    ''' </summary>
    Public Function MekademAstrand(ByVal Age As Double) As Double

        If Age < 15 Then
            Return 0
        ElseIf Age < 25 Then
            Return 1.1
        ElseIf Age < 35 Then
            Return 1
        ElseIf Age < 40 Then
            Return 0.87
        ElseIf Age < 45 Then
            Return 0.83
        ElseIf Age < 50 Then
            Return 0.78
        ElseIf Age < 55 Then
            Return 0.75
        ElseIf Age < 60 Then
            Return 0.71
        ElseIf Age < 65 Then
            Return 0.68

        Else
            Return 0.65

        End If

    End Function
End Class
