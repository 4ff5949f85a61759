' Disables songs in the database whose file path no longer exists, and shows progress while the
' check runs. Load starts CleanMySongs on a worker thread, which updates the shared counters
' CurrSong, MaxSongs and DeletedSongs. Timer1 copies these counters into the progress bar and
' label. Once the thread ends, timer2 counts down and disposes the form.
Imports System.IO
Imports System.Threading

Public Partial Class FormVerifySongs
	Dim newLanguage As String = Vars.AppplicationLanguage
	Dim newFile As String = "Verify Songs.xml"
	Dim CurrSong As Integer
	Dim MaxSongs As Integer
	Dim DeletedSongs As Integer
	Private verifyThread As Thread
	''' <summary>
	''' Starts at 11, so the first timer2 tick shows 10 and the eleventh tick reaches 0 and disposes
	''' the form.
	''' </summary>
	Private sRemaining As Integer = 11
	
	Public Sub New()
		Me.InitializeComponent()
	End Sub
	
	Sub FormVerifySongsLoad(ByVal sender As Object, ByVal e As EventArgs)
		If Vars.AlwaysOnTop = true Then
			Me.TopMost = True
		End If
		If File.Exists(Application.StartupPath &"\Languages\"& newLanguage &"\"& newFile) = True Then
			LoadLanguage()
		End If
		' verifyThread is assigned before timer1 starts, so Timer1Tick never reads it as Nothing.
		verifyThread = new Thread(AddressOf CleanMySongs)
		timer1.Start()
		verifyThread.Start()
	End Sub
	
	Private Sub LoadLanguage()
		lbInstructions.Text = Language.GetString(newLanguage,newFile,"lbInstructions.Text")
		bClose.Text = Language.GetString(newLanguage,newFile,"bClose.Text")
	End Sub
	
	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		Dim pFrame as New Pen(Color.Black)
		pFrame.Width = 1.0F
		' Subtracting the pen width keeps the right and bottom edges inside the form; a width of
		' 300 draws to x = 299.
		e.Graphics.DrawRectangle(pFrame, 0.0F, 0.0F, Width - pFrame.Width, Height - pFrame.Width)
		pFrame.Dispose()
	End Sub
	
	Private Sub CleanMySongs()
		Dim j As Integer
		Const query As String = "SELECT ID, path FROM songs WHERE enabled = 1 AND song_type <> 3 ORDER BY ID ASC"
		Dim mysql As New MysqlClass
		Dim delsong As String
		Dim ds As New DataSet, MaxRows As Integer = mysql.MysqlQuery(query, ds)
		' The value from MysqlQuery bounds the row index; with zero the loop never runs and every
		' counter stays 0.
		While j <= MaxRows - 1
			CurrSong = j
			MaxSongs = MaxRows
			' Missing files are disabled with enabled = 0, so later runs of this query skip them.
			If Not File.Exists(CStr(ds.Tables(0).Rows(j).Item("path"))) Then
				Dim mysql2 As New MysqlClass
				delsong = "UPDATE songs SET enabled = 0 WHERE ID = "& ds.Tables(0).Rows(j).Item("ID")
				mysql2.SQLInsert(delsong)
				DeletedSongs = DeletedSongs + 1
			End If
			j += 1
		End While
		verifyThread.Abort()
	End Sub
	
	Sub Timer1Tick(ByVal sender As Object, ByVal e As EventArgs)
		prBar1.Maximum = MaxSongs
		prBar1.Value = CurrSong
		lbInfo.Text = "Disabled "& DeletedSongs &" invalid tracks."
		If verifyThread.IsAlive = False Then
			timer1.Stop()
			bClose.Enabled = True
			timer2.Start()
		End If
	End Sub
	
	Sub BCloseClick(ByVal sender As Object, ByVal e As EventArgs)
		Me.Close()
	End Sub
	
	Sub Timer2Tick(ByVal sender As Object, ByVal e As EventArgs)
		sRemaining = sRemaining - 1
		bClose.Text = "Close ("& sRemaining &")"
		If sRemaining = 0 Then
			Me.Dispose()
		End If
	End Sub
End Class
