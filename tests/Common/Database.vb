Imports System.IO
Imports System.Reflection
Imports MySqlConnector

Namespace Tests

    ''' <summary>
    ''' A fresh test database for any part's tests, made the way the program makes it: Database
    ''' Setup's INSTALL DATABASE (drop, create, import Sql\database.sql from its folder) run on
    ''' MariaDB at 127.0.0.1 (.ci/db makes the user dornelio/dornelio). Fresh() then points
    ''' garraVan's Vars at it. Also the helpers that drive Database Setup's window in its tests:
    ''' the window is made but not shown, buttons are clicked through their Click event, and
    ''' message boxes and file dialogs are answered as a person would.
    ''' </summary>
    Public NotInheritable Class Database
        Public Const Server As String = "127.0.0.1"
        Public Const User As String = "dornelio"
        Public Const Pass As String = "dornelio"
        Public Const TestName As String = "dornelio_test"
        Private Shared ReadOnly Gate As New Object

        ''' <summary>(Re)creates database `name` from database.sql through Database Setup's install.</summary>
        Public Shared Sub Fresh(Optional ByVal name As String = TestName)
            SyncLock Gate
                Using f As Form = SetupForm(name)
                    Dim log As String = Click(f, "butInstall", "OK")
                    If Not log.Contains("Operation was completed successfully") OrElse Scalar(name, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema=DATABASE()") = 0 Then
                        Throw New InvalidOperationException("Installing " & name & " failed (is " & Path.Combine(Application.StartupPath, "Sql", "database.sql") & " there, and MariaDB up? bash .ci/db): " & log)
                    End If
                End Using
                garraVan.Vars.db_Server = Server
                garraVan.Vars.db_Name = name
                garraVan.Vars.db_User = User
                garraVan.Vars.db_Pass = Pass
            End SyncLock
        End Sub

        ''' <summary>Database Setup's window (not shown) with the connection boxes filled in.</summary>
        Public Shared Function SetupForm(ByVal dbName As String, Optional ByVal password As String = Pass) As Form
            Dim f As New Database_Setup.MainForm()
            Find(Of TextBox)(f, "txDbServer").Text = Server
            Find(Of TextBox)(f, "txDbName").Text = dbName
            Find(Of TextBox)(f, "txDbUsername").Text = User
            Find(Of TextBox)(f, "txDbPass").Text = password
            Return f
        End Function

        Public Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
            Return DirectCast(f.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>
        ''' Clicks button `name` and answers the dialogs it opens in turn: a button text ("OK",
        ''' "Cancel") for a message box, a file path for a file dialog. Then waits until the work it
        ''' started in the background is done and returns the log window's text.
        ''' </summary>
        Public Shared Function Click(ByVal f As Form, ByVal name As String, ParamArray answers() As String) As String
            Dim pending As New Queue(Of String)(answers)
            Using New Common.ModalAnswer(Sub(d)
                                             Dim reply As String = pending.Dequeue()
                                             If reply.Contains(Path.DirectorySeparatorChar) Then Common.ModalAnswer.Accept(d, reply) Else Common.ModalAnswer.Press(d, reply)
                                         End Sub)
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Button)(f, name), {EventArgs.Empty})
                Dim worker = DirectCast(f.GetType().GetField("_bgWorker", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), ComponentModel.BackgroundWorker)
                Dim until As Date = Now.AddSeconds(60)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop While (worker.IsBusy OrElse pending.Count > 0) AndAlso Now < until
                Application.DoEvents()
            End Using
            Return String.Join(Environment.NewLine, Find(Of ListBox)(f, "logwind").Items.Cast(Of Object))
        End Function

        ''' <summary>A one-value query on database `name`, for checks.</summary>
        Public Shared Function Scalar(ByVal name As String, ByVal sql As String) As Long
            Using conn As New MySqlConnection("server=" & Server & ";user=" & User & ";pwd=" & Pass & ";database=" & name & ";sslmode=none")
                conn.Open()
                Using cmd As New MySqlCommand(sql, conn)
                    Return Convert.ToInt64(cmd.ExecuteScalar())
                End Using
            End Using
        End Function
    End Class
End Namespace
