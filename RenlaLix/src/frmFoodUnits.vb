Imports System.Data.OleDb
Public Class frmFoodUnits
    ' Return values
    Private UnitWt(30) As Single
    Private UnitName(30) As String
    Public FinalWt As Single = 0
    Public FinalName As String = ""

    ''' <summary>
    ''' Fills the list from FoodUnits rows, using column 4 as the unit name and column 5 as grams.
    ''' </summary>
    Public Sub LoadFromCode(ByVal foodcode As Integer)

        Dim sConnectionString As String, cn As OleDbConnection, cmd As OleDbCommand, dr As OleDbDataReader
        Dim UnitCode As Long = 0
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=FoodList.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cn = New OleDbConnection(sConnectionString)
        cn.Open()

        ' Check if there is a record for FoodID in food size table
        If foodcode = -1 Then
            cmd = New OleDbCommand("SELECT * FROM FoodUnits", cn)
        Else
            cmd = New OleDbCommand("SELECT * FROM FoodUnits WHERE foodcode=?", cn)
            cmd.Parameters.AddWithValue("@foodcode", foodcode)
        End If

        dr = cmd.ExecuteReader()

        ' Each row is stored at Items.Count before Add, so its array index equals the index of the
        ' item about to be added.
        While dr.Read()
            ReDim Preserve UnitWt(lstUnits.Items.Count), UnitName(lstUnits.Items.Count)
            If dr(5) Is DBNull.Value Then
                ' A row with no weight is taken as 100 grams.
                UnitWt(lstUnits.Items.Count) = 100
            Else
                UnitWt(lstUnits.Items.Count) = dr(5)
            End If
            UnitName(lstUnits.Items.Count) = dr(4)
            lstUnits.Items.Add(dr(4) & "  (" & UnitWt(lstUnits.Items.Count) & " גרם)")
        End While

        dr.Close()
        cn.Close()
        ' This item must stay last, because btnOK_Click treats the last index as the typed-weight
        ' option.
        lstUnits.Items.Add("כמות מדודה (שקילה)")

    End Sub

    ''' <summary>
    ''' Fills the list from one FoodList row, whose Units field holds CR-separated "name=weight"
    ''' pairs.
    ''' </summary>
    Public Sub LoadFromID(ByVal ID As Integer)

        Dim sConnectionString As String, cn As OleDbConnection, cmd As OleDbCommand, dr As OleDbDataReader
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=FoodList.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cn = New OleDbConnection()
        ' Open connection to the database
        cn.ConnectionString = sConnectionString
        cn.Open()

        ' Check if there is a record for FoodID in food size table
        cmd = New OleDbCommand("SELECT * FROM FoodList WHERE ID=?", cn)
        cmd.Parameters.AddWithValue("@ID", ID)

        dr = cmd.ExecuteReader()
        dr.Read()

        ' Split food sizes string to construct into items in list
        Dim strUnits() As String = Split(dr("Units"), vbCr)
        Dim vssTemp() As String
        ' Loop for all items and add each item to list
        Dim i As Integer
        For i = 0 To UBound(strUnits)
            ' Split current food size to seperate term and weight
            vssTemp = Split(strUnits(i).Trim(), "=")
            ' Add item to list
            ReDim Preserve UnitWt(lstUnits.Items.Count), UnitName(lstUnits.Items.Count)
            UnitWt(lstUnits.Items.Count) = vssTemp(1)
            UnitName(lstUnits.Items.Count) = vssTemp(0)
            lstUnits.Items.Add(vssTemp(0) & "  (" & UnitWt(lstUnits.Items.Count) & " גרם)")
        Next

        dr.Close()
        cn.Close()

        lstUnits.Items.Add("כמות מדודה (שקילה)")

    End Sub

    ''' <summary>
    ''' Sets FinalWt and FinalName and closes with OK. It stays open if nothing is selected or the
    ''' typed weight is rejected.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' If nothing selected then do nothing
        If lstUnits.SelectedIndex = -1 Then Exit Sub

        ' If last item is selected then get weight from user
        If lstUnits.SelectedIndex = (lstUnits.Items.Count - 1) Then
            Dim strData As String = ""
            Dim strDesc As String = vbCrLf & vbCrLf
            strDesc &= ":מספר דוגמאות להערכה" & vbCrLf
            strDesc &= "כפית סוכר/מלח/שמן - 5 גרם" & vbCrLf
            strDesc &= "כף סוכר/מלח/שמן - 15 גרם" & vbCrLf
            strDesc &= "כוס אורז/שעועית - 180 גרם" & vbCrLf

            strData = InputBox("נא הכנס את המשקל המדוד ביחידות של גרם" & strDesc, , )
            If strData = "" Then Exit Sub
            ' Check if weight is numeric
            If Not IsNumeric(strData) Then
                MsgBox("יש להכניס ערך מספרי בלבד", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Check if weight is valid
            strData = CDbl(strData)
            If strData <= 0 Then
                MsgBox("הוכנס ערך לא תקין", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            FinalWt = strData
            FinalName = strData & " גרם"
            Cursor = Cursors.WaitCursor
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        FinalWt = UnitWt(lstUnits.SelectedIndex)
        FinalName = UnitName(lstUnits.SelectedIndex)
        Cursor = Cursors.WaitCursor
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub lstUnits_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstUnits.DoubleClick
        ' A double-click goes through the same checks as OK.
        btnOK_Click(sender, e)
    End Sub

    Private Sub frmFoodUnits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
