Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct

Public Class frmAlerts
    ''' <summary>
    ''' Must be assigned before the form loads, since Load reads it, and each item must also be a
    ''' clsUserDB for the name columns.
    ''' </summary>
    Public UserCol As clsUserCOL

    ''' <summary>
    ''' Rebuilds the list with one row per user whose latest "Medical" measurement passes Has_Any;
    ''' an empty collection leaves the list empty.
    ''' </summary>
    Private Sub frmAlerts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m_Measurement As clsMeasurement = Nothing
        Dim li As ListViewItem = Nothing
        Dim intLoop, intUsersOnAlerts As Integer

        lstvMedical.Items.Clear()

        'בדיקת המשתשמים המתאימים לרישום להתראה על-פי קריטריונים
        intUsersOnAlerts = UserCol.Count - 1

        'אזהרות מאוסף המשתמשים.
        For intLoop = 0 To intUsersOnAlerts
            'בדיקה האם יש מדידות האם יש מדידה גבוהה (סחה-GetLastMedical-Has_Any)
            m_Measurement = GetLastMedical(UserCol.Item(intLoop))

            'הצגת ההתראה
            If Has_Any(m_Measurement) = True Then
                With m_Measurement
                    ' The item's own text stays empty, so the values start in the second column.
                    li = New ListViewItem
                    li.SubItems.Add(.SystolicPressure & "/" & .DiastolicPressure)
                    li.SubItems.Add(Format(.Pulse, ""))
                    li.SubItems.Add(Format(.Trig, ""))
                    li.SubItems.Add(Format(.Glucose, "") & " " & GetGlucoseUnits(CInt(.GlucoseUnits)))
                    li.SubItems.Add(Format(.CholesterolLDL, ""))
                    li.SubItems.Add(Format(.CholesterolTotal, ""))
                    li.SubItems.Add(CType(UserCol(intLoop), clsUserDB).LastName)
                    li.SubItems.Add(CType(UserCol(intLoop), clsUserDB).FirstName)
                    ' The row keeps the user's index in UserCol, which the double-click handler
                    ' shows.
                    li.Tag = intLoop.ToString
                    lstvMedical.Items.Add(li)
                End With
            End If
        Next intLoop
    End Sub

    ''' <summary>
    ''' Picks the "Medical" measurement with the latest AddDate, or Nothing if the user has none.
    ''' </summary>
    Private Function GetLastMedical(ByVal User As clsUser) As clsMeasurement
        Dim m_Measurement, m_LastMeasurement As clsMeasurement

        If (User.GetMeasurements Is Nothing = True) Then Return Nothing

        For Each m_Measurement In User.GetMeasurements
            With m_Measurement
                If .Hidden = "Medical" Then
                    If m_LastMeasurement Is Nothing = True Then
                        m_LastMeasurement = m_Measurement
                    Else
                        ' The strict comparison keeps the first one found when two have the same
                        ' AddDate, e.g. with equal dates in items 2 and 5, item 2 is kept.
                        If CType(m_LastMeasurement, clsMeasurementDB).AddDate < CType(m_Measurement, clsMeasurementDB).AddDate Then
                            m_LastMeasurement = m_Measurement
                        End If
                    End If
                End If
            End With
        Next m_Measurement

        Return m_LastMeasurement
    End Function

    ''' <summary>
    ''' The first check that returns True ends the search, so the checks after it are not run.
    ''' </summary>
    Private Function Has_Any(ByVal Measurement As clsMeasurement) As Boolean
        'Alert בדיקת עלמית האם יש משהו להראות כהתראה
        If Measurement Is Nothing = True Then Return False
        If Has_HighCholesterolLDL(Measurement) = True Then Return True
        If Has_HighCholesterolTotal(Measurement) = True Then Return True
        If Has_HighGlucose(Measurement) = True Then Return True
        If Has_HighPressure(Measurement) = True Then Return True
        If Has_HighTrig(Measurement) = True Then Return True

        Return False
    End Function

    Private Sub lstvMedical_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvMedical.DoubleClick
        ' Shows the UserCol index stored in the first selected row's Tag.
        MsgBox(lstvMedical.SelectedItems(0).Tag)
    End Sub
End Class
