' Shows one track's details: DisplayInfo fills the album art, a grid of label/value pairs and a
' comments box from a SongData, and stores the track ID. A later double-click on the grid uses
' that ID to open the host's track editor, after a permission check. ReloadGUI applies the colour
' scheme, and Closing frees the last image.
Imports System.IO
Imports garraVan
Imports garraVan.Utils

Public Class UcDetails

	''' <summary>
	''' Set by DisplayInfo and zero until a track is shown; the double-click handler reloads the
	''' track by this ID.
	''' </summary>
	Private CurrentID As Integer = 0

	Sub New()
		InitializeComponent()
	End Sub

	Private Sub LoadLanguage()
		Me.cLabel.HeaderText = "Item"
		Me.cData.HeaderText = ""
		' Walks the controls in tab order, starting after the control itself; GetNextControl
		' returns Nothing after the last one, which ends the loop.
		Dim ctlTemp As Control = Me.GetNextControl(Me, True)
		Try
			Do Until ctlTemp Is Nothing
				If TypeOf ctlTemp Is Button Or TypeOf ctlTemp Is Label _
				Or TypeOf ctlTemp Is TextBox Or TypeOf ctlTemp Is CheckBox _
				Or TypeOf ctlTemp Is PictureBox Or TypeOf ctlTemp Is Lybra.Forms.Controls.HoverGradientButton _
				Or TypeOf ctlTemp Is Lybra.Forms.Controls.GradientLabel Then
					' Text is replaced only when a non-empty string exists for the control's name,
					' so controls without an entry keep their designer text.
					If Lang.GetString(Var.PluginFileName, ctlTemp.Name, "").Length > 0 Then ctlTemp.Text = Lang.GetString(Var.PluginFileName, ctlTemp.Name, "")
				End If
				ctlTemp = Me.GetNextControl(ctlTemp, True)
			Loop
		Catch ex As Exception
			LogMe("#ERROR002 " & ex.Message, True)
		Finally
			ctlTemp = Nothing
		End Try
	End Sub

	Friend Sub ReloadGUI()
		Me.BackColor = Color.FromArgb(Vars.ColorScheme.Lists.ColorBackLists)
		Me.ForeColor = Color.FromArgb(Vars.ColorScheme.Lists.ColorListText)

		Vars.ColorScheme.SetControlStyle(dtInfo)

		Me.rcComments.BackColor = Color.FromArgb(Vars.ColorScheme.Lists.ColorBackListsAlternate)
		Me.rcComments.ForeColor = Color.FromArgb(Vars.ColorScheme.Lists.ColorListTextAlternate)
	End Sub

	''' <summary>
	''' Puts a dash in place of null or empty values so no grid cell is blank; for example, an empty
	''' Composer shows as "-".
	''' </summary>
	Private Function BuildString(value As String) As String
		If String.IsNullOrEmpty(value) Then
			Return "-"
		Else
			Return value
		End If
	End Function

	Friend Sub DisplayInfo(track As SongData)
		Try
			' Frees the previous image before a new one is assigned; any error here is ignored so
			' the new track is still shown.
			pbAlbumArt.Image?.Dispose()
		Catch ex As Exception
			' we don't care
		End Try
		CurrentID = track.ID
		Try
			' Fallback order: the track's artwork, then no_image.jpg in the artwork folder, then
			' the embedded image. Load errors fall back to the embedded image.
			If File.Exists(Path.Combine(Vars.ArtworkPath, track.AlbumArt)) Then
				pbAlbumArt.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, track.AlbumArt))
			ElseIf File.Exists(Path.Combine(Vars.ArtworkPath, "no_image.jpg")) Then
				pbAlbumArt.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, "no_image.jpg"))
			Else
				pbAlbumArt.Image = My.Resources.no_image
			End If
		Catch ex As Exception
			pbAlbumArt.Image = My.Resources.no_image
		End Try

		dtInfo.Rows.Clear()
		dtInfo.Rows.Add(
			Lang.GetString(Var.PluginFileName, "Artist", "Artist"),
			BuildString(track.Artist),
			Lang.GetString(Var.PluginFileName, "Title", "Title"),
			BuildString(track.Title))
		dtInfo.Rows.Add(
			Lang.GetString(Var.PluginFileName, "Album", "Album"),
			BuildString(track.Album),
			Lang.GetString(Var.PluginFileName, "Year", "Year"),
			BuildString(track.Year))
		dtInfo.Rows.Add(
			Lang.GetString(Var.PluginFileName, "Composer", "Composer"),
			BuildString(track.Composer),
			Lang.GetString(Var.PluginFileName, "Publisher", "Publisher"),
			BuildString(track.Publisher))
		dtInfo.Rows.Add(
			Lang.GetString(Var.PluginFileName, "Track", "Track"),
			BuildString(track.TrackNo.ToString),
			Lang.GetString(Var.PluginFileName, "Disc", "Disc"),
			BuildString(track.DiscNo.ToString))
		dtInfo.Rows.Add(
			Lang.GetString(Var.PluginFileName, "Copyright", "Copyright"),
			BuildString(track.Copyright))

		rcComments.Text = BuildString(track.Comments)
	End Sub

	Friend Sub Closing()
		' Frees the image last assigned by DisplayInfo.
		pbAlbumArt.Image?.Dispose()
	End Sub

	Private Sub DtInfo_CellDoubleClick(sender As Object,
																		 e As DataGridViewCellEventArgs) Handles dtInfo.CellDoubleClick
		' The editor opens only with the "Track Edit" permission under "Main"; otherwise the
		' double-click does nothing.
		If Vars.currentUser.ACLExists("Main", "Track Edit", True) Then
			Dim CurrentTrack As TrackPlayer = New TrackPlayer
			CurrentTrack.LoadInfo(CurrentID, False, True)
			Var.MyHost.ShowTrackDetails(CurrentTrack, False, -1)
		End If
	End Sub
End Class
