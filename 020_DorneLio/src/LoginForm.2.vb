' Login dialog that switches between login and logout modes for the shared Vars.currentUser,
' treating a uID of zero as nobody logged in. On load it sets up the text boxes, button caption
' and top label for the current mode. The login button then either logs out or tries a login, and
' closes the form after a successful login. The users button opens the user ACL form only when the
' current user passes an ACL check.
Imports garraVan
Imports garraVan.Users

Public Class LoginForm

    ''' <summary>
    ''' TopMost is read from Vars.AlwaysOnTop only once, here, so later changes to that value do not
    ''' affect a form that is already open.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' display logged in user
        If Settings.Item(Constants.SEC_SETTINGS, Constants.A_AUTO_LOGIN, "") = "False" AndAlso Vars.currentUser.uID = 0 Then
            topLabel.Text = "Please login in order to continue.."
            txUsername.Enabled = True
            txPassword.Enabled = True
            butLogin.Enabled = True
            butLogin.Text = "Login"
            Return
        End If

        If Vars.currentUser.uID = 0 Then
            butLogin.Text = Constants.C_LOGIN
            txUsername.Enabled = True
            txPassword.Enabled = True
            topLabel.Text = Constants.C_NOT_LOGGEDIN
            Return
        End If

        'A User has been logged in
        butLogin.Text = Constants.C_LOGOUT
        txUsername.Enabled = False
        txPassword.Enabled = False
        topLabel.Text = "Welcome, " + Vars.currentUser.uName
    End Sub

    Private Sub butLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLogin.Click

        ' A uID above zero means a user is logged in, so the button acts as logout. The form
        ' changes only if Logout returns True, and the Return stops a failed logout from reaching
        ' the login path.
        If Vars.currentUser.uID > 0 Then
            If Vars.currentUser.Logout() Then
                topLabel.Text = Constants.C_NOT_LOGGEDIN
                txUsername.Enabled = True
                txPassword.Enabled = True
                butLogin.Text = Constants.C_LOGIN
                txUsername.Focus()
            End If
            Return
        End If

        ' Both fields must be non-empty, otherwise the click does nothing.
        If txUsername.Text.Length > 0 And txPassword.Text.Length > 0 Then
            If Vars.currentUser.Login(txUsername.Text, txPassword.Text) Then
                butLogin.Text = Constants.C_LOGOUT
                txUsername.Clear()
                txPassword.Clear()
                txUsername.Enabled = False
                txPassword.Enabled = False
                topLabel.Text = "Welcome, " + Vars.currentUser.uName
                Me.Close()
            Else
                topLabel.Text = "Invalid username or password."
            End If
        End If

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUsers.Click
        ' If the add-user ACL check fails, the click does nothing; Using disposes the modal form
        ' once it is closed.
        If Vars.currentUser.ACLExists(Constants.R_ACL_USER, Constants.A_ADD_USER, True) Then
            Using frmUsers As New UserAclForm
                frmUsers.ShowDialog()
            End Using
        End If

    End Sub

End Class
