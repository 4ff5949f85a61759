Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.MainOptions

    ''' <summary>
    ''' The main program's options and set-up windows (FormOptions, FormConfig, FormPlugins,
    ''' FormShortcuts, FormAbout, LoginForm, UserAclForm), clicked through their own handlers with
    ''' the main window started as the program starts it, on a test database on the local MariaDB
    ''' (bash .ci/db).
    ''' </summary>
    Public Class OptionsWindowsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t020opt"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly UsersFile As String = Path.Combine(Application.StartupPath, "users.xml")
        Private ReadOnly ShortcutsFile As String = Path.Combine(Application.StartupPath, "settings_shortcuts.xml")
        Private ReadOnly DateFormat As String
        Private ReadOnly Aux1Channel, Buffer As Integer
        Private Window As Global.DorneLio.MainForm

        Public Sub New()
            Database.Fresh(Db)
            ' FormConfig lists the language folders beside the program.
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Languages", "English (United States)"))
            If File.Exists(UsersFile) Then File.Delete(UsersFile)
            If File.Exists(ShortcutsFile) Then File.Delete(ShortcutsFile)
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Settings.Item("settings_general", "AutoPlay", "") = "False"
            Settings.Item("settings_general", "AutoDJStart", "") = "False"
            Settings.Item("settings_general", "ColorPlayed", "") = "0"
            Settings.Item("settings_general", "ColorDisabled", "") = "0"
            Settings.Item("settings_general", "Language", "") = "English (United States)"
            Settings.Item("UserManagement", "Enabled", "") = "False"
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Run(Window, "MainFormLoad", Window, EventArgs.Empty)
            DateFormat = Vars.DateFormat
            Aux1Channel = Vars.sc_aux1(1)
            Buffer = Vars.BASS_CONFIG_BUFFER
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f IsNot Window Then f.Dispose()
            Next
            Window.Dispose()
            Vars.DateFormat = DateFormat
            Vars.ShortcutButton1 = "---"
            Vars.sc_aux1(1) = Aux1Channel
            Vars.BASS_CONFIG_BUFFER = Buffer
            Settings.SaveSettings()
            Settings.Item("UserManagement", "Enabled", "") = "False"
            Vars.currentUser = New Users.UserData
            If File.Exists(UsersFile) Then File.Delete(UsersFile)
            If File.Exists(ShortcutsFile) Then File.Delete(ShortcutsFile)
            Shortcuts.AddShortcuts()
        End Sub

        Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
            Return ModalAnswer.Find(Of T)(f, name)
        End Function

        ''' <summary>Clicks a control as a person would (its Click event).</summary>
        Private Shared Sub Click(f As Control, name As String)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(f, name), {EventArgs.Empty})
        End Sub

        Private Shared Sub Pick(c As ComboBox, text As String)
            c.SelectedIndex = c.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString() = text)
        End Sub

        <Fact>
        Public Sub Hub_OpensFromTheMainWindow_AndEachButtonOpensItsWindow()
            Dim expected As New Dictionary(Of String, Type) From {
                {"butOptions", GetType(Global.DorneLio.FormConfig)}, {"butPlugins", GetType(Global.DorneLio.FormPlugins)},
                {"butRotations", GetType(Global.DorneLio.FormSongRotations)}, {"butImportTrack", GetType(Global.DorneLio.FormSongDetails)},
                {"butImportFolder", GetType(Global.DorneLio.FormMassImport)}, {"butCategories", GetType(Global.DorneLio.FormCategories)},
                {"butAbout", GetType(Global.DorneLio.FormAbout)}, {"butShortcuts", GetType(Global.DorneLio.FormShortcuts)},
                {"butEvents", GetType(Global.DorneLio.FormEventsList)}}
            For Each button As KeyValuePair(Of String, Type) In expected
                Dim seen As New List(Of Type)
                Using New ModalAnswer(Sub(f)
                                          seen.Add(f.GetType())
                                          If TypeOf f Is Global.DorneLio.FormOptions Then
                                              Click(f, button.Key)
                                              ' About leaves the hub open.
                                              If f.Visible Then f.Close()
                                          Else
                                              f.Close()
                                          End If
                                      End Sub)
                    Click(Window, "butOptions")
                End Using
                Assert.Equal(GetType(Global.DorneLio.FormOptions), seen(0))
                Assert.Equal(button.Value, seen(1))
            Next
        End Sub

        <Fact>
        Public Sub Config_SaveWritesTheSettingsFiles_AndTheMainWindowUsesThem_CancelLeavesThem()
            Recorder.Plugged(Window)
            Dim f As New Global.DorneLio.FormConfig
            f.Show()
            Assert.Equal("1. Default", Find(Of ComboBox)(f, "cbAux1Card").Text)
            Find(Of TextBox)(f, "txDateFormat").Text = "yyyy/MM/dd"
            Find(Of ComboBox)(f, "cbAux1Channel").SelectedIndex = 2
            Find(Of NumericUpDown)(f, "nmBuffer").Value = 600
            Pick(Find(Of ComboBox)(f, "cbButton1"), "Recorder")
            Click(f, "bSaveGenSettings")
            Assert.True(f.IsDisposed)
            Assert.Equal("yyyy/MM/dd", Settings.Item("settings_general", "DateFormat"))
            Assert.Equal("600", Settings.Item("settings_general", "BASS_CONFIG_BUFFER"))
            Assert.Equal("1", Settings.Item("settings_soundcards", "sc_aux1"))
            Assert.Equal("2", Settings.Item("settings_soundcards", "ch_aux1"))
            Assert.Equal("Recorder", Settings.Item("settings_general", "ShortcutButton1"))
            ' The main window's clock and its first plug-in button take the new values.
            Run(Window, "Timer_Events", Window, EventArgs.Empty)
            Assert.Equal(Now.ToString("yyyy/MM/dd"), Find(Of Control)(Window, "lbDate").Text)
            Assert.Equal("REC TITLE", Find(Of Control)(Window, "butMenu1").Text)

            Dim again As New Global.DorneLio.FormConfig
            again.Show()
            Assert.Equal("yyyy/MM/dd", Find(Of TextBox)(again, "txDateFormat").Text)
            Assert.Equal(2, Find(Of ComboBox)(again, "cbAux1Channel").SelectedIndex)
            Find(Of TextBox)(again, "txDateFormat").Text = "HH"
            Click(again, "bCancelGenSet")
            Assert.True(again.IsDisposed)
            Assert.Equal("yyyy/MM/dd", Vars.DateFormat)
            Assert.Equal("yyyy/MM/dd", Settings.Item("settings_general", "DateFormat"))
        End Sub

        <Fact>
        Public Sub Config_KeepsTheDesignerCaptions_WhereTheLanguageFileHasNoText()
            Dim f As New Global.DorneLio.FormConfig
            f.Show()
            Assert.Equal("Program Priority", Find(Of Label)(f, "lbProgramPriority").Text)
            Assert.Equal("Ok", Find(Of Control)(f, "bSaveGenSettings").Text)
        End Sub

        <Fact>
        Public Sub Plugins_ListsTheLoadedPlugins_AndItsButtonsOpenThePluginsWindows()
            Dim r As Recorder = Recorder.Plugged(Window)
            Dim f As New Global.DorneLio.FormPlugins
            f.Show()
            Dim list As ListBox = Find(Of ListBox)(f, "lsPlugins")
            Dim i As Integer = list.Items.IndexOf("Recorder - Records calls 1.2")
            Assert.True(i >= 0)
            list.SelectedIndex = i
            Click(f, "butShow")
            Click(f, "butConfigure")
            Click(f, "butAbout")
            Run(f, "lsPlugins_DoubleClick", list, EventArgs.Empty)
            Assert.Equal({"ShowMain", "ShowConfig", "ShowAbout", "ShowConfig"}, r.Calls)
        End Sub

        <Fact>
        Public Sub Shortcuts_NewKeyIsSaved_AndTheMainWindowRunsItsAction()
            Dim f As New Global.DorneLio.FormShortcuts
            f.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(f, "dgShortcuts")
            Dim row As Integer = grid.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value.ToString = "TooglePauseEvents").Index
            grid.Rows(row).Selected = True
            Run(f, "dgShortcuts_CellDoubleClick", grid, New DataGridViewCellEventArgs(0, row))
            Run(f, "FormShortcuts_KeyDown", f, New KeyEventArgs(Keys.F9))
            Click(f, "butModify")
            Click(f, "butSave")
            Assert.Contains("Name=""TooglePauseEvents"" Target=""Main"" Control=""False"" Shift=""False"" KeyCode=""120""", File.ReadAllText(ShortcutsFile))
            ' As at the program's start, the list is read again from the file.
            Shortcuts.AddShortcuts()
            Dim paused As Boolean = CBool([Get](Window, "PauseEvents"))
            Run(Window, "MainFormKeyDown", Window, New KeyEventArgs(Keys.F9))
            Assert.Equal(Not paused, CBool([Get](Window, "PauseEvents")))
        End Sub

        <Fact>
        Public Sub About_ShowsTheVersionAndThePlayableFormats()
            Dim f As New Global.DorneLio.FormAbout
            f.Show()
            Assert.Equal("DorneLio v" & Application.ProductVersion, Find(Of Label)(f, "lbVersion").Text)
            Assert.NotEmpty(Vars.PlayFormats)
            Assert.EndsWith(Vars.PlayFormats, Find(Of RichTextBox)(f, "tBoxAbout").Text)
            Click(f, "bClose")
            Assert.False(f.Visible)
        End Sub

        <Fact>
        Public Sub Login_LogsTheAdministratorInAndOut()
            Dim f As New Global.DorneLio.LoginForm
            f.Show()
            Find(Of TextBox)(f, "txUsername").Text = "admin"
            Find(Of TextBox)(f, "txPassword").Text = "wrong"
            Click(f, "butLogin")
            Assert.Equal(0, Vars.currentUser.uID)
            Assert.Equal("Login failed!", Find(Of Control)(f, "topLabel").Text)
            Find(Of TextBox)(f, "txPassword").Text = "admin"
            Click(f, "butLogin")
            Assert.Equal(1, Vars.currentUser.uID)
            Assert.False(f.Visible)

            Dim again As New Global.DorneLio.LoginForm
            again.Show()
            Assert.Equal("Logout: admin", Find(Of Control)(again, "topLabel").Text)
            Click(again, "butLogin")
            Assert.Equal(0, Vars.currentUser.uID)
            Assert.True(Find(Of TextBox)(again, "txUsername").Enabled)
        End Sub

        <Fact>
        Public Sub Users_AddsAUserWithARight_AndTheRightsCheckFollowsIt()
            Users.AddProgramPermission(New Users.ACL("Plugin Test", "Modify Plugin Options"))
            Users.AddProgramPermission(New Users.ACL("Plugin Test", "Delete Things"))
            ' While user management is off, everyone holds every right.
            Assert.True(Vars.currentUser.ACLExists("Plugin Test", "Delete Things"))
            Dim login As New Global.DorneLio.LoginForm
            login.Show()
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f IsNot Global.DorneLio.UserAclForm Then
                                          ModalAnswer.Accept(f)
                                          Return
                                      End If
                                      Find(Of TextBox)(f, "txUsername").Text = "dj"
                                      Find(Of TextBox)(f, "txPassword").Text = "pw"
                                      Click(f, "butAddUser")
                                      Dim users As ListBox = Find(Of ListBox)(f, "lsUsers")
                                      users.SelectedIndex = users.Items.Cast(Of Object).ToList().FindIndex(Function(u) u.ToString = "dj")
                                      Dim acl As DataGridView = Find(Of DataGridView)(f, "dtACL")
                                      For Each r As DataGridViewRow In acl.Rows
                                          If r.Cells(0).Value.ToString = "Plugin Test" AndAlso r.Cells(1).Value.ToString = "Modify Plugin Options" Then r.Cells(2).Value = "True"
                                      Next
                                      Click(f, "butSaveACL")
                                      Find(Of CheckBox)(f, "ckUserManagement").Checked = True
                                      Click(f, "butClose")
                                  End Sub)
                Click(login, "Users")
            End Using
            Assert.Equal("True", Settings.Item("UserManagement", "Enabled"))
            Assert.Equal(0, Vars.currentUser.uID)
            Assert.Contains("<name>dj</name>", File.ReadAllText(UsersFile))

            Vars.currentUser.Logout()
            Assert.False(Vars.currentUser.ACLExists("Plugin Test", "Modify Plugin Options"))
            Assert.True(Vars.currentUser.Login("dj", "pw"))
            Assert.True(Vars.currentUser.ACLExists("Plugin Test", "Modify Plugin Options"))
            Assert.False(Vars.currentUser.ACLExists("Plugin Test", "Delete Things"))
        End Sub

    End Class

End Namespace
