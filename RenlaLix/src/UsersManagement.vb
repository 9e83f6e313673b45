Imports Dordania.Application.DB.Interface

''' <summary>
''' The two patient-list reports the address book offers, shown through the Reports\Users_Report
''' template like the program's other reports.
''' </summary>
Module UsersManagement

    ''' <summary>
    ''' One row per patient with the contact details.
    ''' </summary>
    Public Sub User_Report(ByVal UserCOL As clsUserCOL)
        ' The whole table is built as one HTML string, which ShowUsersReport later places into the
        ' template's Users placeholder.
        Dim Temp As String = ""

        ' With dir=rtl the first cell sits at the right edge, and the header cells must stay in
        ' the same order as the seven data cells added for each user below.
        Temp = Temp & " <Table width=970 border=1 cellpadding=0 cellspacing=0 bordercolor=#000000 dir=rtl>"
        Temp = Temp & "     <TR>"
        Temp = Temp & "         <TD class=h>שם משפחה</TD>"
        Temp = Temp & "         <TD class=h>שם פרטי</TD>"
        Temp = Temp & "         <TD class=h>ת.ז.</TD>"
        Temp = Temp & "         <TD class=h>טלפון</TD>"
        Temp = Temp & "         <TD class=h>פקס</TD>"
        Temp = Temp & "         <TD class=h>דואר אלקטרוני</TD>"
        Temp = Temp & "         <TD class=h>כתובת</TD>"
        Temp = Temp & "     </TR>"
        ' Rows follow the collection's own order, and an empty collection gives a table with only
        ' the header row.
        For Each User As clsUser In UserCOL
            With User
                Temp = Temp & "     <TR>"
                ' The trailing &nbsp; keeps a cell with an empty value from collapsing, so its
                ' borders still draw; a user with no phone still gets a bordered, blank-looking
                ' cell.
                Temp = Temp & "         <TD class=c>" & .LastName & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .FirstName & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .IDNumber & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .Phone & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .Fax & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .Email & "&nbsp;</TD>"
                Temp = Temp & "         <TD class=c>" & .Address & "&nbsp;</TD>"
                Temp = Temp & "     </TR>"
            End With
        Next
        Temp = Temp & " </Table>"

        ShowUsersReport("רשימת מטופלים", Temp)
    End Sub

    ''' <summary>
    ''' For each patient, the measurements (records with no Hidden kind), oldest first.
    ''' </summary>
    Public Sub User_Measures_Report(ByVal UserCOL As clsUserCOL)
        ' Each patient adds a heading plus a separate table, and all of them are joined into one
        ' string passed as the Users value.
        Dim Temp As String = ""

        For Each User As clsUser In UserCOL
            Temp = Temp & " <H3 dir=rtl>" & User.FirstName & " " & User.LastName & " " & User.IDNumber & "</H3>"
            Temp = Temp & " <Table width=970 border=1 cellpadding=0 cellspacing=0 bordercolor=#000000 dir=rtl>"
            Temp = Temp & "     <TR>"
            Temp = Temp & "         <TD class=h>תאריך מדידה</TD>"
            Temp = Temp & "         <TD class=h>משקל</TD>"
            Temp = Temp & "         <TD class=h>אחוז שומן</TD>"
            Temp = Temp & "         <TD class=h>BMI</TD>"
            Temp = Temp & "         <TD class=h>היקף בטן</TD>"
            Temp = Temp & "     </TR>"
            For Each Measurement As clsMeasurement In User.GetMeasurements()
                ' Only records with an empty Hidden value become rows, so a patient whose records
                ' are all hidden still gets a heading and a table with only the header row.
                If Measurement.Hidden = "" Then
                    With Measurement
                        Temp = Temp & "     <TR>"
                        Temp = Temp & "         <TD class=c>" & .AddDate.ToShortDateString & "</TD>"
                        ' FormatNumber with 1 rounds to one decimal place, so a Weight of 72.46
                        ' shows as 72.5.
                        Temp = Temp & "         <TD class=c>" & FormatNumber(.Weight, 1) & "</TD>"
                        Temp = Temp & "         <TD class=c>" & FormatNumber(.BodyFat, 1) & "</TD>"
                        Temp = Temp & "         <TD class=c>" & FormatNumber(.BMI, 1) & "</TD>"
                        Temp = Temp & "         <TD class=c>" & FormatNumber(.ScopeAbdomen, 1) & "</TD>"
                        Temp = Temp & "     </TR>"
                    End With
                End If
            Next
            Temp = Temp & " </Table>"
        Next

        ShowUsersReport("מדידות מטופלים", Temp)
    End Sub

    ''' <summary>
    ''' Loads the Users_Report template, fills the shared global fields, then the Title, Date and
    ''' Users placeholders, and displays the result.
    ''' </summary>
    Private Sub ShowUsersReport(ByVal Title As String, ByVal Content As String)
        Dim Report As String = GetReportContent("Users_Report")

        ReplaceReportGlobalInfo(Report)
        ReplaceReportValue(Report, "Title", Title)
        ' The date is the day the report is produced, not the date of any record.
        ReplaceReportValue(Report, "Date", Today.ToShortDateString)
        ReplaceReportValue(Report, "Users", Content)
        ViewReport(Report)
    End Sub

End Module
