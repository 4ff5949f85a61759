' Lets an operator add, modify and delete stored users, edit each user's permissions, and switch
' user management on or off. The grid lists every entry of Vars.ProgramPermissions, and its third
' column holds the ticked state as the text "True" or "False". Choosing a user in the list loads
' it into cuser and ticks the rows its ACLS contain. Adding, modifying and saving permissions all
' go through that one shared cuser, so the current list selection decides which user the
' permissions are saved for.
Imports garraVan
Imports garraVan.Users

Public Class UserAclForm
    ''' <summary>
    ''' Shared working object for every add, modify and ACL save; each credential write first calls
    ''' Logout and stops if that returns False.
    ''' </summary>
    Dim cuser As UserData = New UserData
    ''' <summary>
    ''' Setting value as loaded, so closing writes the setting and resets the session only when the
    ''' box really changed.
    ''' </summary>
    Dim usrmgmt As Boolean = False
    Public Sub New()
        InitializeComponent()
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub
    Private Sub UserAclForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rebuilds the grid with every row unticked: column 0 is the sender, column 1 the option
        ' name, column 2 the state as text.
        dtACL.Rows.Clear()
        Dim cAcl As ACL
        For Each cAcl In Vars.ProgramPermissions
            dtACL.Rows.Add(New String() {cAcl.Sender, cAcl.Option_name, "False"})
        Next
        Users.LoadUsersList(lsUsers)
        ' A missing setting reads as "False", so user management starts off.
        ckUserManagement.Checked = CBool(Settings.Item("UserManagement", "Enabled", "False")) 'Load user management option
        usrmgmt = ckUserManagement.Checked
    End Sub

    Private Sub butAddUser_Click(sender As Object, e As EventArgs) Handles butAddUser.Click
        If txUsername.Text.Length > 0 And txPassword.Text.Length > 0 Then
            ' NOTE - This only adds users, it does NOT modify them
            If cuser.Logout() Then
                cuser.uName = txUsername.Text
                cuser.pWord = txPassword.Text
                ' The boxes are cleared before saving, so they end up empty whether or not
                ' SaveUser succeeds.
                txPassword.Clear()
                txUsername.Clear()
                If cuser.SaveUser() Then
                    MsgBox("", MsgBoxStyle.Information, "")
                End If
                ' The list is reloaded even when the save failed.
                Users.LoadUsersList(lsUsers)
            End If
        Else
            MsgBox("Please enter both username and password", MsgBoxStyle.Exclamation, "Cannot add yet")
        End If
    End Sub

    Private Sub butDeleteUser_Click(sender As Object, e As EventArgs) Handles butDeleteUser.Click
        'Delete a user
        If lsUsers.SelectedIndex >= 0 Then
            ' Only users with a uID above 1 can be deleted; others get the warning instead.
            If CType(lsUsers.SelectedItem, UserData).uID > 1 Then
                If MessageBox.Show("Really delete the user?", "Are you sure?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Users.DeleteUser(CType(lsUsers.SelectedItem, UserData).uID)
                    Users.LoadUsersList(lsUsers)
                End If
            Else
                MsgBox("", MsgBoxStyle.Exclamation, "")
            End If
        End If
    End Sub

    Private Sub butModifyUser_Click(sender As Object, e As EventArgs) Handles butModifyUser.Click
        ' NOTE - This only modifies users, it does NOT add them
        'Replace the user from data
        If lsUsers.SelectedIndex >= 0 Then
            If txUsername.Text.Length > 0 And txPassword.Text.Length > 0 Then
                If MessageBox.Show("Really modify the user?", "Are you sure?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    If cuser.Logout() Then
                        cuser.uName = txUsername.Text
                        cuser.pWord = txPassword.Text
                        ' Unlike adding, the selected entry's uID is copied onto cuser so that
                        ' SaveUser targets that existing user.
                        cuser.uID = CType(lsUsers.SelectedItem, UserData).uID
                        txPassword.Clear()
                        txUsername.Clear()
                        If cuser.SaveUser() Then
                            MsgBox("", MsgBoxStyle.Information, "")
                        End If
                        Users.LoadUsersList(lsUsers)
                    End If
                End If
            Else
                MsgBox("Please enter both username and password", MsgBoxStyle.Exclamation, "Cannot add yet")
            End If
        End If
    End Sub

    Private Sub butSaveACL_Click(sender As Object, e As EventArgs) Handles butSaveACL.Click
        ' User 1's permissions are not saved here; selecting it always shows every row ticked.
        If cuser.uID = 1 Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
        Else
            If MessageBox.Show("You cannot setup access control options for other users.", "Hands off Settings", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The ACL list is rebuilt from scratch from the ticked rows, so with five rows and
                ' rows 0 and 3 ticked the saved list has two entries.
                cuser.ACLS.Clear()
                Dim selEnabled As Integer = dtACL.RowCount() - 1
                Dim row As Integer
                For row = 0 To selEnabled
                    If CBool(dtACL.Rows(row).Cells(2).Value.ToString()) Then
                        cuser.ACLS.Add(New ACL(dtACL.Rows(row).Cells(0).Value.ToString(), dtACL.Rows(row).Cells(1).Value.ToString()))
                    End If
                Next
                If cuser.SaveUserACL() Then
                    ' When the edited user is the one signed in, its permissions are reloaded so
                    ' the change applies at once.
                    If cuser.uID = Vars.currentUser.uID Then
                        Vars.currentUser.RefreshACL()
                    End If
                    MsgBox("", MsgBoxStyle.Information, "")
                End If
            End If
        End If
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        If usrmgmt <> ckUserManagement.Checked Then
            Settings.Item("UserManagement", "Enabled", "") = ckUserManagement.Checked.ToString()
            ' Enabling user management logs out the current user and replaces it with an empty
            ' UserData.
            If ckUserManagement.Checked Then
                Vars.currentUser.Logout()
                ' Turning user management on leaves the session with no user until someone logs in.
                Vars.currentUser = New UserData
            Else
                ' Disabling it only logs out, keeping the same object in Vars.currentUser.
                Vars.currentUser.Logout()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub lsUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsUsers.SelectedIndexChanged
        If lsUsers.SelectedIndex >= 0 Then
            ' If loading by ID fails, the grid and the name box are left as they were.
            If cuser.LoadUserByID(CType(lsUsers.SelectedItem, UserData).uID) Then
                If cuser.uID = 1 Then
                    Dim row As Integer
                    For row = 0 To dtACL.RowCount() - 1
                        dtACL.Rows(row).Cells(2).Value = "True"
                    Next
                Else
                    Dim col As Integer
                    ' Every row is cleared first because LoadSelectedUser only ever sets rows to
                    ' True.
                    For col = 0 To dtACL.RowCount() - 1
                        dtACL.Rows(col).Cells(2).Value = "False"
                    Next
                    LoadSelectedUser()
                End If
                ' Only the name is filled in; the password must be typed again before Modify
                ' accepts it.
                txUsername.Text = cuser.uName
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each ACL entry, this scans every row and ticks any row whose sender and option name both
    ''' match, so the work grows with the number of entries times the number of rows.
    ''' </summary>
    Private Sub LoadSelectedUser()
        Dim cacl As ACL
        For Each cacl In cuser.ACLS
            Dim row As Integer
            For row = 0 To dtACL.RowCount - 1
                If cacl.Sender = dtACL.Rows(row).Cells(0).Value.ToString() AndAlso cacl.Option_name = dtACL.Rows(row).Cells(1).Value.ToString() Then
                    dtACL.Rows(row).Cells(2).Value = "True"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Ticks every permission row; nothing is stored until the ACL is saved.
    ''' </summary>
    Private Sub CheckAllItem_Click(sender As Object, e As EventArgs) Handles CheckAllItem.Click
        Dim selEnabled As Integer = dtACL.RowCount - 1
        Dim row As Integer
        For row = 0 To selEnabled
            dtACL.Rows(row).Cells(2).Value = "True"
        Next
    End Sub

    Private Sub CheckNoneItem_Click(sender As Object, e As EventArgs) Handles CheckNoneItem.Click
        Dim selEnabled As Integer = dtACL.RowCount - 1
        Dim row As Integer
        For row = 0 To selEnabled
            dtACL.Rows(row).Cells(2).Value = "False"
        Next
    End Sub

    Private Sub InverseItem_Click(sender As Object, e As EventArgs) Handles InverseItem.Click
        Dim selEnabled As Integer = dtACL.RowCount - 1
        Dim row As Integer
        For row = 0 To selEnabled
            ' CBool parses the stored "True"/"False" text, so each row's state flips.
            If CBool(dtACL.Rows(row).Cells(2).Value) Then
                dtACL.Rows(row).Cells(2).Value = "False"
            Else
                dtACL.Rows(row).Cells(2).Value = "True"
            End If
        Next
    End Sub
End Class
