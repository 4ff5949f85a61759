Imports System.IO
Imports System.Reflection
Imports Xunit

Namespace Tests.DatabaseSetup

    ''' <summary>
    ''' Database Setup's jobs, each on a database made for the test on the local MariaDB
    ''' (bash .ci/db). Needs a display (xvfb-run) and MONO_IOMAP=all, as the program does.
    ''' </summary>
    Public Class DatabaseSetupTests
        Private Const Db As String = "dornelio_setup_test"

        Private Shared Sub SetField(ByVal f As Form, ByVal name As String, ByVal value As Object)
            f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, value)
        End Sub

        Private Shared Function NewFolder() As String
            Dim dir As String = Path.Combine(Path.GetTempPath(), "dbsetup-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dir)
            Return dir
        End Function

        ''' <summary>VALIDATE saves the details to the shared settings file, so each test keeps it as it was.</summary>
        Private Shared Sub KeepSettings(ByVal work As Action)
            Dim file As String = Path.Combine(Directory.GetParent(Application.StartupPath).FullName, "settings_database.xml")
            Dim before As Byte() = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
            Try
                work()
            Finally
                If before Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllBytes(file, before)
            End Try
        End Sub

        <Fact>
        Public Sub InstallCreatesTheSchemaAndItsRows()
            Database.Fresh(Db)
            Assert.Equal(15, Database.Scalar(Db, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema=DATABASE()"))
            Assert.Equal(11, Database.Scalar(Db, "SELECT COUNT(*) FROM `category` WHERE `ID` BETWEEN 1 AND 11"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM information_schema.routines WHERE routine_schema=DATABASE() AND routine_name='UpdateTracks'"))
            Assert.Equal(Db, garraVan.Vars.db_Name)
        End Sub

        <Fact>
        Public Sub InstallAnsweredCancelLeavesTheDatabase()
            Database.Fresh(Db)
            Database.Scalar(Db, "INSERT INTO `genre` SET `name`='Kept'")
            Using f As Form = Database.SetupForm(Db)
                Assert.Contains("Install process cancelled by user!", Database.Click(f, "butInstall", "Cancel"))
            End Using
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `genre`"))
        End Sub

        <Fact>
        Public Sub ValidateFindsServerAndDatabaseAndSavesTheDetails()
            Database.Fresh(Db)
            KeepSettings(Sub()
                             Using f As Form = Database.SetupForm(Db)
                                 Database.Click(f, "butCheckConnection")
                                 Assert.Equal("MYSQL SERVER IS ONLINE", Database.Find(Of Label)(f, "lbStatus").Text)
                                 Assert.Contains(Db & " database already exists.", Database.Find(Of Label)(f, "lbDescription").Text)
                                 Assert.True(Database.Find(Of Button)(f, "butBackup").Enabled)
                             End Using
                             Assert.Equal(Db, Database_Setup.Settings.GetSetting("DbName", ""))
                         End Sub)
        End Sub

        <Fact>
        Public Sub ValidateWithAnEmptyPasswordReportsTheServerOffline()
            KeepSettings(Sub()
                             Using f As Form = Database.SetupForm(Db, "")
                                 Dim log As String = Database.Click(f, "butCheckConnection")
                                 Assert.Contains("Access denied", log)
                                 Assert.Equal("- MYSQL SERVER IS OFFLINE", Database.Find(Of Label)(f, "lbStatus").Text)
                                 Assert.False(Database.Find(Of Button)(f, "butInstall").Enabled)
                             End Using
                         End Sub)
        End Sub

        <Fact>
        Public Sub BackupWritesADatedSqlFileThatRestoreReads()
            Database.Fresh(Db)
            Database.Scalar(Db, "INSERT INTO `genre` SET `name`='Zoë 🎵'")
            Dim folder As String = NewFolder()
            Using f As Form = Database.SetupForm(Db)
                SetField(f, "BackupFolder", folder)
                Assert.Contains("Operation was completed successfully", Database.Click(f, "butBackup"))
            End Using
            Dim file As String = Directory.GetFiles(folder).Single()
            Assert.Matches("^\d{8} \d{6}\.sql$", Path.GetFileName(file))
            Assert.Contains("CREATE TABLE IF NOT EXISTS `songs`", IO.File.ReadAllText(file))

            Database.Scalar(Db, "DELETE FROM `genre`")
            Database.Scalar(Db, "DROP PROCEDURE `UpdateTracks`")
            Using f As Form = Database.SetupForm(Db)
                Assert.Contains("Operation was completed successfully", Database.Click(f, "butRestore", file, "OK"))
            End Using
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `genre` WHERE `name`='Zoë 🎵'"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM information_schema.routines WHERE routine_schema=DATABASE() AND routine_name='UpdateTracks'"))
        End Sub

        <Fact>
        Public Sub BackupWithoutABackupFolderAsksForOne()
            Using f As Form = Database.SetupForm(Db)
                SetField(f, "BackupFolder", Path.Combine(Path.GetTempPath(), "no-such-folder-" & Guid.NewGuid().ToString("N")))
                Assert.Contains("Please set up the backup folder location first!", Database.Click(f, "butBackup"))
            End Using
        End Sub

        <Fact>
        Public Sub AutoBackupTickOutsideTheChosenHourWritesNothing()
            Dim folder As String = NewFolder()
            Using f As Form = Database.SetupForm(Db)
                SetField(f, "BackupFolder", folder)
                Database.Find(Of CheckBox)(f, "ckAutoBackup").Checked = True
                Database.Find(Of NumericUpDown)(f, "AutoBackupHour").Value = (Now.Hour + 1) Mod 24
                f.GetType().GetMethod("BackupTimer_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            End Using
            Assert.Empty(Directory.GetFiles(folder))
        End Sub

        <Fact>
        Public Sub TheBackupArgumentBacksUpOnceAndCloses()
            Database.Fresh(Db)
            Dim exe As String = New Uri(GetType(Database_Setup.MainForm).Assembly.CodeBase).LocalPath
            Dim root As String = NewFolder()
            Dim setup As String = Path.Combine(root, "Setup")
            Dim backups As String = Path.Combine(root, "Backup")
            Directory.CreateDirectory(setup)
            Directory.CreateDirectory(backups)
            For Each dll As String In Directory.GetFiles(Path.GetDirectoryName(exe), "*.dll").Concat({exe, exe & ".config"})
                IO.File.Copy(dll, Path.Combine(setup, Path.GetFileName(dll)))
            Next
            IO.File.WriteAllText(Path.Combine(root, "settings_database.xml"),
                "<NewDataSet>" & String.Concat({"DbServer", Database.Server, "DbName", Db, "DbUsername", Database.User, "DbPass", Database.Pass, "AutoBackupHour", "3", "BackupFolder", backups}.
                Select(Function(v, i) If(i Mod 2 = 0, "<Settings><Key>" & v & "</Key>", "<Value>" & v & "</Value></Settings>"))) & "</NewDataSet>")
            Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(setup, "Database Setup.exe") & """ backup") With {.UseShellExecute = False})
                Assert.True(p.WaitForExit(60000))
            End Using
            Dim file As String = Directory.GetFiles(backups).Single()
            Assert.Contains("-- Dump completed on", IO.File.ReadAllText(file))
        End Sub

        <Fact>
        Public Sub OptimizeRunsOptimizeTableOnEveryTable()
            Database.Fresh(Db)
            Dim before As Long = Status("Com_optimize")
            Using f As Form = Database.SetupForm(Db)
                Database.Click(f, "butOptimize", "OK")
            End Using
            Assert.Equal(15, Status("Com_optimize") - before)
        End Sub

        <Fact>
        Public Sub RepairRunsRepairTableOnEveryTable()
            Database.Fresh(Db)
            Dim before As Long = Status("Com_repair")
            Using f As Form = Database.SetupForm(Db)
                Database.Click(f, "butRepair", "OK")
            End Using
            Assert.Equal(15, Status("Com_repair") - before)
        End Sub

        ''' <summary>A server-wide statement counter (the session running this has its own, separate one).</summary>
        Private Shared Function Status(ByVal name As String) As Long
            Return Database.Scalar(Db, "SELECT VARIABLE_VALUE FROM information_schema.global_status WHERE VARIABLE_NAME='" & name.ToUpperInvariant() & "'")
        End Function
    End Class
End Namespace
