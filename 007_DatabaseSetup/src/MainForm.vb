' A Windows Forms tool that checks a MySQL server and then installs, backs up, restores or updates
' one database through MySqlBackup, runs typed queries, and optimizes or repairs its tables. Every
' connection string is built from the text boxes by DoConnectionString, and those boxes are loaded
' from and saved back to Settings. Long imports and exports share the form-level conn, cmd and
' Mbk. A button handler opens conn, builds Mbk, sets operation and passes a file path to bgWorker,
' whose DoWork branches on operation. Mbk progress events copy counters into fields that
' RefreshTimer reads to drive pBar, and RunWorkerCompleted closes the connection and re-enables
' the buttons. A "backup" argument runs one export at load and closes the form when it finishes.
Imports System
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Imports MySqlConnector

Public Partial Class MainForm
	
	''' <summary>
	''' Selects the branch taken by BgWorker_DoWork and RefreshTimer_Tick. It stays None until a
	''' button or timer sets it, so it must be set before the worker starts.
	''' </summary>
	Private Enum CurrentProcessType As Integer
		[Export]
		[Import]
		None
	End Enum
	Private operation As CurrentProcessType = CurrentProcessType.None
	Dim StartRDJ As Boolean = False
	''' <summary>
	''' When minimize-to-tray is on, FormClosing lets the form really close only if this is True;
	''' otherwise closing just hides it.
	''' </summary>
	Dim closeMe As Boolean = False
	Dim BackupFolder As String = ""
	''' <summary>
	''' Unattended mode set by the "backup" argument. It suppresses the balloon tip and tray
	''' toggling, skips the close-to-tray logic, and makes ExportCompleted close the form.
	''' </summary>
	Dim JustBackup As Boolean = False
	Dim backupTicks As Long = 0
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
		System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-GB")
		InitializeComponent()
		
		' Element 0 is the executable path, so the first real argument is args(1). Only that one
		' is examined, and unrecognised values are ignored.
		Dim args As String() = Environment.GetCommandLineArgs
		If args.Length > 1 Then
			Select Case args(1).ToString
				Case "RestartRDJ"
					StartRDJ = True
				Case "backup"
					closeMe = True
					JustBackup = True
					' Backup mode starts minimized; MainFormLoad then starts the export once the
					' server check passes.
					WindowState = FormWindowState.Minimized
			End Select
		End If
			
	End Sub
	
	Private Sub MainFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		
		' Any exception from these conversions is swallowed and the rest of this block is skipped.
		' The later controls then keep their designer values, and BackupFolder stays empty.
		Try
			ckAutoBackup.Checked = Settings.GetSetting("AutoBackupEnable", "False")
			AutoBackupHour.Value = Settings.GetSetting("AutoBackupHour", "")
			ckMinimize2Tray.Checked = Settings.GetSetting("MinimizeToTray", "False")
			txBackupLocation.Text = Settings.GetSetting("BackupFolder", "")
			BackupFolder = txBackupLocation.Text
		Catch ex As Exception
		End Try
		txDbServer.Text = Settings.GetSetting("DbServer", "127.0.0.1")
		txDbName.Text = Settings.GetSetting("DbName", "dornelio2")
		txDbUsername.Text = Settings.GetSetting("DbUsername", "root")
		txDbPass.Text = Settings.GetSetting("DbPass", "")
		ckSSL.Checked = Settings.GetSetting("SSL", "False")
		
		' Connecting to the built-in mysql schema tests the server and credentials whether or not
		' the target database exists. The second check, against txDbName, decides whether backup
		' and restore are offered.
		If CheckConnection("mysql") Then
			
			With lbStatus
				.Text = "MYSQL SERVER IS ONLINE"
				.BackColor = Color.Green
			End With
			
			Dim RespString As String = ""
			RespString = "- MySQL Server seems to be online." & Environment.NewLine
			butInstall.Enabled = True
			
			If CheckConnection(txDbName.Text) Then
				butBackup.Enabled = True
				butRestore.Enabled = True
				RespString &= ("- " & txDbName.Text & " database already exists.") & Environment.NewLine
				RespString &= ("- Please choose the desired operation.")
			Else
				RespString &= ("- " & txDbName.Text & " doesn't exists!") & Environment.NewLine
				RespString &= ("- Press INSTALL button to create it.")
			End If
			lbDescription.Text = RespString
			
			If JustBackup Then
				' operation must be Export before DoBackup, because both the worker and the
				' progress timer branch on it.
				operation = CurrentProcessType.Export
				DoBackup()
			End If
			
		Else

			With lbStatus
				.Text = "MYSQL SERVER IS OFFLINE"
				.BackColor = Color.Red
			End With

			Dim RespString As String = ""
			RespString = "- MySQL Server seem to be offline!" & Environment.NewLine
			RespString &= ("- Make sure that you entered the corect login information for the MySQL server.") & Environment.NewLine
			RespString &= ("- Press VALIDATE button to refresh.")
			lbDescription.Text = RespString
			butInstall.Enabled = False
			butBackup.Enabled = False
			butRestore.Enabled = False
			If JustBackup Then
				MsgBox("MYSQL SERVER IS OFFLINE", MsgBoxStyle.Exclamation, "Backup Error")
				' In backup mode an offline server ends the run here, since no export will ever
				' raise ExportCompleted.
				Close()
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Builds a MySqlConnector connection string from the form fields. For example, "db.local:3307"
	''' becomes server=db.local;port=3307;. An entry with a trailing colon, such as "db.local:",
	''' splits into one element, so the raw text including the colon is used as the server. A
	''' non-numeric port makes CInt throw.
	''' </summary>
	Private Function DoConnectionString(Optional databaseName As String = Nothing) As String
		Dim _conn As String
		If (txDbServer.Text.Contains(":")) Then 'for non default ports
			Dim separators As Char() = New Char() {":"}
			Dim elements As String() = txDbServer.Text.Split(separators, StringSplitOptions.RemoveEmptyEntries)
			If elements.Length > 1 Then
				_conn = "server=" & elements(0) & ";"
				_conn &= "port=" & CInt(elements(1)) & ";"
			Else
				_conn = "server=" & txDbServer.Text & ";"
			End If
		Else
			_conn = "server=" & txDbServer.Text & ";"
		End If
		
		_conn &= "user=" & txDbUsername.Text & ";"
		' The pwd key is added only when a password was typed, so an empty box connects with no
		' password at all.
		If txDbPass.Text.Length > 0 Then
			_conn &= "pwd=" & txDbPass.Text & ";"
		End If
		' In VB, a String compared with = Nothing is also equal to "". Both an omitted argument
		' and an empty string therefore fall back to txDbName, which is wrapped in single quotes;
		' explicit names are not quoted.
		If databaseName = Nothing Then
			_conn &= "database='" & txDbName.Text & "';"
		Else
			_conn &= "database=" & databaseName & ";"
		End If

		' An unchecked SSL box adds sslmode=none; when it is checked, the driver's default SSL
		' mode applies.
		If Not ckSSL.Checked Then _conn &= "sslmode=none;"
		_conn &= "usecompression=true;convertzerodatetime=true;Allow User Variables=True;"
		Return _conn
	End Function
	
	''' <summary>
	''' Opens a throwaway connection to theDatabase and pings it. It returns True only if both the
	''' open and the ping succeed. A MySqlException is logged and gives False; other exception
	''' types, such as a bad port from DoConnectionString, propagate to the caller. The connection
	''' is closed in Finally either way.
	''' </summary>
	Private Function CheckConnection( theDatabase As String ) As Boolean
		Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder(DoConnectionString(theDatabase))
		Dim conn As MySqlConnection = New MySqlConnection(myConnectionString.ConnectionString)
		Dim result As Boolean = False
		Try
			If conn.State = ConnectionState.Closed Then
				conn.Open()
				If conn.Ping() Then
					result = True
				End If
			End If
		Catch ex As MySqlException
			logwind.Items.Add("ERROR: " & ex.Message)
		Finally
			conn.Close()
			conn.Dispose()
		End Try
		Return result
	End Function
	
	''' <summary>
	''' Releases the shared conn and cmd used by backup and restore. It is called on cancel, on
	''' worker failure and on completion, so it can run more than once per operation. The fields are
	''' not cleared, so later calls close and dispose the same objects again.
	''' </summary>
	Private Sub CloseConnection()
		If conn IsNot Nothing Then
			conn.Close()
			conn.Dispose()
		End If
		cmd?.Dispose()
	End Sub
	
	#Region " -------- Backup / Restore -------- "

	''' <summary>
	''' Shared connection and command, owned by whichever import or export started last. Each
	''' starter replaces them and recreates Mbk.
	''' </summary>
	Private conn As MySqlConnection
	Private cmd As MySqlCommand
	Private WithEvents Mbk As MySqlBackup
	''' <summary>
	''' Progress counters written by Mbk's progress events during the background work.
	''' RefreshTimer_Tick reads them on the UI thread, so the worker never touches controls
	''' directly.
	''' </summary>
	Private curBytes As Integer = 0
	Private totalBytes As Integer = 0
	Private _currentTableName As String = ""
	Private _totalRowsInCurrentTable As Integer = 0
	Private _totalRowsInAllTables As Integer = 0
	Private _currentRowIndexInCurrentTable As Integer = 0
	Private _currentRowIndexInAllTable As Integer = 0
	Private _totalTables As Integer = 0
	Private _currentTableIndex As Integer = 0
	''' <summary>
	''' Set by the Cancel button, checked by both progress handlers and the timer, and reset in
	''' RunWorkerCompleted.
	''' </summary>
	Private cancel As Boolean = False
	
	Private Sub BtCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
		cancel = True
		' The connection is closed immediately as well as flagged. The running import or export
		' either fails or stops at its next progress report, and RunWorkerCompleted still runs to
		' report the cancellation.
		CloseConnection()
		RefreshTimer.Stop()
		butCancel.Enabled = false
	End Sub
	
	Private Function GetBackupFile() As String
		' Names the file after the current local time in yyyyMMdd HHmmss form, so names sort
		' chronologically. Two backups started in the same second get the same name.
		Return BackupFolder & "\" & DateTime.Now.ToString("yyyyMMdd HHmmss") & ".sql"
	End Function
	
	Private Sub ExportProgressChanged(sender As Object, e As ExportProgressArgs) Handles Mbk.ExportProgressChanged
		' Cancellation is only noticed here, at each progress report, so stopping waits for the
		' next report interval.
		If cancel Then Mbk.StopAllProcess()
		' CInt narrows the library's counters; a count above Integer.MaxValue would raise
		' OverflowException inside this event.
		_currentRowIndexInAllTable = CInt(e.CurrentRowIndexInAllTables)
		_currentRowIndexInCurrentTable = CInt(e.CurrentRowIndexInCurrentTable)
		_currentTableIndex = e.CurrentTableIndex
		_currentTableName = e.CurrentTableName
		_totalRowsInAllTables = CInt(e.TotalRowsInAllTables)
		_totalRowsInCurrentTable = CInt(e.TotalRowsInCurrentTable)
		_totalTables = e.TotalTables
	End Sub
	
	''' <summary>
	''' In backup mode this is the only place that closes the form after an export has started.
	''' </summary>
	Private Sub ExportCompleted() Handles Mbk.ExportCompleted
		If JustBackup = True Then
			Close()
		End If
	End Sub
	
	''' <summary>
	''' Runs on the worker thread with the file path as the argument. Export writes the dump to that
	''' file. Import reads the whole file as UTF-8, rewrites some dump text, and imports the result.
	''' Any exception is swallowed after closing the connection, so completion is judged only by
	''' cancel and Mbk.LastError.
	''' </summary>
	Private Sub BgWorker_DoWork( sender As Object, e As DoWorkEventArgs) Handles bgWorker.DoWork
		If e.Argument.ToString IsNot Nothing Then
			Select Case operation
				Case CurrentProcessType.[Export]
					Try
						Mbk.ExportToFile(e.Argument.ToString())
					Catch ex As Exception
						CloseConnection()
					End Try
				Case CurrentProcessType.Import
					Try
						' If the chosen file does not exist, nothing is imported and no message is
						' given; RunWorkerCompleted still reports.
						If IO.File.Exists(e.Argument.ToString()) Then
							Dim str As String = IO.File.ReadAllText(e.Argument.ToString, System.Text.Encoding.UTF8)
							' Each Regex.Replace escapes the literal search text and doubles "$"
							' in the replacement, so both are treated literally. IgnoreCase means
							' "VARCHAR(255)" also matches. The replacements run over the whole
							' text, data rows included, so any value containing one of these
							' strings is changed as well.
							Dim replacement As String = "/*!40101 SET NAMES utf8mb4 */;"
							Dim newInput As String = Regex.Replace(str, Regex.Escape("/*!40101 SET NAMES latin1 */;"), replacement.Replace("$", "$$"), RegexOptions.IgnoreCase)
							replacement = "varchar(250)"
							newInput = Regex.Replace(newInput, Regex.Escape("varchar(255)"), replacement.Replace("$", "$$"), RegexOptions.IgnoreCase)
							replacement = ""
							newInput = Regex.Replace(newInput, Regex.Escape("USING HASH"), replacement.Replace("$", "$$"), RegexOptions.IgnoreCase)
							replacement = "DEFAULT CHARSET=utf8mb4"
							' This runs before the utf8/utf8_general_ci rewrite; "utf8mb4" left by
							' this step cannot match that later pattern, because "mb4" follows
							' "utf8".
							newInput = Regex.Replace(newInput, Regex.Escape("DEFAULT CHARSET=utf8mb3"), replacement.Replace("$", "$$"), RegexOptions.IgnoreCase)
							replacement = "DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci"
							newInput = Regex.Replace(newInput, Regex.Escape("DEFAULT CHARSET=utf8 COLLATE=utf8_general_ci"), replacement.Replace("$", "$$"), RegexOptions.IgnoreCase)
							Dim SetNames As String = "SET NAMES utf8mb4 COLLATE utf8mb4_unicode_ci"
							' This local cmd shadows the field. Mbk.Command is swapped to a new
							' command on the shared conn, while the field keeps the command from
							' setup.
							Dim cmd As New MySqlCommand(SetNames, conn)
							Mbk.Command = cmd
							Mbk.ImportFromString(newInput)
							cmd.Dispose
						End If
					Catch ex As Exception
						CloseConnection()
					End Try
			End Select
		End If
	End Sub
	
	''' <summary>
	''' Runs on the UI thread after DoWork returns. A cancel message takes priority over
	''' Mbk.LastError. It then resets the flag and progress bar, stops the timer, and enables all
	''' three action buttons, whether or not the database now exists.
	''' </summary>
	Private Sub BgWorker_RunWorkerCompleted( sender As Object, e As RunWorkerCompletedEventArgs) Handles bgWorker.RunWorkerCompleted
		CloseConnection()
		If cancel Then
			logwind.Items.Add("Operation was cancelled by the user!")
		Else
			If Mbk.LastError Is Nothing Then
				logwind.Items.Add("Operation was completed successfully")
			Else
				logwind.Items.Add("Completed with error(s)." & Environment.NewLine & Environment.NewLine & Mbk.LastError.ToString)
			End If
		End If
		cancel = False
		pBar.Value = 0
		butBackup.Enabled = True
		butInstall.Enabled = True
		butRestore.Enabled = True
		butCancel.Enabled = False
		RefreshTimer.Stop()
	End Sub
	
	''' <summary>
	''' Requires BackupFolder to exist; otherwise it switches to the AutoBackup tab and returns
	''' False without opening anything, and in backup mode the form stays open. On success it clears
	''' the export counters, opens the shared connection, replaces Mbk and starts the worker with a
	''' new file name. Callers must set operation to Export first.
	''' </summary>
	Private Function DoBackup(Optional backupName As String = "") As Boolean
		If Not IO.Directory.Exists(BackupFolder) Then
			TabControl1.SelectedTab = AutoBackup
			AutoBackup.Select
			logwind.Items.Add("Please set up the backup folder location first!")
			Return False
		End If
		
		If Not JustBackup Then
			NotifyIcon1.BalloonTipText = "Starting Database Backup..."
			NotifyIcon1.ShowBalloonTip(2000)
		End If
		
		pBar.Value = 0
		_currentTableName = ""
		_totalRowsInCurrentTable = 0
		_totalRowsInAllTables = 0
		_currentRowIndexInCurrentTable = 0
		_currentRowIndexInAllTable = 0
		_totalTables = 0
		_currentTableIndex = 0
		
		conn = New MySqlConnection(DoConnectionString())
		
		cmd = New MySqlCommand
		cmd.Connection = conn
		
		conn.Open
		' character_set_results applies to this session only, which is the same connection the
		' export then reads through.
		Dim SetUtf8 As String = "SET character_set_results=utf8mb4"
		Dim cmd1 As New MySqlCommand(SetUtf8, conn)
		cmd1.ExecuteNonQuery
		cmd1.Dispose
		
		' Assigning a new instance to a WithEvents field moves the handlers to it, so the old
		' instance's events are no longer handled.
		If Mbk IsNot Nothing Then
			Mbk.Dispose
			Mbk = Nothing
		End If
		
		Mbk = New MySqlBackup
		Mbk.ExportInfo.IntervalForProgressReport = 100 '/ this will affect the ExportProgressChanged event speed, default is 1000.

		Mbk.Command = cmd
		' RunWorkerAsync throws InvalidOperationException while bgWorker is busy, so a second
		' operation can start only after RunWorkerCompleted.
		bgWorker.RunWorkerAsync(GetBackupFile())
		RefreshTimer.Start()
		Return True
	End Function
	
	Private Sub ImportProgressChanged(sender As Object, e As ImportProgressArgs) Handles Mbk.ImportProgressChanged
		If cancel Then Mbk.StopAllProcess()
		totalBytes = CInt(e.TotalBytes)
		curBytes = CInt(e.CurrentBytes)
	End Sub

	''' <summary>
	''' Left empty; the end of an import is handled in BgWorker_RunWorkerCompleted.
	''' </summary>
	Private Sub ImportCompleted() Handles Mbk.ImportCompleted
		
	End Sub
	#End Region

	''' <summary>
	''' Persists the settings as strings: Booleans as "True"/"False" and the hour as decimal text.
	''' It can then start an executable from the parent of the application folder before closing.
	''' When minimize-to-tray is on and closeMe is False, Close only hides the form.
	''' </summary>
	Private Sub BSaveClick(sender As Object, e As EventArgs) Handles bSave.Click
		Settings.SetSetting("DbServer", txDbServer.Text)
		Settings.SetSetting("DbName", txDbName.Text)
		Settings.SetSetting("DbUsername", txDbUsername.Text)
		Settings.SetSetting("DbPass", txDbPass.Text)
		Settings.SetSetting("SSL", ckSSL.Checked.ToString)
		Settings.SetSetting("AutoBackupEnable", ckAutoBackup.Checked.ToString)
		Settings.SetSetting("AutoBackupHour", AutoBackupHour.Value.ToString)
		Settings.SetSetting("MinimizeToTray", ckMinimize2Tray.Checked.ToString)
		
		If StartRDJ = True Then
			Try
				' A launch failure is shown, but the form still closes.
				Process.Start(Directory.GetParent(Application.StartupPath).FullName & "\DorneLio.exe")
			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
		End If
		Close()
	End Sub
		
	Private Sub ButBackupClick(sender As Object, e As EventArgs) Handles butBackup.Click
		operation = CurrentProcessType.[Export]
		' These stay disabled until RunWorkerCompleted re-enables them.
		butBackup.Enabled = False
		butInstall.Enabled = False
		butRestore.Enabled = False
		butCancel.Enabled = True
		DoBackup()
	End Sub
	
	''' <summary>
	''' Restores a chosen dump over the configured database after confirmation. It opens a fresh
	''' shared connection with utf8mb4 names and builds Mbk around cmd. The dialog opens in the
	''' application's Backup folder, not in BackupFolder.
	''' </summary>
	Private Sub ButRestoreClick(sender As Object, e As EventArgs) Handles butRestore.Click
		With openFileDialog1
			.InitialDirectory = Application.StartupPath & "\Backup"
			.DefaultExt = ".sql"
			.Filter = "SQL (Structured Query Language) file (*.sql)|*.sql"
			.Title = "Select backup file..."
			If openFileDialog1.ShowDialog = DialogResult.OK Then
				
				If MsgBox("Are you sure you want to restore the database? All data will be overwritten!", MsgBoxStyle.OkCancel, "Restore Database?") = MsgBoxResult.Ok Then
					operation = CurrentProcessType.Import
					pBar.Value = 0
					curBytes = 0
					totalBytes = 0
					butBackup.Enabled = False
					butInstall.Enabled = False
					butRestore.Enabled = False
					butCancel.Enabled = True
					logwind.Items.Clear()
					' The previous shared connection is disposed before being replaced, so it is
					' not left open.
					If conn IsNot Nothing Then
						conn.Dispose
						conn = Nothing
					End If
					conn = New MySqlConnection(DoConnectionString())
					cmd = New MySqlCommand
					cmd.Connection = conn
					conn.Open
					
					Dim SetNames As String ="SET NAMES utf8mb4 COLLATE utf8mb4_unicode_ci"
					Dim cmd2 As New MySqlCommand(SetNames, conn)
					cmd2.ExecuteNonQuery
					cmd2.Dispose
										
					RefreshTimer.Start()
					If Mbk IsNot Nothing Then
						Mbk.Dispose()
						Mbk = Nothing
					End If
					Mbk = New MySqlBackup(cmd)
					Mbk.ImportInfo.IntervalForProgressReport = 100 '/ this will affect the ImportProgressChanged event speed, default is 1000.
					bgWorker.RunWorkerAsync(openFileDialog1.FileName)
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' Saves only the four connection fields (not SSL) before re-running the same two-step check as
	''' MainFormLoad.
	''' </summary>
	Private Sub ButCheckConnectionClick(sender As Object, e As EventArgs) Handles butCheckConnection.Click
		logwind.Items.Clear
		Settings.SetSetting("DbServer", txDbServer.Text)
		Settings.SetSetting("DbName", txDbName.Text)
		Settings.SetSetting("DbUsername", txDbUsername.Text)
		Settings.SetSetting("DbPass", txDbPass.Text)
		Dim RespString As String = ""

		If CheckConnection("mysql") Then
			With lbStatus
				.Text = "MYSQL SERVER IS ONLINE"
				.BackColor = Color.Green
			End With

			RespString = "- MySQL Server seems to be online." & Environment.NewLine
			butInstall.Enabled = True
						
			If CheckConnection(txDbName.Text) Then
							
				butBackup.Enabled = True
				butRestore.Enabled = True
							
				RespString &= ("- " & txDbName.Text & " database already exists.") & Environment.NewLine
				RespString &= ("- Please choose the desired operation.")
			Else
				RespString &= ("- " & txDbName.Text & " doesn't exists!") & Environment.NewLine
				RespString &= ("- Press INSTALL button to create it.")
			End If
			lbDescription.Text = RespString
		Else

			With lbStatus
				.Text = "- MYSQL SERVER IS OFFLINE"
				.BackColor = Color.Red
			End With

			RespString = "- MySQL Server seem to be offline!" & Environment.NewLine
			RespString &= ("- Please verify login information for the MySQL server and press VALIDATE button")
			lbDescription.Text = RespString
			butInstall.Enabled = False
			butBackup.Enabled = False
			butRestore.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Runs the typed SQL. In Auto mode the leading keyword picks between ExecuteNonQuery and
	''' filling the grid. StartsWith is case-sensitive, so "select ..." or text with leading spaces
	''' matches neither list, and the previously checked radio button decides.
	''' </summary>
	Private Sub ButRunQuery_Click(sender As Object, e As EventArgs) Handles butRunQuery.Click
		If txQuery.TextLength <= 0 Then
			MsgBox("Please enter a query to run on the server!", MsgBoxStyle.Exclamation)
			Return
		End If
		Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder(DoConnectionString())
		Dim conn As MySqlConnection = New MySqlConnection(myConnectionString.ConnectionString)
		Dim cmd As MySqlCommand = Nothing
		Dim query As String = txQuery.Text
		
		If rdAuto.Checked = True Then
			If query.StartsWith("INSERT") Or query.StartsWith("UPDATE") Or query.StartsWith("TRUNCATE") Or
				query.StartsWith("CREATE") Or query.StartsWith("DROP") Or query.StartsWith("ALTER") Or
				query.StartsWith("DELETE") Then
				rdInsert.Checked = True
			End If
			If query.StartsWith("SELECT") Or query.StartsWith("SHOW")	Then
				rdSelect.Checked = True
			End If
		End If
		
		Try
			If conn.State = ConnectionState.Closed Then
				conn.Open()
			End If
			Dim SetUtf8 As String = "SET character_set_results=utf8mb4"
			Dim cmd1 As New MySqlCommand( SetUtf8, conn )
			cmd1.ExecuteNonQuery
			cmd1.Dispose
			' The non-query path shows no result or affected-row count. Only a MySqlException is
			' reported; other exceptions propagate after Finally.
			If rdInsert.Checked=True Then '/ insert or update
				cmd = New MySqlCommand(query, conn)
				cmd.ExecuteNonQuery()
			Else
				Dim adapter As MySqlDataAdapter = New MySqlDataAdapter(query, conn)
				Dim dt As DataTable = New DataTable()
				Dim i As Integer = adapter.Fill(dt)
				DataGridView1.DataSource = dt
				adapter.Dispose()
			End If
		Catch ex As MySqlException
			MsgBox(ex.Message & " (" & query & ")", MsgBoxStyle.Exclamation, "Query Error!")
		Finally
			conn.Close()
			conn.Dispose()
			cmd?.Dispose()
		End Try
	End Sub

	''' <summary>
	''' After confirmation it drops and recreates the database over a connection to the mysql
	''' schema. If the CREATE returned 1, it imports Sql/database.sql from the application folder
	''' through the worker. Doubling backticks keeps the name as one quoted identifier; for example,
	''' my`db becomes `my``db`.
	''' </summary>
	Private Sub ButInstall_Click(sender As Object, e As EventArgs) Handles butInstall.Click
		If MsgBox("Are you really sure you want to install the database?" & System.Environment.NewLine &
		          "If the database already exists, it will be overwritten!", MsgBoxStyle.OkCancel, "Install Database") = MsgBoxResult.Ok Then
			
			operation = CurrentProcessType.Import
			pBar.Value = 0
			curBytes = 0
			totalBytes = 0
			butBackup.Enabled = False
			butInstall.Enabled = False
			butRestore.Enabled = False
			butCancel.Enabled = True
			logwind.Items.Clear()
			
			Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder(DoConnectionString("mysql"))
			Using conn As New MySqlConnection(myConnectionString.ConnectionString)
				Dim RowsAffected As Integer
				Dim query As String
				Dim cmd As MySqlCommand = Nothing
				
				query = "DROP DATABASE IF EXISTS `" & txDbName.Text.Replace("`", "``") & "`;"
				logwind.Items.Add("Deleting old database if exists...")
				Try
					If conn.State = ConnectionState.Closed Then conn.Open()
					Dim SetNames As String ="SET NAMES utf8mb4 COLLATE utf8mb4_unicode_ci"
					Dim cmd2 As New MySqlCommand(SetNames, conn)
					cmd2.ExecuteNonQuery
					cmd2.Dispose
					cmd = New MySqlCommand(query, conn)
					' A failed DROP is only logged; the CREATE is still attempted.
					RowsAffected = cmd.ExecuteNonQuery()
				Catch ex As Exception
					logwind.Items.Add(ex.Message & " (" & query &  ")")
				Finally
					cmd?.Dispose()
				End Try
				
				query = "CREATE DATABASE `" & txDbName.Text.Replace("`", "``") & "`;"
				logwind.Items.Add("Creating the database...")
				' Reset so that a failed CREATE leaves 0 and the import is skipped.
				RowsAffected = 0
				Try
					If conn.State = ConnectionState.Closed Then conn.Open()
					cmd = New MySqlCommand(query, conn)
					RowsAffected = cmd.ExecuteNonQuery()
				Catch ex As Exception
					logwind.Items.Add(ex.Message & " (" & query &  ")")
				Finally
					cmd?.Dispose()
				End Try
				
				If RowsAffected = 1 Then
					logwind.Items.Add("The new database was created successfully...")
					logwind.Items.Add("Creating database tables and inserting records...")
					' Me. selects the form fields, which the Using-local conn and the local cmd
					' otherwise hide.
					If Me.conn IsNot Nothing Then
						Me.conn.Dispose
						Me.conn = Nothing
					End If
					Me.conn = New MySqlConnection(DoConnectionString())
					Me.cmd = New MySqlCommand
					Me.cmd.Connection = Me.conn
					Me.conn.Open
					RefreshTimer.Start()
					If Mbk IsNot Nothing Then
						Mbk.Dispose
						Mbk = Nothing
					End If
					Mbk = New MySqlBackup
					Mbk.ImportInfo.IntervalForProgressReport = 100 '/ this will affect the ImportProgressChanged event speed, default is 1000.
					Mbk.Command = Me.cmd
					bgWorker.RunWorkerAsync(Path.GetFullPath(Application.StartupPath & "/Sql/database.sql"))
					cmd.Dispose
				End If
			End Using
		Else
			logwind.Items.Add("Install process cancelled by user!")
		End If
	End Sub
	
	''' <summary>
	''' Lists the tables of the schema named in txDbName, with the name passed as a parameter, and
	''' runs a generated OPTIMIZE TABLE for each on the same connection. "Success!" appears only
	''' when at least one table was found. Any failing statement throws out of the handler.
	''' </summary>
	Private Sub ButOptimize_Click(sender As Object, e As EventArgs) Handles butOptimize.Click
		Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder(DoConnectionString())
		Dim conn As MySqlConnection = New MySqlConnection(myConnectionString.ConnectionString)
		conn.Open()
		
		Dim SetUtf8 As String = "SET character_set_results=utf8mb4"
		Dim cmd1 As New MySqlCommand( SetUtf8, conn )
		cmd1.ExecuteNonQuery
		cmd1.Dispose
		
		Dim query As String = "SELECT CONCAT('OPTIMIZE TABLE ', table_name, ';') FROM information_schema.tables WHERE table_schema=@schema;"
		Dim adapter As MySqlDataAdapter = New MySqlDataAdapter(query, conn)
		adapter.SelectCommand.Parameters.AddWithValue("@schema", txDbName.Text)
		Dim dt As DataTable = New DataTable()
		If adapter.Fill(dt) > 0 Then
			For Each row As DataRow In dt.Rows
				Call New MySqlCommand(row(0).ToString, conn).ExecuteNonQuery()
			Next
			MsgBox("Success!")
		End If
		adapter.Dispose()
	End Sub
	
	''' <summary>
	''' Same as optimize, but the generated statements quote each table name in backticks and use
	''' REPAIR TABLE ... EXTENDED.
	''' </summary>
	Private Sub ButRepair_Click(sender As Object, e As EventArgs) Handles butRepair.Click
		Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder(DoConnectionString())
		Dim conn As MySqlConnection = New MySqlConnection(myConnectionString.ConnectionString)
		conn.Open()
		
		Dim SetUtf8 As String = "SET character_set_results=utf8mb4"
		Dim cmd1 As New MySqlCommand( SetUtf8, conn )
		cmd1.ExecuteNonQuery
		cmd1.Dispose
		
		Dim query As String = "SELECT CONCAT('REPAIR TABLE `', table_name, '` EXTENDED;') FROM information_schema.tables WHERE table_schema=@schema;"
		Dim adapter As MySqlDataAdapter = New MySqlDataAdapter(query, conn)
		adapter.SelectCommand.Parameters.AddWithValue("@schema", txDbName.Text)
		Dim dt As DataTable = New DataTable()
		If adapter.Fill(dt) > 0 Then
			For Each row As DataRow In dt.Rows
				Call New MySqlCommand(row(0).ToString, conn).ExecuteNonQuery()
			Next
			MsgBox("Success!")
		End If
		adapter.Dispose()
	End Sub
	
	''' <summary>
	''' Imports a chosen SQL file into the existing database without dropping it, using the same
	''' Import branch as restore. It uses a shorter progress interval.
	''' </summary>
	Private Sub ButSelectUpdate_Click(sender As Object, e As EventArgs) Handles butSelectUpdate.Click
		With openFileDialog1
			.InitialDirectory = Application.StartupPath & "\Sql"
			.DefaultExt = ".sql"
			.Filter = "SQL (Structured Query Language) file (*.sql)|*.sql"
			.Title = "Select backup file..."
			If openFileDialog1.ShowDialog = DialogResult.OK Then
				If MsgBox("Are you sure you want to update the database?", MsgBoxStyle.OkCancel, "Update Database?") = MsgBoxResult.Ok Then
					operation = CurrentProcessType.Import
					logwind.Items.Clear()
					pBar.Value = 0
					RefreshTimer.Start()
					conn = New MySqlConnection(DoConnectionString())
					cmd = New MySqlCommand
					cmd.Connection = conn
					conn.Open
					Dim SetNames As String ="SET character_set_results=utf8mb4"
					Dim cmd2 As New MySqlCommand(SetNames, conn)
					cmd2.ExecuteNonQuery
					cmd2.Dispose
					
					If Mbk IsNot Nothing Then
						Mbk.Dispose
						Mbk = Nothing
					End If
					Mbk = New MySqlBackup
					Mbk.ImportInfo.IntervalForProgressReport = 50 '/ this will affect the ImportProgressChanged event speed, default is 1000.
					Mbk.Command = cmd
					bgWorker.RunWorkerAsync(openFileDialog1.FileName)
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' The folder is saved straight away, so DoBackup can use it without pressing Save.
	''' </summary>
	Private Sub ButBackupBrowse_Click(sender As Object, e As EventArgs) Handles butBackupBrowse.Click
		If ( FolderBrowserDialog1.ShowDialog = DialogResult.OK ) Then
			txBackupLocation.Text = FolderBrowserDialog1.SelectedPath
			Settings.SetSetting("BackupFolder", FolderBrowserDialog1.SelectedPath)
			BackupFolder = txBackupLocation.Text
		End If
	End Sub

	''' <summary>
	''' Maps progress onto pBar: bytes for import, and table index for export. For example, table 5
	''' of 12 gives Maximum 12 and Value 5. The guard keeps Value at or below Maximum, since a
	''' larger Value raises ArgumentOutOfRangeException.
	''' </summary>
	Private Sub RefreshTimer_Tick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
		If cancel Then RefreshTimer.Stop()
		Select Case operation
			Case CurrentProcessType.Import
				pBar.Maximum = totalBytes
				If curBytes <= pBar.Maximum Then pBar.Value = curBytes
			Case CurrentProcessType.Export
				pBar.Maximum = _totalTables
				If _currentTableIndex <= pBar.Maximum Then pBar.Value = _currentTableIndex
		End Select
	End Sub
	
	''' <summary>
	''' A checked box shows the password in clear text.
	''' </summary>
	Private Sub CkHide_CheckedChanged(sender As Object, e As EventArgs) Handles ckHide.CheckedChanged
		If ckHide.Checked Then
			txDbPass.UseSystemPasswordChar = False
		Else
			txDbPass.UseSystemPasswordChar = True
		End If
	End Sub

	Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
		HideMe
	End Sub
	
	''' <summary>
	''' Toggles visibility from the tray icon; it is ignored in backup mode.
	''' </summary>
	Private Sub HideMe()
		If JustBackup Then Exit Sub
		If Me.Visible Then
			Me.Hide
		Else
			Me.Show
		End If
	End Sub
	
	''' <summary>
	''' Backup mode always closes. With minimize-to-tray on, a close becomes a hide unless closeMe
	''' was set by the Exit menu. Without that option, the form closes normally.
	''' </summary>
	Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		If JustBackup Then Exit Sub
		If ckMinimize2Tray.Checked Then
			If closeMe = True Then
				e.Cancel = False
				Try
					' Mbk is Nothing if no operation ever ran; the resulting exception is
					' swallowed.
					Mbk.Dispose
				Catch ex As Exception
				End Try
			Else
				e.Cancel = True
				HideMe
			End If
		End If
	End Sub

	Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
		closeMe = True
		Close
	End Sub

	Private Sub TxDbName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txDbName.KeyPress
		' Allows letters, digits, backspace (8), underscore (95) and hyphen (45). Text pasted into
		' the box is not filtered by KeyPress.
		If Char.IsLetterOrDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 45 Then
			e.Handled = False
		Else
			e.Handled = True
		End If
	End Sub

	Private Sub BackupTimer_Tick(sender As Object, e As EventArgs) Handles BackupTimer.Tick
		backupTicks += 1 'for testing
		If Not JustBackup Then
			If ckAutoBackup.Checked Then
				' Starts a backup only on a tick that falls within second 0 of minute 0 of the
				' chosen hour. For example, hour 3 matches only 03:00:00, so the timer interval
				' decides whether that second is ever hit.
				If Now.Hour = AutoBackupHour.Value And Now.Minute = 0 And Now.Second = 0 Then
					operation = CurrentProcessType.Export
					DoBackup()
				End If
			End If
		End If
	End Sub
	
End Class
