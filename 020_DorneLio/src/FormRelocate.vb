' Lets the user pick a folder, then, on a background thread, finds disabled songs whose stored
' path no longer exists and searches that folder recursively for a file with the same name. On a
' match it rewrites the path and re-enables the song. The worker writes the progress fields, and a
' timer on the UI thread reads them to update the progress bar and labels. The timer re-enables
' the buttons once the thread has stopped.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Partial Public Class FormRelocate
    Dim MyClasses As New Classes()	
	Dim ImportPath As String
	Dim relocateThread As Threading.Thread
	''' <summary>
	''' Written by RelocateMySongs on the worker thread and read by Timer1Tick on the UI thread.
	''' </summary>
	Dim CurrSong, MaxSongs, RelocatedSongs As Integer
	Dim invalidFile As String
	Dim newLanguage As String = Vars.AppplicationLanguage
	Dim newFile As String = "Relocate.xml"
	
	Public Sub New()

		InitializeComponent()
		
	End Sub 
	
	
	Private Sub FormRelocateLoad(sender As Object, e As EventArgs)
		If Vars.AlwaysOnTop Then Me.TopMost = True
		LoadLanguage()
	End Sub
	
	Private Sub LoadLanguage()
		Dim ctl As Control = Me.GetNextControl(Me, True)
		Try
			Do Until ctl Is Nothing
				If TypeOf ctl Is Button OrElse TypeOf ctl Is Label OrElse TypeOf ctl Is TextBox _
				OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is RadioButton OrElse TypeOf ctl Is TabPage _
				OrElse TypeOf ctl Is Lybra.Forms.Controls.HoverGradientButton OrElse TypeOf ctl Is grpfrmRDJ.GradientLabel OrElse TypeOf ctl Is GroupBox Then
					' Text is replaced only when the lookup returns a non-empty string, so
					' controls with no entry keep their designer caption.
					If Language.GetString(newLanguage, newFile, ctl.Name).Length > 0 Then
						ctl.Text = Language.GetString(newLanguage, newFile, ctl.Name)
					End If
				End If
				ctl = Me.GetNextControl(ctl, True)
			Loop
		Catch ex As Exception
			MyClasses.LogMe(ex.Message, True)
		Finally
			ctl = Nothing
		End Try
		Me.Text = Language.GetString(newLanguage, newFile, "topLabel")
	End Sub
	
	Private Sub GenerateLang()
		Dim ctl As Control = Me.GetNextControl(Me, True)
			Do Until ctl Is Nothing
				If TypeOf ctl Is Button OrElse TypeOf ctl Is Label OrElse TypeOf ctl Is TextBox _
				OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is RadioButton OrElse TypeOf ctl Is TabPage _
				OrElse TypeOf ctl Is Lybra.Forms.Controls.HoverGradientButton OrElse TypeOf ctl Is grpfrmRDJ.GradientLabel OrElse TypeOf ctl Is GroupBox Then
					' Only non-empty captions are stored, keyed by control name, which matches the
					' keys LoadLanguage looks up.
					If ctl.Text.Length > 0 Then Language.SetString("English", newFile, ctl.Name, ctl.Text)
				End If
				ctl = Me.GetNextControl(ctl, True)
			Loop
	End Sub
	
	Private Sub RelocateMySongs()
        Dim i As Integer
        Dim MyQuery As String = Nothing
		Dim sql As New MysqlClass()
		MyQuery = "SELECT ID, path FROM songs WHERE enabled = 0 AND song_type <> 3 ORDER BY ID ASC"
		Dim ds As New DataSet, MaxRows As Integer = sql.MysqlQuery(MyQuery, ds)
		' If the query returns no rows, the loop body never runs and the thread ends straight
		' away.
		Do While i <= MaxRows - 1
			CurrSong = i
			MaxSongs = MaxRows
			Dim CurrentFile As String = ds.Tables(0).Rows(i)("path")
			If File.Exists(CurrentFile) = False Then
				invalidFile = MyClasses.GetFileName(ds.Tables(0).Rows(i)("path"))
				' The lookup is by file name alone, so only the first match in files is used when
				' the folder holds several copies.
				Dim files As List(Of String) = Classes.GetFilesRecursive(ImportPath, invalidFile, True)
				If files.Count > 0 Then
					Dim mysql As New MysqlClass()
					' The found path goes through QueryPrevent before being concatenated into the
					' statement.
					Dim MyInsert As String = "UPDATE songs SET path = '" & MyClasses.QueryPrevent(files(0).ToString) & "', enabled = 1 WHERE ID = " & ds.Tables(0).Rows(i)("ID")
					mysql.SQLInsert(MyInsert)
					RelocatedSongs = RelocatedSongs + 1
				End If
			End If
		i += 1
		Loop
		' Ending the thread here lets Timer1Tick see IsAlive turn False.
		relocateThread.Abort()
	End Sub
	
	Private Sub BCloseClick(sender As Object, e As EventArgs)
		Me.Close()
	End Sub
	
	Private Sub BBrowseClick(sender As Object, e As EventArgs)
		If folderBrowserDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
			ImportPath = folderBrowserDialog1.SelectedPath
			txDir.Text = ImportPath
			folderBrowserDialog1.Dispose()
			bStart.Enabled = True
		End If
	End Sub

	Private Sub Timer1Tick(sender As Object, e As EventArgs)
		' Maximum is set before Value because ProgressBar rejects a Value outside its Minimum to
		' Maximum range.
		progressBar1.Maximum = MaxSongs
		progressBar1.Value = CurrSong
		lbResult.Text = Language.GetString(newLanguage, newFile, "txSearchFor") & " " & invalidFile
		lbCount.Text = Language.GetString(newLanguage, newFile, "txFilesFound") & " " & RelocatedSongs
		' The final counts stay on lbCount, and lbResult switches to the done text.
		If relocateThread.IsAlive = False Then
			timer1.Stop()
			lbResult.Text = Language.GetString(newLanguage, newFile, "txDone")
			bStart.Enabled = True
			bClose.Enabled = True
		End If
	End Sub
	
	Private Sub BStartClick(sender As Object, e As EventArgs)
		bStart.Enabled = False
		bClose.Enabled = False
		' Resetting the counter makes each run report only the songs it relocated.
		RelocatedSongs = 0
		' The thread is assigned before the timer starts because each tick reads relocateThread.IsAlive.
		relocateThread = New Threading.Thread(AddressOf RelocateMySongs)
		timer1.Start()
		relocateThread.Start()
	End Sub
	
	Private Sub FormRelocateFormClosing(sender As Object, e As FormClosingEventArgs)
    	Try
    		' If Start was never pressed, relocateThread is Nothing and the exception is caught here.
    		relocateThread.Abort()
    		' Disposal happens only if Abort did not throw.
    		Me.Dispose()
    	Catch ex As Exception
			Return
    	End Try
	End Sub
End Class
