' Finds cover art for songs in a MySQL table by running an external downloader once per song, then
' writes the saved image's file name back onto the song row. The start button runs
' BackgroundProcess on a worker thread. A timer on the UI thread polls the shared CurrStatus and
' MaxStatus fields to drive the progress bar and to toggle controls while that thread is alive.
' Option controls copy their values into fields that the worker reads, and save them to settings
' only once loading has finished. Found images can be shrunk with ResizeImage, overwriting the
' same file.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Text.RegularExpressions

Partial Public Class MainForm
	Private FormLoaded As Boolean = False
	''' <summary>
	''' Path of the downloader executable. Both the load handler and the start button check that it
	''' exists.
	''' </summary>
	Private AppPath As String = Settings.Item("settings_albumartdownloader", "AppPath", "c:\Program Files\AlbumArtDownloader\aad.exe")
	Dim ResizeImages As Boolean = False
	Dim rSize As Integer = 250
	
	''' <summary>
	''' Created up front so that IsAlive can be queried by the timer and the stop button before any
	''' start. A finished thread cannot be restarted, so the start button replaces it.
	''' </summary>
	Dim downloadThread As New Thread(AddressOf BackgroundProcess)
	''' <summary>
	''' CurrStatus holds the index of the row being processed and MaxStatus the last row index. The
	''' worker writes them and the timer reads them.
	''' </summary>
	Private CurrStatus As Integer = 0, MaxStatus As Integer = 0
	Private SkipAssigned As Boolean = False
	Private MinimumImageSize As Integer = 100
	Dim tempArtist, tempAlbum As String
	Dim Artist, Album, sql As String
	Dim UseTitle As Boolean = False
	
	Public Sub New()
		InitializeComponent()
	End Sub
	
	#Region "DISPLAY, LOADING"
	''' <summary>
	''' Restoring the controls below fires their change handlers, which copy the values into fields.
	''' FormLoaded is still False at that point, so those handlers skip writing the settings back.
	''' That is why FormLoaded is set last.
	''' </summary>
	Sub MainFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		Settings.LoadSettings()
		Vars.db_Server = Settings.Item("settings_database", "DbServer", "")
		Vars.db_Name = Settings.Item("settings_database", "DbName", "")
		Vars.db_User = Settings.Item("settings_database", "DbUsername", "")
		Vars.db_Pass = Settings.Item("settings_database", "DbPass", "")
		If IO.File.Exists(AppPath) = False Then
			If MsgBox("Album Art Downloader utility is not installed on your computer!" & Environment.NewLine & _
			                "It should be installed in 'C:\Program Files\AlbumArtDownloader'" & Environment.NewLine & _
			                "Do you want to download it?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.Yes Then
				System.Diagnostics.Process.Start("http://sourceforge.net/projects/album-art/")
			End If
		End If
		
		ckTitleField.Checked = Settings.Item("settings_albumartdownloader", "UseTitle", "False")
		ckSkipCompletedItems.Checked = Settings.Item("settings_albumartdownloader", "SkipCompleted", "False")
		nmMinimumSize.Value = Settings.Item("settings_albumartdownloader", "MinSize", "100")
		nmResize.Value = Settings.Item("settings_albumartdownloader", "ResizeValue", "250")
		ckResize.Checked = Settings.Item("settings_albumartdownloader", "ResizeImages", "False")
		FormLoaded = True
	End Sub
	#End Region
	
	#Region "MOVE FILES"
	Private Sub ButStartClick(sender As Object, e As EventArgs) Handles butStart.Click
		If IO.File.Exists(AppPath) Then
			' Only one worker runs at a time. A click while it is alive does nothing.
			If downloadThread.IsAlive = False Then
				downloadThread = New Thread(AddressOf BackgroundProcess)
				downloadThread.Start()
				grSettings.Enabled = False
			End If
		Else
			If MsgBox("Album Art Downloader utility is not installed on your computer!" & Environment.NewLine & _
			                "It should be installed in 'C:\Program Files\AlbumArtDownloader'" & Environment.NewLine & _
			                "Do you want to download it?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.Yes Then
				System.Diagnostics.Process.Start("http://sourceforge.net/projects/album-art/")
			End If
		End If
	End Sub

	Private Sub ButStopClick(sender As Object, e As EventArgs) Handles butStop.Click
		downloadThread.Abort()
	End Sub
	
	#Region "Rename the files"
	''' <summary>
	''' Removes slashes, colon, wildcards, quotes, spaces, '=', angle brackets, all bracket kinds,
	''' underscore and pipe, but keeps '-' and '.'. For example, "ac/dc-back in black.jpg" becomes
	''' "acdc-backinblack.jpg".
	''' </summary>
	Private Function BuildFilename(OriginalName As String) As String
		Dim RegexObj As Regex
		Dim strRegex = "[\\\/:\*\?""' =<>\{\}\[\]\(\)_|]"
		RegexObj = New Regex(strRegex)
		Return RegexObj.Replace(OriginalName, "")
	End Function
	#End Region

	''' <summary>
	''' For each matching song, builds a file name, runs the downloader when that file is absent,
	''' then records the file on the row and optionally resizes it.
	''' </summary>
	Private Sub BackgroundProcess()
		Try
			If Directory.Exists(Vars.ArtworkPath) = False Then
				Directory.CreateDirectory(Vars.ArtworkPath)
			End If
		Catch ex As Exception
			MsgBox("Operation was stopped!", MsgBoxStyle.Information, "Album Art Downloader")
		End Try
		
		Dim MysqlClassSQL As New MysqlClass()
		Dim MysqlClassQS As New MysqlClass()
		Dim ds As New DataSet()
		
		' With skipping enabled, rows whose album_art is null or empty are the only ones fetched.
		' Both queries require a non-empty album and song_type 0.
		If SkipAssigned = True Then
			sql = "SELECT `ID`, `artist`, `title`, `album` FROM `songs` WHERE `album`<>'' AND `song_type`=0 AND IFNULL(`album_art`,'')='';"
		Else
			sql = "SELECT `ID`, `artist`, `title`, `album` FROM `songs` WHERE `album`<>'' AND `song_type`=0;"
		End If
		
		' The return value is used as the number of rows in ds.Tables(0). Zero or less shows the
		' message at the end instead of looping.
		Dim j As Integer = MysqlClassQS.MysqlQuery(sql, ds)
		
		If j > 0 Then
			' The bar's range matches row indexes, so 40 rows give 0 to 39.
			MaxStatus = j - 1
			Dim ErrorCode As Integer
			Dim fullPath As String
			Dim aFilename, aMinsize, aPath As String
			Dim myProcess As Process
			For i As Integer = 0 To j - 1
				CurrStatus = i
				tempArtist = ds.Tables(0).Rows(i)("artist").ToString().ToLower()
				' When UseTitle is set, the song title replaces the album both in the search and
				' in the file name.
				If UseTitle = False Then
					tempAlbum = ds.Tables(0).Rows(i)("album").ToString().ToLower()
				Else
					tempAlbum = ds.Tables(0).Rows(i)("title").ToString().ToLower()
				End If
				
				' The name is lowercase "artist-album.jpg". Songs sharing an artist and album map
				' to the same file, so later ones find it on disk and skip the download.
				aFilename = BuildFilename(tempArtist & "-" & tempAlbum & ".jpg").ToLower()
				fullPath =  Path.Combine(Vars.ArtworkPath, aFilename)
				
				' Sentinel that survives when starting the process throws, which keeps the row
				' from being updated.
				ErrorCode = -1000
				
				If Not IO.File.Exists(fullPath) Then
					Try
						' Embedded double quotes are stripped before each value is wrapped in
						' quotes, so every value stays one argument.
						Artist = "/ar " & Chr(34) & tempArtist.Replace(Chr(34), "") & Chr(34)
						Album = " /al " & Chr(34) & tempAlbum.Replace(Chr(34), "") & Chr(34)
						aMinsize = " /minSize " & MinimumImageSize
						aPath = " /p " & Chr(34) & fullPath & Chr(34)
						myProcess = New Process()
						myProcess.StartInfo.FileName = AppPath
						' Arguments are /ar artist, /al album, /minSize, /p target path, and /s
						' with a fixed source list.
						myProcess.StartInfo.Arguments = Artist & Album & aMinsize & aPath & " /s " & Chr(34) & "Amazon,Coveralia" & Chr(34)
						myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
						myProcess.Start()
						' Blocks the worker until the downloader exits, so downloads run strictly
						' one after another.
						myProcess.WaitForExit()
						ErrorCode = myProcess.ExitCode
						myProcess.Close()
						
						aMinsize = Nothing
						aPath = Nothing
					Catch ex As Exception
						MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report")
					Finally
					
					End Try
				Else
					' An existing file counts as success, so its row still gets album_art set.
					ErrorCode = 0
				End If
				
				System.Threading.Thread.Sleep(100)
				
				' The row is updated only when the downloader reported exit code 0 and the file is
				' actually present.
				If ErrorCode = 0 AndAlso IO.File.Exists(fullPath) Then
					sql = "UPDATE `songs` SET `album_art` = '" & Utils.QueryFix(aFilename) & "' WHERE `ID`=" & ds.Tables(0).Rows(i)("ID").ToString() & ";"
					MysqlClassSQL.SQLInsert(sql)
					sql = Nothing
					
					' This applies to files that already existed too, not only fresh downloads.
					If ResizeImages Then
						Dim originalImage As Image = Image.FromFile(fullPath)
						Dim resizedImage As Image = ResizeImage(originalImage, New Size(rSize, rSize))
						' Image.FromFile keeps the file locked until disposal, so the original
						' must be released before saving over the same path.
						originalImage.Dispose()
						Try
							resizedImage.Save(fullPath, ImageFormat.Jpeg)
						Catch ex As Exception
						
						End Try
						resizedImage.Dispose()
					End If
				End If
				ErrorCode = -1000
				aFilename = Nothing
			Next
			MysqlClassQS = Nothing
			ds.Dispose()
		Else
			MsgBox("Your albums fields from the database are not completed!", MsgBoxStyle.OkOnly)
		End If
	End Sub

	''' <summary>
	''' Runs on the UI thread, so all control updates happen here rather than in the worker.
	''' </summary>
	Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
		If downloadThread.IsAlive = True Then
			butStart.Enabled = False
			grSettings.Enabled = False
			butStop.Enabled = True
			progressBar1.Maximum = MaxStatus
			' A ProgressBar throws when Value exceeds Maximum, hence the guard.
			If MaxStatus >= CurrStatus Then
				progressBar1.Value = CurrStatus
			End If
		Else
			butStart.Enabled = True
			grSettings.Enabled = True
			butStop.Enabled = False
			progressBar1.Value = 0
			grSettings.Enabled = True
		End If
	End Sub
	#End Region
	
	#Region "CLOSING"
	''' <summary>
	''' Stops the worker so it does not keep running after the form closes.
	''' </summary>
	Private Sub MainFormFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		downloadThread.Abort()
	End Sub
	#End Region
	
	#Region "UI actions"
	Private Sub ckSkipCompletedItems_CheckedChanged(sender As Object, e As EventArgs) Handles ckSkipCompletedItems.CheckedChanged
		SkipAssigned = ckSkipCompletedItems.Checked
		' Saved only after loading, so restoring values during load does not rewrite the settings.
		If FormLoaded Then Settings.Item("settings_albumartdownloader", "SkipCompleted", "False") = SkipAssigned.ToString()
	End Sub
	#End Region
	
	#Region "MINIMUM SIZE"
	Private Sub nmMinimumSize_ValueChanged(sender As Object, e As EventArgs) Handles nmMinimumSize.ValueChanged
		MinimumImageSize = Convert.ToInt32(nmMinimumSize.Value)
		If FormLoaded Then Settings.Item("settings_albumartdownloader", "MinSize", "False") = MinimumImageSize.ToString()
	End Sub
	#End Region
	
	#Region "TITLE FIELD"
	Private Sub ckTitleField_CheckedChanged(sender As Object, e As EventArgs) Handles ckTitleField.CheckedChanged
		UseTitle = ckTitleField.Checked
		If FormLoaded Then Settings.Item("settings_albumartdownloader", "UseTitle", "False") = UseTitle.ToString()
	End Sub
	#End Region
	
	''' <summary>
	''' Scales to fit inside size. With the aspect ratio kept, the smaller of the two ratios is
	''' used: 500x400 into 250x250 gives 0.5 and 0.625, so 0.5 and a 250x200 result. The input image
	''' is left undisposed, and the caller owns the returned bitmap.
	''' </summary>
	Public Shared Function ResizeImage(image As Image, size As Size, Optional preserveAspectRatio As Boolean = True) As Image
		Dim newWidth As Integer
		Dim newHeight As Integer
		If preserveAspectRatio Then
			Dim originalWidth As Integer = image.Width
			Dim originalHeight As Integer = image.Height
			Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
			Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
			Dim percent As Single = If((percentHeight < percentWidth), percentHeight, percentWidth)
			newWidth = CInt(originalWidth * percent)
			newHeight = CInt(originalHeight * percent)
		Else
			newWidth = size.Width
			newHeight = size.Height
		End If
		Dim newImage As Image = New Bitmap(newWidth, newHeight)
		Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
			graphicsHandle.InterpolationMode = InterpolationMode.HighQualityBicubic
			graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
		End Using
		Return newImage
	End Function
	
	#Region "RESIZING"
	Private Sub ckResize_CheckedChanged(sender As Object, e As EventArgs) Handles ckResize.CheckedChanged
		ResizeImages = ckResize.Checked
		If FormLoaded Then Settings.Item("settings_albumartdownloader", "ResizeImages", "False") = ResizeImages.ToString()
	End Sub
	
	Private Sub nmResize_ValueChanged(sender As Object, e As EventArgs) Handles nmResize.ValueChanged
		rSize = Convert.ToInt32(nmResize.Value)
		' Takes effect on the next image the worker resizes, because the worker reads rSize for
		' each row.
		If FormLoaded Then Settings.Item("settings_albumartdownloader", "ResizeValue", "250") = rSize.ToString()
	End Sub
	#End Region
End Class
