Imports Dordania.Application.DB.Interface

''' <summary>
''' Dialog that lists inactive users and lets one be set back to active, reporting the outcome
''' through DialogResult.
''' </summary>
Public Class UserArchiveRestore
    Inherits BasicDBForm

#Region "Members"
    Public UserCOL As Dordania.Application.DB.Interface.clsUserCOL
#End Region

#Region "Methods"
    Public Sub UpdateUserList()
        Dim intCount As Integer
        Dim USRObj As Dordania.Application.DB.Interface.clsUser
        Dim itemX As ListViewItem
        
        lstvwUsers.Items.Clear()
        
        ' Each row's Tag stores the user's index in UserCOL as a string, so rows stay tied to
        ' collection positions; GetSelectedUser relies on this mapping.
        For intCount = 0 To UserCOL.Count - 1
            USRObj = UserCOL.Item(intCount)
            itemX = New ListViewItem
            itemX.Text = ""
            itemX.Tag = intCount.ToString
            itemX.SubItems.Add(USRObj.GroupName)
            itemX.SubItems.Add(USRObj.IDNumber)
            itemX.SubItems.Add(USRObj.FirstName)
            itemX.SubItems.Add(USRObj.LastName)
            lstvwUsers.Items.Add(itemX)
            USRObj = Nothing
        Next

    End Sub

    Public Sub InitializeObjects()
        ' Must run before LoadUserCOL, which would otherwise call Clear on Nothing.
        UserCOL = New Dordania.Application.DB.Interface.clsUserCOL(DBConnectUser, DBConnectStat)
    End Sub

    Public Sub LoadUserCOL()
        ' Clearing first keeps a repeated load from adding the same users twice.
        Me.UserCOL.Clear()
        Me.UserCOL.LoadByStatusOrderByLastName(Dordania.Application.DB.Interface.enmStatus.NotActive)
    End Sub

#End Region

#Region "Private Procedures"
    Private Sub UserArchiveRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the collection is created, filled with NotActive users by last name, and
        ' only then copied into the list view.
        CopyStyle(Me)
        InitializeObjects()
        LoadUserCOL()
        UpdateUserList()
    End Sub
#End Region

#Region "Public Functions"
    Public Function GetSelectedUser() As Dordania.Application.DB.Interface.clsUser
        ' With no selection the function returns Nothing, which btnRestoreUser_Click checks for.
        If lstvwUsers.SelectedItems.Count > 0 Then
            GetSelectedUser = UserCOL.Item(lstvwUsers.SelectedItems(0).Tag)
        Else
        End If
    End Function
#End Region

#Region "Events"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnRestoreUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreUser.Click
        Dim USRObj As Dordania.Application.DB.Interface.clsUser

        USRObj = GetSelectedUser()
        If USRObj IsNot Nothing Then
            USRObj.Status = enmStatus.Active

            ' Update persists the Active status; OK then tells the caller a user was restored.
            USRObj.Update()

            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' The form stays open so the user can select a row and try again.
            MsgBox(GetSystemMessage("UserArchiveRestore.RestoreUser.NoUserSelected"))
        End If

    End Sub
#End Region

End Class
