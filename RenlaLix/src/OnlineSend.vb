Imports System.IO
Imports Dordania.Application.DB.Interface

Public Class OnlineSend
    Private Sub OnlineSend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fUser As New clsUser(DBConnectUser, DBConnectStat)
        Dim fMeasurement As clsMeasurement
        Dim i As Integer
        Dim Updates As String = ""
        Dim fileReader As StreamReader
        ' OnlineSend.txt is read whole as a list of user IDs, each ended by ";".
        fileReader = New StreamReader("OnlineSend.txt")
        Dim uu As String = fileReader.ReadToEnd()
        fileReader.Close()
        Dim mm() As String = Split(uu, ";")
        ' Stopping one short of UBound skips the empty piece after the final ";". For example,
        ' "3;7;" splits into {"3","7",""}, so i runs 0 to 1.
        For i = 0 To UBound(mm) - 1
            fUser.LoadByUserID(mm(i))
            With fUser
                ' Fields are joined by "::" and records end with "&&". The INF record carries the
                ' profile plus the body fat of the latest measurement.
                Updates = Updates & "INF::" & .UserID & "::" & .FirstName & "::" & .LastName & "::" & .Email & "::" & .Gender & "::" & .BirthDate.ToShortDateString & "::" & fUser.Height & "::" & fUser.Weight & "::" & fUser.GetLastMeasurement.BodyFat & "&&"
                ' A DEL record for the user always comes before that user's MSR and MED records.
                Updates = Updates & "DEL::" & .UserID & "&&"
                For Each fMeasurement In fUser.GetMeasurements
                    ' Hidden chooses the record type: empty gives MSR, "Medical" gives MED, and
                    ' any other value is left out.
                    If fMeasurement.Hidden = "" Then Updates = Updates & "MSR::" & .UserID & "::" & fMeasurement.AddDate & "::" & fMeasurement.Height & "::" & fMeasurement.Weight & "::" & fMeasurement.BodyFat & "&&"
                    If fMeasurement.Hidden = "Medical" Then Updates = Updates & "MED::" & .UserID & "::" & fMeasurement.AddDate & "::" & fMeasurement.SystolicPressure & "::" & fMeasurement.DiastolicPressure & "::" & fMeasurement.Pulse & "::" & fMeasurement.Oxigen & "::" & fMeasurement.Smoker.ToString & "::" & fMeasurement.CholesterolTotal & "::" & fMeasurement.CholesterolHDL & "::" & fMeasurement.CholesterolLDL & "::" & fMeasurement.Trig & "::" & fMeasurement.Glucose & "::" & fMeasurement.HbA1c & "::" & fMeasurement.B12 & "::" & fMeasurement.FolicAcid & "::" & fMeasurement.Ferritin & "&&"
                Next
            End With
        Next
        ' Every quotation mark in the whole update text is doubled before it goes into the report.
        Updates = Replace(Updates, """", """""")


        Dim s As String = GetReportContent("SendUpdate")
        ' UBound equals the ID count here. An empty file splits to one empty string, so the count
        ' is 0 and Any2Send stays hidden.
        ReplaceReportValue(s, "TotalSends", CStr(UBound(mm)))
        If UBound(mm) <> 0 Then ReportUnHideSegment(s, "Any2Send")
        ReplaceReportValue(s, "UserName", GetTextGlobalDefault("Online.User"))
        ReplaceReportValue(s, "UserPass", GetTextGlobalDefault("Online.Pass"))
        ReplaceReportValue(s, "Updates", Updates)


        DeleteOldReports()
        ' Encoding.Default writes the page in the system's ANSI code page.
        Dim fileWriter As StreamWriter = New StreamWriter("ReportsTemp\Temp.html", False, System.Text.Encoding.Default)
        fileWriter.Write(s)
        fileWriter.Close()
        AxWebBrowser1.Navigate("file://" & System.Windows.Forms.Application.StartupPath & "\ReportsTemp\Temp.html")

    End Sub


    Private Sub OnlineSend_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' A missing or locked temp file is ignored here.
        On Error Resume Next
        Kill("ReportsTemp\Temp.html")
    End Sub

    Private Sub AxWebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles AxWebBrowser1.Navigated
        ' InStr returns a nonzero position when the URL contains "disp=ok", ignoring case. The
        ' queue file is then emptied so those users are not sent again.
        If InStr(e.Url.ToString, "disp=ok", CompareMethod.Text) Then
            Dim fileWriter As StreamWriter = New StreamWriter("OnlineSend.txt")
            fileWriter.Write("")
            fileWriter.Close()
        End If
    End Sub
End Class
