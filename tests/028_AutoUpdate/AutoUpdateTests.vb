Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Reflection.Emit
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.AutoUpdate

    ''' <summary>
    ''' The updater's window (its My.Forms instance, as the program starts it) on assemblies made
    ''' here with real version resources: older ones in a folder under the test folder (which the
    ''' updater scans), newer ones served by a listener on 127.0.0.1 that answers the update index
    ''' (Name, Version, FilePath) and the files. settings_general's UpdateServer points at it.
    ''' </summary>
    Public Class AutoUpdateTests
        Implements IDisposable

        Private Const Port As Integer = 47331
        Private ReadOnly Installed As String = Path.Combine(Application.StartupPath, "autoupdate-test")
        Private ReadOnly Served As String = Path.Combine(Path.GetTempPath(), "autoupdate-" & Guid.NewGuid().ToString("N"))
        Private ReadOnly Listener As New HttpListener
        Private ReadOnly Requests As New List(Of String)
        Private ReadOnly Kept As New Dictionary(Of String, Byte())
        Private ReadOnly Context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Private Window As Form
        Private FilesMissing As Boolean = False

        Public Sub New()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml").Concat({Path.GetFullPath("AutoUpdateLog.txt")}).Where(AddressOf File.Exists)
                Kept(f) = File.ReadAllBytes(f)
            Next
            File.Delete("AutoUpdateLog.txt")
            garraVan.Settings.Item("settings_general", "UpdateServer") = "http://127.0.0.1:" & Port & "/updates/index.php"
            Emit(Path.Combine(Installed, "DorneLio.exe"), "3.4.5.6")
            Emit(Path.Combine(Installed, "UpdTiny.dll"), "1.0.0.0")
            Emit(Path.Combine(Installed, "UpdSame.dll"), "2.0.0.0")
            Emit(Path.Combine(Served, "UpdTiny.dll"), "1.2.0.0")
            Emit(Path.Combine(Served, "UpdSame.dll"), "2.0.0.0")
            Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
            Listener.Start()
            Dim serve As New Threading.Thread(AddressOf Answer) With {.IsBackground = True}
            serve.Start()
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Window IsNot Nothing Then Window.Dispose()
            Threading.SynchronizationContext.SetSynchronizationContext(Context)
            Listener.Close()
            File.Delete("AutoUpdateLog.txt")
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                If Not Kept.ContainsKey(f) Then File.Delete(f)
            Next
            For Each k In Kept
                File.WriteAllBytes(k.Key, k.Value)
            Next
            Directory.Delete(Installed, True)
            Directory.Delete(Served, True)
        End Sub

        ''' <summary>Writes an assembly whose file and product versions are version (product: product, if given).</summary>
        Private Shared Sub Emit(file As String, version As String, Optional product As String = Nothing)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            Dim name As New AssemblyName(Path.GetFileNameWithoutExtension(file)) With {.Version = New Version(version)}
            Dim builder As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(name, AssemblyBuilderAccess.Save, Path.GetDirectoryName(file))
            builder.SetCustomAttribute(New CustomAttributeBuilder(GetType(AssemblyFileVersionAttribute).GetConstructor({GetType(String)}), {version}))
            builder.SetCustomAttribute(New CustomAttributeBuilder(GetType(AssemblyInformationalVersionAttribute).GetConstructor({GetType(String)}), {If(product, version)}))
            builder.DefineDynamicModule(name.Name, Path.GetFileName(file))
            builder.DefineVersionInfoResource()
            builder.Save(Path.GetFileName(file))
        End Sub

        ''' <summary>The update index of the served folder, and its files (404 while FilesMissing).</summary>
        Private Sub Answer()
            Try
                Do
                    Dim c As HttpListenerContext = Listener.GetContext()
                    SyncLock Requests
                        Requests.Add(c.Request.RawUrl)
                    End SyncLock
                    Dim body As Byte() = {}
                    If c.Request.Url.AbsolutePath = "/updates/index.php" Then
                        Dim index As New XElement("Updates", Directory.GetFiles(Served).Select(Function(f) New XElement("File",
                            New XElement("Name", Path.GetFileName(f)), New XElement("Version", FileVersionInfo.GetVersionInfo(f).ProductVersion),
                            New XElement("FilePath", "http://127.0.0.1:" & Port & "/files/" & Path.GetFileName(f)))))
                        body = Text.Encoding.UTF8.GetBytes(index.ToString)
                    ElseIf Not FilesMissing AndAlso File.Exists(Path.Combine(Served, Path.GetFileName(c.Request.Url.AbsolutePath))) Then
                        body = File.ReadAllBytes(Path.Combine(Served, Path.GetFileName(c.Request.Url.AbsolutePath)))
                    Else
                        c.Response.StatusCode = 404
                    End If
                    c.Response.OutputStream.Write(body, 0, body.Length)
                    c.Response.Close()
                Loop
            Catch ex As Exception
            End Try
        End Sub

        Private Function Member(Of T)(target As Object, name As String) As T
            Dim p As PropertyInfo = target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            Return CType(If(p IsNot Nothing, p.GetValue(target), target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)), T)
        End Function

        ''' <summary>Opens the window the program opens: My.Forms.FormAutoUpdate.</summary>
        Private Sub Open()
            Dim forms As Object = GetType(Global.AutoUpdate.FormAutoUpdate).Assembly.GetType("AutoUpdate.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
            Window = CType(forms.GetType().GetProperty("FormAutoUpdate").GetValue(forms), Form)
            Window.Show()
            Application.DoEvents()
        End Sub

        ''' <summary>Presses Update and answers the closing message; returns its title once the work is done.</summary>
        Private Function Update() As String
            Dim answered As New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
            Using answered
                Member(Of Button)(Window, "butUpdate").PerformClick()
                Dim worker As ComponentModel.BackgroundWorker = Member(Of ComponentModel.BackgroundWorker)(Member(Of Object)(Window, "updater"), "xWorker")
                Dim until As Date = Now.AddSeconds(30)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop While (worker.IsBusy OrElse answered.Titles.Count = 0) AndAlso Now < until
                Application.DoEvents()
            End Using
            Return String.Join("|", answered.Titles)
        End Function

        Private Function Log() As String
            Return Member(Of TextBox)(Window, "txLog").Text
        End Function

        <Fact>
        Public Sub ScanAndCheck_ListTheNewerFiles_AskingWithTheProgramVersion()
            Open()
            Assert.Equal({"UpdTiny.dll  1.0.0.0 -> 1.2.0.0"}, Member(Of ListBox)(Window, "lsFiles").Items.Cast(Of String))
            Assert.Contains("1 update(s) found.", Log())
            Assert.True(Member(Of Button)(Window, "butUpdate").Enabled)
            Assert.Equal({"/updates/index.php?v=3.4.5.6"}, Requests)
        End Sub

        <Fact>
        Public Sub Check_ALocalVersionWithASuffix_IsLeftOut()
            Emit(Path.Combine(Installed, "UpdBeta.dll"), "1.0.0.0", "1.0.0-beta")
            Emit(Path.Combine(Served, "UpdBeta.dll"), "1.1.0.0")
            Open()
            Assert.Equal({"UpdTiny.dll  1.0.0.0 -> 1.2.0.0"}, Member(Of ListBox)(Window, "lsFiles").Items.Cast(Of String))
        End Sub

        <Fact>
        Public Sub Check_WithTheServerUnreachable_SaysSo()
            Listener.Stop()
            Open()
            Assert.Contains("The update server cannot be reached.", Log())
            Assert.Empty(Member(Of ListBox)(Window, "lsFiles").Items)
            Assert.False(Member(Of Button)(Window, "butUpdate").Enabled)
        End Sub

        <Fact>
        Public Sub Download_ReplacesTheFile_KeepsTheOldOne_AndLogs()
            Open()
            Assert.Equal("Done", Update())
            Assert.Equal("1.2.0.0", FileVersionInfo.GetVersionInfo(Path.Combine(Installed, "UpdTiny.dll")).ProductVersion)
            Assert.Equal("1.0.0.0", FileVersionInfo.GetVersionInfo(Path.Combine(Installed, "UpdTiny.dll.old")).ProductVersion)
            Assert.False(File.Exists(Path.Combine(Installed, "UpdSame.dll.old")))
            Assert.Matches(": UPDATED: .*UpdTiny\.dll\r?\n$", File.ReadAllText("AutoUpdateLog.txt"))
            Assert.Equal(0, Member(Of ProgressBar)(Window, "pbUpdate").Value)
        End Sub

        <Fact>
        Public Sub Download_Failing_ShowsTheErrorAndTheErrorMessage()
            Open()
            FilesMissing = True
            Assert.Equal("Error", Update())
            Assert.Contains("UpdTiny.dll UPDATE ERROR: ", Log())
            Assert.DoesNotContain("update(s) found", Log())
            Assert.Equal("", File.ReadAllText("AutoUpdateLog.txt"))
        End Sub

        <Fact>
        Public Sub Download_Failing_PutsTheOriginalBack()
            Open()
            FilesMissing = True
            Assert.Equal("Error", Update())
            Assert.Equal("1.0.0.0", FileVersionInfo.GetVersionInfo(Path.Combine(Installed, "UpdTiny.dll")).ProductVersion)
            Assert.False(File.Exists(Path.Combine(Installed, "UpdTiny.dll.old")))
        End Sub

    End Class

End Namespace
