''' <summary>
''' Shows a payment ledger for the measurements in MeasurementCOL, with one row per visit day, each
''' priced at a single per-visit cost kept in the user settings. On load and when the update button
''' is pressed, the price is normalised and saved. ListPays then rebuilds the rows and the two
''' running totals, and UpdateTotals writes those totals into a one-row summary list. Clicking a row
''' toggles that measurement's Payed flag and adjusts the row and the paid total without a full
''' rebuild. MeasurementCOL must be assigned before the form loads.
''' </summary>
Public Class frmPayments

    Public MeasurementCOL As Dordania.Application.DB.Interface.clsMeasurementCOL

    ''' <summary>
    ''' Running totals, reset and rebuilt by ListPays and changed in place by lstPays_Click.
    ''' </summary>
    Private TotalCost As Double = 0
    Private TotalPayed As Double = 0

    Private Sub frmPayments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtPrice.Text = GetSetting("BioFat", "Clinic", "Cost", "0")

        ' Reuses the update handler so the stored price is normalised and the list is filled on
        ' opening.
        btnUpdate_Click(sender, e)

    End Sub

    Private Sub ListPays()

        TotalCost = 0
        TotalPayed = 0

        lstPays.Items.Clear()

        Dim msr As Dordania.Application.DB.Interface.clsMeasurement
        Dim li As ListViewItem

        Dim LastDate As Date

        For Each msr In MeasurementCOL

            ' Skips hidden measurements and any whose day equals the previously listed one, so
            ' consecutive same-day measurements count as a single visit.
            If msr.Hidden = "" And Not LastDate = msr.AddDate.Date Then

                li = New ListViewItem

                ' The ID in the first column is what lstPays_Click matches against MeasurementCOL.
                li.SubItems(0).Text = msr.MeasurementID

                'la colonna cumulativa degli incassi
                If Not msr.Payed = 0 Then
                    li.SubItems.Add(txtPrice.Text)
                Else
                    li.SubItems.Add("0")
                End If


                'la colonna dei ricavi
                li.SubItems.Add(txtPrice.Text)
                TotalCost += txtPrice.Text


                'la colonna della data
                li.SubItems.Add(msr.AddDate.ToString)

                If Not msr.Payed = 0 Then
                    li.SubItems.Add("V")
                    TotalPayed += txtPrice.Text
                Else
                    li.SubItems.Add("")
                End If

                LastDate = msr.AddDate.Date

                lstPays.Items.Add(li)

            End If

        Next

        UpdateTotals()

    End Sub

    Private Sub UpdateTotals()

        ListView2.Items.Clear()

        Dim li As New ListViewItem

        li.SubItems.Add(TotalPayed)
        li.SubItems.Add(TotalCost)
        li.SubItems.Add("סה""כ")

        ListView2.Items.Add(li)

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click


        ' Prefixing "0" makes an empty box give 0 and drops trailing text, e.g. "12abc" becomes
        ' 12, so the later numeric additions of txtPrice.Text succeed.
        txtPrice.Text = Val("0" + txtPrice.Text)
        SaveSetting("BioFat", "Clinic", "Cost", txtPrice.Text)

        ListPays()

    End Sub

    Private Sub lstPays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPays.SelectedIndexChanged

    End Sub

    Private Sub lstPays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPays.Click


        If lstPays.SelectedItems.Count = 0 Then Exit Sub

        Dim Msr As Dordania.Application.DB.Interface.clsMeasurement

        For Each Msr In MeasurementCOL

            If lstPays.SelectedItems(0).SubItems(0).Text = Msr.MeasurementID Then

                ' Column 4 holds the paid mark; the toggle flips Payed, updates columns 1 and 4,
                ' and moves TotalPayed by the stored price.
                If lstPays.SelectedItems(0).SubItems(4).Text = "V" Then
                    'era payed
                    Msr.Payed = 0
                    lstPays.SelectedItems(0).SubItems(4).Text = ""
                    lstPays.SelectedItems(0).SubItems(1).Text = "0"
                    TotalPayed -= GetSetting("BioFat", "Clinic", "Cost", "0")
                Else
                    'non era payed
                    Msr.Payed = 1
                    lstPays.SelectedItems(0).SubItems(4).Text = "V"
                    lstPays.SelectedItems(0).SubItems(1).Text = GetSetting("BioFat", "Clinic", "Cost", "0")
                    TotalPayed += GetSetting("BioFat", "Clinic", "Cost", "0")

                End If

            End If

            UpdateTotals()

        Next

    End Sub
End Class
