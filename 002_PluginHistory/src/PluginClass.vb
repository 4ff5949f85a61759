' A history plugin that records played tracks in a HistoryControl and hands that control to the
' host as its user interface. Initialize stores the host, reads the saved settings, registers a
' permission and one action, then loads the previous session into the control. Track notifications
' go from TrackChanged into StateChanged, which passes each track with a path to UpdateHistory.
' RunAction clears the history, and the configuration dialog opens only for users who hold the
' registered permission.
Imports garraVan


Public Class PluginClass
    Implements IPlugin

    Public Sub New()


    End Sub

    ''' <summary>
    ''' Filled once in Initialize, so calling Initialize again would add a duplicate action.
    ''' </summary>
    Private MyEvents As New List(Of Events.EventAction)
    ''' <summary>
    ''' Created with the class, so LoadGUI returns this same control before and after Initialize,
    ''' and every handler below acts on it.
    ''' </summary>
    Dim HistoryList As New HistoryControl

#Region "IPlugin"
    Private ReadOnly Property PluginName() As String Implements IPlugin.PluginName
        Get
            Return "History"
        End Get
    End Property

    Private ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
        Get
            ' The title comes from the language resources, keyed by the assembly name that
            ' Initialize stores in PluginFileName, and falls back to an empty string.
            Return Lang.GetString(PluginFileName, "MainTitle", "")
        End Get
    End Property

    Private ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(PluginFileName, "MainDescription", "")
        End Get
    End Property

    Private ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
        Get
            ' Filled from the saved settings in Initialize, with "3" as the default.
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property PluginVersion() As String Implements garraVan.IPlugin.PluginVersion
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Private ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnTrackChange() As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            ' True so that the host calls TrackChanged, which is how tracks reach the history.
            Return True
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange() As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Private Sub ShowMain() Implements IPlugin.ShowMain

    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig

        'Check to see if the user can modify this plugins properties.
        If Not currentUser.ACLExists("Plugin History", "Modify Plugin Options", True) Then

            Exit Sub

        End If


        ' The dialog receives this instance, and ShowDialog blocks until the dialog closes.
        Dim FormConfig As New FormConfig(Me)
        FormConfig.TopMost = AlwaysOnTop
        FormConfig.ShowDialog()

    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout

        MsgBox("©" & Now.Year & ", SAMPLE SOFTWARE CO - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)

    End Sub

    Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize

        ' The host must be stored before the GetSetting calls below use it.
        MyHost = Host

        ' The assembly name becomes the key for settings and language lookups, so it is set before
        ' any of them run.
        PluginFileName = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName

        ' If one setting fails to read or convert, the catch stops the remaining reads. For
        ' example, a bad PluginZone value leaves ShowListeners and ListenersFile unchanged, but
        ' the permission and action registration below still runs.
        Try

            RowsDisplay = MyHost.GetSetting(PluginFileName, "RowsDisplay", "30")

            Var.PluginZone = MyHost.GetSetting(PluginFileName, "PluginZone", "3")

            ShowListeners = MyHost.GetSetting(PluginFileName, "ShowListeners", "False")

            ListenersFile = MyHost.GetSetting(PluginFileName, "ListenersFile", "")


        Catch ex As Exception

        End Try

        'Add permissions to ACL program permissions list.
        Users.AddProgramPermission(New Users.ACL("Plugin History", "Modify Plugin Options"))

        ' Applied after the settings are read, so the control uses the saved value.
        HistoryList.ShowListeners = ShowListeners

        ' This name must match the Case label in RunAction exactly, or the action will return
        ' False when run.
        Dim tmpEvent As New Events.EventAction(Var.PluginName, "Clear Database History", garraVan.PluginActionTypes.CoreFunction, "Clears history from database.")
        MyEvents.Add(tmpEvent)

        ' Runs last, after the control's ShowListeners value is set.
        HistoryList.LoadPreviousSession()

    End Sub

    Sub Closing() Implements IPlugin.Closing

        HistoryList.ReloadGUI()

    End Sub


    ''' <summary>
    ''' Lets other code in the assembly switch the listeners display on the live control without
    ''' going through the settings.
    ''' </summary>
    Friend WriteOnly Property ShowListenersLabel() As Boolean
        Set(ByVal value As Boolean)
            HistoryList.ShowListeners = value
        End Set
    End Property

    Private Sub KeyDown(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Implements IPlugin.KeyDown

    End Sub

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        ' Language changes go through StateChanged, which only sets a reload flag on the control.
        StateChanged(Features.LanguageChanged, Nothing)
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Private Sub TrackChanged(ByVal TrackData As garraVan.TrackPlayer) Implements IPlugin.TrackChanged
        StateChanged(Features.CurrentSongPlaying, TrackData)
    End Sub

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As garraVan.TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

    End Sub

    Private Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        ' Returns the list itself rather than a copy, so changes made by the caller show up here.
        Return MyEvents
    End Function

    ''' <summary>
    ''' Return a current instance of the GUI of the plugin.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Return HistoryList
    End Function

    ''' <summary>
    ''' Returns if a command was sucessfull or not.
    ''' </summary>
    ''' <param name="ActionName"></param>
    ''' <param name="args"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements IPlugin.RunAction

        Select Case ActionName

            Case "Clear Database History"

                HistoryList.ClearHistory()
                Return True

        End Select

        ' In a Boolean function, Nothing becomes False, so any action name that is not handled
        ' reports failure.
        Return Nothing

    End Function

    Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged

        Select Case Feature

            Case Features.LanguageChanged

                If (HistoryList IsNot Nothing) Then
                    HistoryList.ReloadLanguage = True
                End If

            Case Features.ReloadGUI

                If (HistoryList IsNot Nothing) Then
                    HistoryList.ReloadGUI()
                End If

            Case Features.CurrentSongPlaying

                ' The exact type comparison means that an object of a type derived from
                ' TrackPlayer is ignored, as is a null argument.
                If (e IsNot Nothing AndAlso e.GetType = GetType(garraVan.TrackPlayer)) Then
                    Dim tmpPlayer As garraVan.TrackPlayer = CType(e, garraVan.TrackPlayer)
                    ' Tracks with an empty or null path are never added to the history.
                    If Not String.IsNullOrEmpty(tmpPlayer.TrackData.Path) Then
                        HistoryList.UpdateHistory(tmpPlayer.TrackData)
                    End If
                End If
        End Select

    End Sub
#End Region

End Class
