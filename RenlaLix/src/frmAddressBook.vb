' Shows users in a list view and lets the operator filter them by a last-name initial or by free
' text, or show all active users, then run reports or open a mail client for them. Every filter
' builds a new clsUserCOL and passes it to SetUserCOL, which stores it in UserCOL and rebuilds the
' list. Each row's Tag holds that user's position in UserCOL as text. GetSelectedUsers, the report
' buttons and the mail buttons map rows back to users through that Tag, so the rows and UserCOL
' must stay in step.
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.DB.Direct

Public Class frmAddressBook
    Inherits BasicDBForm

    ''' <summary>
    ''' Public field; assigning it directly without calling UpdateUserList leaves the row tags
    ''' indexing users of the previous collection.
    ''' </summary>
    Public UserCOL As clsUserCOL

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmAddressBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CopyStyle(Me)
    End Sub

    Public Sub SetUserCOL(ByVal valUserCOL As clsUserCOL)
        UserCOL = valUserCOL
        Call UpdateUserList()
    End Sub

    Public Sub UpdateUserList()
        Dim currUser As clsUser
        Dim currItem As ListViewItem
        Dim userIndex As Integer

        userIndex = 0

        lstvUsers.Items.Clear()
        ' UserCOL must be set first; For Each over Nothing throws a NullReferenceException.
        For Each currUser In UserCOL
            currItem = New ListViewItem

            With currUser
                ' The first column is left blank, and the six fields fill the sub-item columns in
                ' this order, so the designer's column order must match.
                currItem.Text = ""
                ' Zero-based position in enumeration order, e.g. the third user gets "2", which
                ' CInt turns back into an index.
                currItem.Tag = userIndex.ToString
                currItem.SubItems.Add(.Address)
                currItem.SubItems.Add(.Fax)
                currItem.SubItems.Add(.Email)
                currItem.SubItems.Add(.Phone)
                currItem.SubItems.Add(.FirstName)
                currItem.SubItems.Add(.LastName)

                userIndex = userIndex + 1
            End With

            lstvUsers.Items.Add(currItem)
        Next currUser
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Function GetSelectedUsers() As clsUserCOL
        Dim currSelItem As ListViewItem
        Dim currUserIndex As Integer
        Dim tmpUserCOL As clsUserCOL

        ' Starts empty with the same connection objects, so with no selection an empty collection
        ' comes back rather than Nothing.
        tmpUserCOL = New clsUserCOL(DBConnectUser, DBConnectStat)

        If lstvUsers.SelectedItems.Count > 0 Then
            For Each currSelItem In lstvUsers.SelectedItems
                currUserIndex = CInt(currSelItem.Tag)
                tmpUserCOL.Add(UserCOL.Item(currUserIndex))
            Next currSelItem
        End If

        Return tmpUserCOL
    End Function

    Private Sub btnUserReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserReport.Click
        Dim tmpUserCOL As clsUserCOL

        tmpUserCOL = Me.GetSelectedUsers

        ' The report then receives the form's own UserCOL object.
        If tmpUserCOL.Count = 0 Then            'If its empty - take all users
            tmpUserCOL = Me.UserCOL
        End If

        Call UsersManagement.User_Report(tmpUserCOL)
    End Sub

    ''' <summary>
    ''' One handler serves all 22 letter buttons; the clicked button's caption becomes the last-name
    ''' prefix.
    ''' </summary>
    Private Sub btn01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn02.Click, btn21.Click, btn20.Click, btn19.Click, btn18.Click, btn17.Click, btn16.Click, btn15.Click, btn14.Click, btn13.Click, btn12.Click, btn11.Click, btn10.Click, btn09.Click, btn08.Click, btn07.Click, btn06.Click, btn05.Click, btn04.Click, btn03.Click, btn01.Click, btn22.Click
        Dim currBtn As Button
        Dim strFirstLetter As String
        Dim SQLQuery As String
        Dim OLEDBParamCOL As clsOLEDBParamCOL
        Dim tmpUserCOL As clsUserCOL

        currBtn = CType(sender, Button)
        strFirstLetter = currBtn.Text
        OLEDBParamCOL = New clsOLEDBParamCOL

        tmpUserCOL = New clsUserCOL(DBConnectUser, DBConnectStat)

        SQLQuery = "Select * From tblUsers Where Status = @Status And LastName Like(@LastName) Order By LastName"
        ' Status is the literal 1 here and in the text search, while btnAll loads through
        ' enmStatus.Active instead.
        Call OLEDBParamCOL.Add("@Status", OleDb.OleDbType.BigInt, 1, ParameterDirection.Input)
        ' A caption of "M" becomes "M%", matching last names that start with M.
        Call OLEDBParamCOL.Add("@LastName", OleDb.OleDbType.VarWChar, strFirstLetter & "%", ParameterDirection.Input)

        Call tmpUserCOL.LoadBySQLQuery(SQLQuery, OLEDBParamCOL)

        Call Me.SetUserCOL(tmpUserCOL)
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        Dim tmpUserCOL As clsUserCOL

        tmpUserCOL = New clsUserCOL(DBConnectUser, DBConnectStat)
        Call tmpUserCOL.LoadByStatusOrderByLastName(enmStatus.Active)
        Call Me.SetUserCOL(tmpUserCOL)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim strSearch As String
        Dim SQLQuery As String
        Dim OLEDBParamCOL As clsOLEDBParamCOL
        Dim tmpUserCOL As clsUserCOL

        ' The query reruns on every keystroke, and an empty box falls back to the same load as the
        ' All button.
        If TextBox1.Text = "" Then      'if text box is empty - show all
            Call btnAll_Click(sender, e)
        Else
            strSearch = TextBox1.Text

            OLEDBParamCOL = New clsOLEDBParamCOL
            tmpUserCOL = New clsUserCOL(DBConnectUser, DBConnectStat)

            SQLQuery = "Select * From tblUsers Where Status = @Status And (LastName Like (@Search) OR FirstName Like (@Search)) Order By LastName"
            Call OLEDBParamCOL.Add("@Status", OleDb.OleDbType.BigInt, 1, ParameterDirection.Input)
            ' Wildcards on both sides, so "an" becomes "%an%" and matches anywhere in the first or
            ' last name.
            Call OLEDBParamCOL.Add("@Search", OleDb.OleDbType.VarWChar, "%" & strSearch & "%", ParameterDirection.Input)

            Call tmpUserCOL.LoadBySQLQuery(SQLQuery, OLEDBParamCOL)

            Call Me.SetUserCOL(tmpUserCOL)
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the text fires TextChanged, which reloads all active users.
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim UsersWithEmail As clsUserCOL
        Dim currListItem As ListViewItem
        Dim strEmailList As String
        Dim currUser As clsUser

        UsersWithEmail = New clsUserCOL(DBConnectUser, DBConnectStat)

        ' Walks every row currently listed, not just the selected ones, and skips users whose
        ' Email is empty.
        For Each currListItem In lstvUsers.Items
            If Not Me.UserCOL.Item(CInt(currListItem.Tag)).Email = "" Then
                UsersWithEmail.Add(Me.UserCOL.Item(CInt(currListItem.Tag)))
            End If
        Next currListItem

        If UsersWithEmail.Count = 0 Then
            ' Shown when no listed user has an email address.
            MsgBox("לא נמצאו מיילים לשליחה")
        Else
            strEmailList = ""
            For Each currUser In UsersWithEmail
                ' Each address is followed by a semicolon, e.g. two users give "a@x;b@y;".
                strEmailList = strEmailList & currUser.Email & ";"
            Next currUser

            ' Hands a mailto URI to the shell, which opens the default mail handler with these
            ' recipients.
            Process.Start("mailto:" & strEmailList)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim UsersWithEmail As clsUserCOL
        Dim currListItem As ListViewItem
        Dim strEmailList As String
        Dim currUser As clsUser

        UsersWithEmail = New clsUserCOL(DBConnectUser, DBConnectStat)

        ' Only selected rows count here; with nothing selected, the collection stays empty and the
        ' message is shown.
        For Each currListItem In lstvUsers.SelectedItems
            If Not Me.UserCOL.Item(CInt(currListItem.Tag)).Email = "" Then
                UsersWithEmail.Add(Me.UserCOL.Item(CInt(currListItem.Tag)))
            End If
        Next currListItem

        If UsersWithEmail.Count = 0 Then
            MsgBox("לא נמצאו מיילים לשליחה")
        Else
            strEmailList = ""
            For Each currUser In UsersWithEmail
                strEmailList = strEmailList & currUser.Email & ";"
            Next currUser

            Process.Start("mailto:" & strEmailList)
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim tmpUserCOL As clsUserCOL

        tmpUserCOL = Me.GetSelectedUsers

        ' Same fallback as the user report: no selection means the whole list is reported.
        If tmpUserCOL.Count = 0 Then            'If its empty - take all users
            tmpUserCOL = Me.UserCOL
        End If

        Call UsersManagement.User_Measures_Report(tmpUserCOL)
    End Sub
End Class
