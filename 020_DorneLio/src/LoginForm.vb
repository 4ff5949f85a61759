Imports garraVan

Public Partial Class LoginForm
    Public Sub New()
        InitializeComponent()
        ' Replaces the designer's fixed TopMost = True with the program-wide setting.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub LoginForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With automatic sign-in set to "auto", the form is locked and the early return skips the
        ' current-user check, so Logout is never offered; Users and Exit stay usable.
        If Settings.Item("Options", "AutoLogin", "") = "auto" Then
            topLabel.Text = "Login"
            txUsername.Enabled = False
            txPassword.Enabled = False
            butLogin.Enabled = False
            butLogin.Text = "Login"
            Return
        End If

        ' A nonzero uID means someone is signed in, so the button switches to Logout.
        If Vars.currentUser.uID <> 0 Then
            butLogin.Text = "Logout"
            txUsername.Enabled = False
            txPassword.Enabled = False
            topLabel.Text = "Logout: " & Vars.currentUser.uName
        Else
            butLogin.Text = "Login"
            txUsername.Enabled = True
            txPassword.Enabled = True
            topLabel.Text = "Login"
        End If
    End Sub

    Private Sub ExitClick(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub loginClick(sender As Object, e As EventArgs) Handles butLogin.Click
        If Vars.currentUser.uID > 0 Then
            ' The fields are re-enabled only if Logout succeeds, and the form stays open for a new
            ' sign-in.
            If Vars.currentUser.Logout() Then
                topLabel.Text = "Logout"
                txUsername.Enabled = True
                txPassword.Enabled = True
                butLogin.Text = "Login"
                txUsername.Focus()
            End If
        Else
            ' If either field is empty, the click does nothing and shows no message.
            If txUsername.Text.Length > 0 And txPassword.Text.Length > 0 Then
                If Vars.currentUser.Login(txUsername.Text, txPassword.Text) Then
                    butLogin.Text = "Logout"
                    txUsername.Clear()
                    txPassword.Clear()
                    txUsername.Enabled = False
                    txPassword.Enabled = False
                    topLabel.Text = "Login: " & Vars.currentUser.uName
                    Me.Close()
                Else
                    ' The typed text is kept so the user can correct it and retry.
                    topLabel.Text = "Login failed!"
                End If
            End If
        End If
    End Sub

    Private Sub UsersClick(sender As Object, e As EventArgs) Handles butUsers.Click
        ' Without the permission, the click silently does nothing.
        If Vars.currentUser.ACLExists("UsersAdd", "UsersDelete", True) Then
            Dim au As New UserAclForm()
            au.ShowDialog()
        End If

    End Sub

End Class
