Imports System.Reflection
Imports garraVan

Namespace Tests.Common

    ''' <summary>
    ''' A plug-in for the main program's tests that writes down what the host hands it (tracks,
    ''' cue times, category reloads) and which of its windows were asked for.
    ''' </summary>
    Public Class Recorder
        Implements IPlugin
        Public ReadOnly Calls As New List(Of String)
        Public Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
            Calls.Add("Track " & trackID & " " & TriggerOn)
        End Sub
        Public Sub AddTrack2Plugin(trackData As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
            Calls.Add("Cues " & trackData.TrackData.CueTimes)
        End Sub
        Public Sub ReloadCategories() Implements IPlugin.ReloadCategories
            Calls.Add("ReloadCategories")
        End Sub
        Public Sub ShowMain() Implements IPlugin.ShowMain
            Calls.Add("ShowMain")
        End Sub
        Public Sub ShowConfig() Implements IPlugin.ShowConfig
            Calls.Add("ShowConfig")
        End Sub
        Public Sub ShowAbout() Implements IPlugin.ShowAbout
            Calls.Add("ShowAbout")
        End Sub
        Public ReadOnly Property PluginName As String = "Recorder" Implements IPlugin.PluginName
        Public ReadOnly Property PluginTitle As String = "Rec Title" Implements IPlugin.PluginTitle
        Public ReadOnly Property PluginDescription As String = "Records calls" Implements IPlugin.PluginDescription
        Public ReadOnly Property PluginVersion As String = "1.2" Implements IPlugin.PluginVersion
        Public ReadOnly Property NotifyOnUIChange As Boolean = True Implements IPlugin.NotifyOnUIChange
        Public ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Public ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Public ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Public ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
        End Sub
        Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
            Return Nothing
        End Function
        Public Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        End Sub
        Public Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
        End Sub
        Public Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
            Return False
        End Function
        Public Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
            Return New List(Of Events.EventAction)
        End Function
        Public Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
        End Sub
        Public Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
        End Sub
        Public Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
        End Sub
        Public Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
        End Sub
        Public Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
        End Sub
        Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
        End Sub
        Public Sub Closing() Implements IPlugin.Closing
        End Sub

        ''' <summary>Puts a Recorder into the main window's plug-in list, as the loader does at start.</summary>
        Public Shared Function Plugged(window As Object) As Recorder
            Dim r As New Recorder
            CType([Get](window, "PluginList"), List(Of IPlugin)).Add(r)
            If [Get](window, "Plugins") Is Nothing Then
                Dim plugins As FieldInfo = window.GetType().GetField("Plugins", Reflected.Flags)
                plugins.SetValue(window, Array.CreateInstance(plugins.FieldType.GetElementType(), 0))
            End If
            Return r
        End Function
    End Class

    ''' <summary>Calls and reads the main program's non-public members, as its tests need.</summary>
    Public Module Reflected
        Public Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

        Public Function Run(o As Object, name As String, ParamArray args() As Object) As Object
            Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
        End Function

        Public Function [Get](o As Object, name As String) As Object
            Dim f As FieldInfo = o.GetType().GetField(name, Flags)
            If f IsNot Nothing Then Return f.GetValue(o)
            Return o.GetType().GetProperty(name, Flags).GetValue(o, Nothing)
        End Function
    End Module

End Namespace
