' Repairs stored song paths by searching a user-chosen folder for files whose names match songs
' that no longer exist at their recorded path. Start runs RelocateMySongs on a background thread,
' which lists every file under the folder, compares lowercase file names and writes the first
' match back to the songs table. Status lines reach the list box through Invoke, while a timer
' polls the shared CurrSong and MaxSongs fields to drive the progress bar. Start stays disabled
' until Browse has set ImportPath.
Imports System.Threading
Imports System.IO
Imports garraVan

Public Class FormRelocate

	Dim ImportPath As String
	Dim relocateThread As Threading.Thread

	Private Delegate Sub UpdateDelegate(ByVal s As String)
	Private Delegate Sub UpdateGUI()

	''' <summary>
	''' Written by the worker thread and read by Timer1Tick; MaxSongs is the last row index, so with
	''' 50 enabled songs the bar runs from 0 to 49.
	''' </summary>
	Dim CurrSong As Integer = 0
	Dim MaxSongs As Integer = 0
	Dim invalidFile As String = ""

	Dim FileList As New List(Of String)

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private Sub FormRelocateLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text = Lang.GetString(Var.PluginFileName, "RelocateTitle", "")
		topLabel.Text = Lang.GetString(Var.PluginFileName, "RelocateDescription", "")
		grPath.Text = Lang.GetString(Var.PluginFileName, "grPath", "")
		butClose.Text = Lang.GetString(Var.PluginFileName, "butClose", "")
		' Created here so Timer1Tick and the close handlers have a thread to query or abort even
		' before Start is clicked.
		relocateThread = New Threading.Thread(AddressOf RelocateMySongs)
	End Sub

	Private Sub UpdateStatus(ByVal s As String)
		lsResults.Items.Add(s)
	End Sub

	Private Sub DoUpdateGUI()
		Var.MyHost.ReloadCategories = True
	End Sub

	Private Sub ButBrowseClick(sender As Object, e As EventArgs) Handles butBrowse.Click
		If folderBrowserDialog1.ShowDialog() = DialogResult.OK Then
			ImportPath = folderBrowserDialog1.SelectedPath
			txDir.Text = ImportPath
			folderBrowserDialog1.Dispose()
			butStart.Enabled = True
		End If
	End Sub

	Private Sub ButStartClick(sender As Object, e As EventArgs) Handles butStart.Click
		butStart.Enabled = False
		butClose.Enabled = True
		' A finished thread cannot be started again, so a fresh one is built for each run.
		If Not relocateThread.IsAlive Then relocateThread = New Threading.Thread(AddressOf RelocateMySongs)
		relocateThread.IsBackground = True
		relocateThread.Start()
		timer1.Start()
	End Sub

	Private Sub ButCloseClick(sender As Object, e As EventArgs) Handles butClose.Click
		Try
			relocateThread.Abort()
			MyBase.Dispose()
		Catch ex As Exception

		End Try

		timer1.Dispose()
		Close()
	End Sub

	Private Function GetFileName(ByVal FullPath As String) As String

		' Lowercased so the comparison in RelocateMySongs ignores case, e.g. "Song.MP3" matches
		' "song.mp3".
		Return LCase(Path.GetFileName(FullPath))

	End Function

	Private Function GetFilesRecursive(targetPath As String, targetFile As String, recurseDir As Boolean) As List(Of String)
		Dim pathStack As New Stack(Of String)
		pathStack.Push(targetPath)
		' Reuses the form-level FileList, so each call clears the previous results and returns
		' that same list instance.
		FileList.Clear()

		Do While pathStack.Count > 0
			Dim currPath As String = pathStack.Pop
			' populate list of files for current directory
			Try
				' Any exception while reading a folder drops only that folder and its subfolders
				' from the walk.
				FileList.AddRange(Directory.GetFiles(currPath, "*.*"))
				If recurseDir Then
					' add each directory to the stack
					Dim folder As String
					For Each folder In Directory.GetDirectories(currPath)
						pathStack.Push(folder)
					Next
				End If
			Catch ex As Exception

			End Try
		Loop

		Return FileList
	End Function

	Private Function GetFilesRecursive1(targetPath As String, targetFile As String,
  recurseDir As Boolean) As List(Of String)
		Dim files As New List(Of String)
		Dim pathStack As New Stack(Of String)

		' start current path to begin with
		pathStack.Push(targetPath)

		Do While pathStack.Count > 0
			Dim currPath As String = pathStack.Pop

			' populate list of files for current directory
			Try
				files.AddRange(Directory.GetFiles(currPath, targetFile))
				If recurseDir Then
					' add each directory to the stack
					Dim folder As String
					For Each folder In Directory.GetDirectories(currPath)
						pathStack.Push(folder)
					Next
				End If
			Catch ex As Exception

			End Try
		Loop

		Return files
	End Function

	Private Sub RelocateMySongs()
		Dim result As New DataSet
		Dim sqlQuery As String = "SELECT `ID`, `path` FROM `songs` WHERE `enabled`=-1 ;"
		Dim totalfiles As Integer = Var.MyHost.MysqlQuery(sqlQuery, result)
		Dim FilesFound As Integer = 0
		If totalfiles > 0 Then
			Dim d As New UpdateDelegate(AddressOf UpdateStatus)
			Me.Invoke(d, "Creating a list of files. Please wait...")

			' The file list is built once, then scanned linearly for every missing song.
			Dim allfiles As List(Of String) = GetFilesRecursive(ImportPath, invalidFile, True)
			Me.Invoke(d, "Found " & allfiles.Count & " files in target folder.")


			For i = 0 To totalfiles - 1
				CurrSong = i
				MaxSongs = totalfiles - 1

				Dim songLocation As String = result.Tables(0).Rows(i).Item("path").ToString
				Try
					' Only songs whose recorded file is missing are searched for; existing paths
					' are left untouched.
					If Not IO.File.Exists(songLocation) Then
						invalidFile = GetFileName(result.Tables(0).Rows(i).Item("path").ToString)
						For matchFile = 0 To allfiles.Count - 1
							' Both names are trimmed and lowercased; the first file in walk order
							' wins and Exit For stops further matches.
							If GetFileName(allfiles(matchFile).ToString.Trim) = invalidFile.Trim Then
								FilesFound = FilesFound + 1
								' The new path passes through Utils.QueryFix and the ID through
								' CInt before being spliced into the statement.
								sqlQuery = "UPDATE `songs` SET `path` = '" & Utils.QueryFix(allfiles(matchFile).ToString)
								sqlQuery = sqlQuery & "' WHERE `ID` = " & CInt(result.Tables(0).Rows(i).Item("ID").ToString) & ";"
								Var.MyHost.MysqlInsert(sqlQuery)
								Me.Invoke(d, FilesFound & ". Found: " & invalidFile)
								Exit For
							End If
						Next
					End If
				Catch ex As Exception
					MsgBox(ex.Message)
				End Try

			Next
			' Categories are reloaded only when at least one path was rewritten.
			If FilesFound > 0 Then
				Me.Invoke(New UpdateGUI(AddressOf DoUpdateGUI))
			End If

		End If

		sqlQuery = Nothing
		result.Dispose()

		relocateThread.Abort()

	End Sub

	Private Sub FormRelocateFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		Try
			relocateThread.Abort()
		Catch ex As Exception

		End Try

	End Sub

	Friend Sub Timer1Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
		progressBar1.Maximum = MaxSongs
		progressBar1.Value = CurrSong
		' Once the worker has ended, the buttons are re-enabled so another folder can be scanned.
		If Not relocateThread.IsAlive Then
			timer1.Stop()
			butStart.Enabled = True
			butClose.Enabled = True
		End If

	End Sub

End Class
