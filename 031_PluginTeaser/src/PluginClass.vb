' Adds a teaser preview to the host's main playlist. It picks the music tracks that have hooks,
' optionally shuffles them, and inserts them at the top of the playlist. They go in either
' interleaved with intro, separator and ending elements drawn at random from configured
' subcategories, or as a plain run. Initialize must run first: it stores the host in the Var
' module, loads the options from settings, and registers the two playlist actions and the options
' permission. ShowMain and RunAction both lead to GenPreview, which reads that shared state. The
' remaining interface members return fixed values or are empty handlers.
Imports garraVan
Imports garraVan.Settings
Imports garraVan.Events
Imports garraVan.Users

Public Class PluginClass
   Implements IPlugin

   Public Sub New()

   End Sub

   ''' <summary>
   ''' Filled in Initialize and returned by AvailableActions as this same list object, not a copy.
   ''' </summary>
   Dim MyEvents As List(Of EventAction) = New List(Of EventAction)

   Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
      Get
         Return "Teaser Plugin"
      End Get
   End Property

   Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
      Get
         Return Var.PluginZone
      End Get
   End Property

   Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
      Get
         Return "Teaser"
      End Get
   End Property

   Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
      Get
         Return "Teaser Plugin"
      End Get
   End Property

   Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
      Get
         ' Reports the version of the assembly that contains this class.
         Dim asmName = Reflection.Assembly.GetExecutingAssembly.GetName
         Return asmName.Version.ToString
      End Get
   End Property

   Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
      Get
         Return True
      End Get
   End Property

   Private Sub ShowMain() Implements IPlugin.ShowMain
      GenPreview(True)
   End Sub

   Private Sub ShowConfig() Implements IPlugin.ShowConfig
      ' These strings must match the permission registered in Initialize; when the check fails
      ' nothing is shown.
      If currentUser.ACLExists("Plugin Teaser", "Modify Plugin Options", True) Then
         Dim MyForm As FormSettings = New FormSettings
         MyForm.ShowDialog()
         MyForm.Dispose()
      End If
   End Sub

   Private Sub ShowAbout() Implements IPlugin.ShowAbout
      MsgBox("©" & Now.Year & ", EXAMPLE SOFTWARE CO. - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
   End Sub

   Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
      Var.MyHost = Host
      ' The assembly name is the settings section under which every option below is read.
      Var.PluginFileName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
      Var.PluginName = PluginName

      ' Stored values replace the module initialisers; note that the defaults passed here (0 for
      ' the element categories, False for shuffle, 5 for the track cap) differ from the -1
      ' initialisers in Var.
      Var.IntroCat = Settings.Item(Var.PluginFileName, "IntroCat", "0")
      Var.SeparatorCat = Settings.Item(Var.PluginFileName, "SeparatorCat", "0")
      Var.IntroSubcat = Settings.Item(Var.PluginFileName, "IntroSubcat", "0")
      Var.SeparatorSubcat = Settings.Item(Var.PluginFileName, "SeparatorSubcat", "0")
      Var.EndingsCat = Settings.Item(Var.PluginFileName, "EndingsCat", "0")
      Var.EndingsSubcat = Settings.Item(Var.PluginFileName, "EndingsSubcat", "0")
      Var.ShufflePreview = Settings.Item(Var.PluginFileName, "ShufflePreview", "False")
      Var.MaxTracks = Settings.Item(Var.PluginFileName, "MaxTracks", "5")

      ' Category and subcategory filters are read from settings only when
      ' Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i is True; otherwise both are forced to -1, which
      ' makes GenPreview accept every music track with hooks.
      If Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i = True Then
         Var.Filter_Category = Settings.Item(Var.PluginFileName, "Filter_Category", "-1")
         Var.Filter_Subcategory = Settings.Item(Var.PluginFileName, "Filter_Subcategory", "-1")
      Else
         Var.Filter_Category = -1
         Var.Filter_Subcategory = -1
      End If

      ' The action names must match the Case labels in RunAction exactly, or the host can list an
      ' action that then does nothing.
      Dim Event1 As EventAction = New EventAction(Var.PluginName, "Generate Playlist Preview", PluginActionTypes.PlayList, "Generate Preview for current playlist")
      MyEvents.Add(Event1)

      Event1 = New EventAction(Var.PluginName, "Generate Dry Playlist Preview", PluginActionTypes.PlayList, "Generate Preview for current playlist")
      MyEvents.Add(Event1)

      'ACL
      AddProgramPermission(New ACL("Plugin Teaser", "Modify Plugin Options"))
   End Sub

   Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
      Get
         Return False
      End Get
   End Property

   Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
      Get
         Return False
      End Get
   End Property

   Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
      Get
         Return False
      End Get
   End Property

   Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage

   End Sub

   Private Sub ReloadCategories() Implements IPlugin.ReloadCategories

   End Sub

   Private Sub TrackChanged(ByVal TrackData As TrackPlayer) Implements IPlugin.TrackChanged

   End Sub

   Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged

   End Sub

   Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged

   End Sub

   Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged

   End Sub

   Private Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged

   End Sub

   Private Sub Closing() Implements IPlugin.Closing

   End Sub

   Private Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements IPlugin.KeyDown

   End Sub

   Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

   End Sub

   Private Sub AddTrack2Plugin(ByVal trackID As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

   End Sub

   Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
      Return MyEvents
   End Function

   Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
      Return Nothing
   End Function

   ''' <summary>
   ''' Sends the normal action to GenPreview with elements and the dry action without them; every
   ''' path, including an unknown name, returns False.
   ''' </summary>
   Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
      Select Case ActionName
         Case "Generate Playlist Preview" : GenPreview(True) : Return False
         Case "Generate Dry Playlist Preview" : GenPreview(False) : Return False
      End Select
      Return False
   End Function

   ''' <summary>
   ''' Works in two phases: collect qualifying tracks from the main playlist, then insert them at
   ''' its top. With WithElements, each element is optional and skipped when its query finds
   ''' nothing. With MaxTracks 5 and eight tracks: intro, t1, sep, t2, sep, t3, sep, t4, sep, t5,
   ''' ending, then the loop stops. With three tracks: intro, t1, sep, t2, sep, t3, ending.
   ''' </summary>
   Private Sub GenPreview(ByVal WithElements As Boolean)
      Dim TrackList As List(Of TrackPlayer) = New List(Of TrackPlayer)

      ' A subcategory filter of -1 accepts every music track that has hooks; any other value also
      ' requires the track's IDSubcat to equal it.
      If Var.Filter_Subcategory = -1 Then
         For lnIndex As Integer = 0 To Var.MyHost.MainPlaylist.Count - 1
            If Var.MyHost.MainPlaylist(lnIndex).TrackData.TrackType = Tracks.TrackTypes.Music Then
               If Var.MyHost.MainPlaylist(lnIndex).TrackData.HasHooks = True Then
                  Dim newTrack As TrackPlayer = New TrackPlayer
                  ' Each kept entry is reloaded by its database ID into a new TrackPlayer, so the
                  ' preview holds different objects from the entries already in the playlist.
                  newTrack.LoadInfo(Var.MyHost.MainPlaylist(lnIndex).TrackData.ID, True, True)
                  newTrack.CreateHooks = True
                  TrackList.Add(newTrack)
                  newTrack.FreePlayer()
                  newTrack.Dispose()
               End If
            End If
         Next
      Else
         For lnIndex As Integer = 0 To Var.MyHost.MainPlaylist.Count - 1
            If Var.MyHost.MainPlaylist(lnIndex).TrackData.TrackType = Tracks.TrackTypes.Music And Var.MyHost.MainPlaylist(lnIndex).TrackData.IDSubcat = Var.Filter_Subcategory Then
               If Var.MyHost.MainPlaylist(lnIndex).TrackData.HasHooks = True Then
                  Dim newTrack As TrackPlayer = New TrackPlayer
                  newTrack.LoadInfo(Var.MyHost.MainPlaylist(lnIndex).TrackData.ID, True, True)
                  newTrack.CreateHooks = True
                  TrackList.Add(newTrack)
                  newTrack.FreePlayer()
                  newTrack.Dispose()
               End If
            End If
         Next
      End If

      ' An empty selection leaves both the playlist and the update flag untouched.
      If TrackList.Count > 0 Then
         If Var.ShufflePreview = True Then
            ShufflePlaylist(TrackList)
         End If

         If WithElements = True Then
            Dim NewSection As List(Of TrackPlayer) = New List(Of TrackPlayer)

            Dim TrackIntro As TrackPlayer = GetIntro()
            If TrackIntro IsNot Nothing Then NewSection.Add(TrackIntro)

            ' lnCount counts only music tracks, not elements. Because it is compared after
            ' incrementing, a MaxTracks of 0 or less never matches, and every collected track is
            ' used.
            Dim lnCount As Integer = 0
            For lnIndex As Integer = 0 To TrackList.Count - 1
               Dim mySong As TrackPlayer = TrackList(lnIndex)
               NewSection.Add(mySong)
               mySong.Dispose()
               lnCount = lnCount + 1
               If lnCount = Var.MaxTracks Then
                  Dim TrackEnding As TrackPlayer = GetEnding()
                  If TrackEnding IsNot Nothing Then
                     NewSection.Add(TrackEnding)
                     TrackEnding.Dispose()
                  End If
                  Exit For
               Else
                  ' A separator goes only between two tracks; after the last collected track the
                  ' ending is added instead.
                  If lnIndex < TrackList.Count - 1 Then
                     Dim TrackSeparator As TrackPlayer = GetSeparator()
                     If TrackSeparator IsNot Nothing Then
                        NewSection.Add(TrackSeparator)
                        TrackSeparator.Dispose()
                     End If
                  Else
                     Dim TrackEnding As TrackPlayer = GetEnding()
                     If TrackEnding IsNot Nothing Then
                        NewSection.Add(TrackEnding)
                        TrackEnding.Dispose()
                     End If
                  End If
               End If
            Next
            ' Inserting at index 0 puts the whole section, in the order built, ahead of the
            ' current playlist contents.
            Var.MyHost.MainPlaylist.InsertRange(0, NewSection)
         Else
            ' Dry mode inserts the tracks alone, capped at MaxTracks; for example, eight tracks
            ' with MaxTracks 5 inserts the first five, taken after any shuffle.
            If TrackList.Count <= Var.MaxTracks Then
               Var.MyHost.MainPlaylist.InsertRange(0, TrackList)
            Else
               Var.MyHost.MainPlaylist.InsertRange(0, TrackList.GetRange(0, Var.MaxTracks))
            End If
         End If

         ' Raised only when something was inserted, after the insertion.
         Var.MyHost.UpdatePlaylist = True
         TrackList = Nothing
      End If
   End Sub

   ''' <summary>
   ''' Fisher-Yates shuffle in place. Random.Next excludes its upper bound, so position i swaps with
   ''' a random index from i to the end, itself included. For three tracks, index 0 draws from 0 to
   ''' 2, index 1 from 1 to 2, and index 2 only from 2.
   ''' </summary>
   Private Sub ShufflePlaylist(ByRef plst As List(Of TrackPlayer))
      Dim random As New Random
      For lnIndex As Integer = 0 To plst.Count - 1
         Dim randomInt As Integer = random.Next(lnIndex, plst.Count)
         Dim temp As TrackPlayer = plst.Item(lnIndex)
         plst.Item(lnIndex) = plst.Item(randomInt)
         plst.Item(randomInt) = temp
      Next
   End Sub

   ''' <summary>
   ''' Picks one random enabled song from the intro subcategory. The song's start date must have
   ''' passed, and its end date must not yet be reached or must equal the fixed value in the query.
   ''' Returns Nothing when the query reports no rows. Otherwise the ID text is converted to Integer
   ''' and loaded into a new TrackPlayer.
   ''' </summary>
   Private Function GetIntro() As TrackPlayer
      Dim SQL As String = "SELECT `ID` FROM `songs` WHERE `enabled`=1 AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) AND `id_subcat`=" & Var.IntroSubcat & " ORDER BY RAND() LIMIT 1;"
      Dim Data As DataSet = New DataSet
      Dim MyTrack As TrackPlayer = Nothing
      If Var.MyHost.MysqlQuery(SQL, Data) > 0 Then
         Dim DBID As Integer = Data.Tables(0).Rows(0)(0).ToString
         MyTrack = New TrackPlayer
         MyTrack.LoadInfo(DBID, True, True)
      End If
      Return MyTrack
   End Function

   ''' <summary>
   ''' Same query and loading as GetIntro, but for the separator subcategory.
   ''' </summary>
   Private Function GetSeparator() As TrackPlayer
      Dim SQL As String = "SELECT `ID` FROM `songs` WHERE `enabled`=1 AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) AND `id_subcat`=" & Var.SeparatorSubcat & " ORDER BY RAND() LIMIT 1;"
      Dim Data As DataSet = New DataSet
      Dim MyTrack As TrackPlayer = Nothing
      If Var.MyHost.MysqlQuery(SQL, Data) > 0 Then
         Dim DBID As Integer = Data.Tables(0).Rows(0)(0).ToString
         MyTrack = New TrackPlayer
         MyTrack.LoadInfo(DBID, True, True)
      End If
      Return MyTrack
   End Function

   ''' <summary>
   ''' Same query and loading as GetIntro, but for the endings subcategory.
   ''' </summary>
   Private Function GetEnding() As TrackPlayer
      Dim SQL As String = "SELECT `ID` FROM `songs` WHERE `enabled`=1 AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) AND `id_subcat`=" & Var.EndingsSubcat & " ORDER BY RAND() LIMIT 1;"
      Dim Data As DataSet = New DataSet
      Dim MyTrack As TrackPlayer = Nothing
      If Var.MyHost.MysqlQuery(SQL, Data) > 0 Then
         Dim DBID As Integer = Data.Tables(0).Rows(0)(0).ToString
         MyTrack = New TrackPlayer
         MyTrack.LoadInfo(DBID, True, True)
      End If
      Return MyTrack
   End Function

   Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged

   End Sub

End Class
