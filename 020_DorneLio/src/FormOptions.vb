' Shows a menu whose buttons open the program's other dialogs. The window's captions are localized
' from keys looked up against the Options.xml name. Each button handler creates its dialog, shows
' it modally, and disposes it once it closes. All but the About handler then close this menu too,
' so picking an entry replaces the menu rather than returning to it.
Imports garraVan

Public Partial Class FormOptions
    ''' <summary>
    ''' This file name is passed with every caption key in LoadLanguage, so changing it redirects
    ''' all of this form's text lookups at once.
    ''' </summary>
    Dim newFile As String = "Options.xml"
    Public Sub New()
        'La llamada a InitializeComponent() es necesaria para Windows Forms
        InitializeComponent()
        ' TopMost is copied from the shared setting only here at construction, so changing that
        ' setting later does not affect a menu that is already open.
        MyClass.TopMost = Vars.AlwaysOnTop
        'Agregue cualquier inicialización después de InitializeComponent()
        LoadLanguage()
    End Sub
    Private Sub LoadLanguage()
        ' The window title and the top label read the same key, so they always show identical
        ' text.
        Me.Text = Lang.GetString(newFile, "MainTitle.Text", "")
        topLabel.Text = Lang.GetString(newFile, "MainTitle.Text", "")
        grOptions.Text = Lang.GetString(newFile, "grOptions", "")
        butOptions.Text = Lang.GetString(newFile, "butOptions", "")
        butPlugins.Text = Lang.GetString(newFile, "butPlugins", "")
        butRotations.Text = Lang.GetString(newFile, "butRotations", "")
        butImportTrack.Text = Lang.GetString(newFile, "butImportTrack", "")
        butImportFolder.Text = Lang.GetString(newFile, "butImportFolder", "")
        butCategories.Text = Lang.GetString(newFile, "butCategories", "")
        butShortcuts.Text = Lang.GetString(newFile, "butShortcuts", "")
        butAbout.Text = Lang.GetString(newFile, "butAbout", "")
        butClose.Text = Lang.GetString(newFile, "butClose", "")
    End Sub
    Private Sub butPluginsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlugins.Click
        Dim frmP As New FormPlugins()
        ' ShowDialog blocks until the plugins dialog closes, so Dispose and Close run only
        ' afterwards.
        frmP.ShowDialog()
        frmP.Dispose()
        Me.Close()
    End Sub


    Private Sub ButOptionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOptions.Click
        Dim frmC As New FormConfig()
        frmC.ShowDialog()
        frmC.Dispose()
        Me.Close()
    End Sub

    Private Sub ButRotationsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRotations.Click
        Dim frmRot As New FormSongRotations()
        frmRot.ShowDialog()
        frmRot.Dispose()
        Me.Close()
    End Sub

    Private Sub ButCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub
    Private Sub BImportTrackClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butImportTrack.Click
        Dim f As New FormSongDetails
        ' A newly created TrackPlayer is assigned to editSong before showing, so the details
        ' dialog starts from a new track object.
        f.editSong = New TrackPlayer
        f.ShowDialog()
        f.Dispose()
        Me.Close()
    End Sub

    Private Sub BImportFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butImportFolder.Click
        Dim import As New FormMassImport
        import.ShowDialog()
        import.Dispose()
        Me.Close()
    End Sub

    Private Sub ButCategoriesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCategories.Click

        Dim fc As New FormCategories(Nothing)
        fc.ShowDialog()
        fc.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one leaves the menu open after the About dialog closes.
    ''' </summary>
    Private Sub ButAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAbout.Click
        Dim fa As New FormAbout
        fa.ShowDialog()
        fa.Dispose()
    End Sub

    Private Sub butShortcuts_Click(sender As Object, e As EventArgs) Handles butShortcuts.Click
        Dim fs As New FormShortcuts
        fs.ShowDialog()
        fs.Dispose()
        Me.Close()
    End Sub

    Private Sub butEvents_Click(sender As Object, e As EventArgs) Handles butEvents.Click
        Dim fe As New FormEventsList
        fe.ShowDialog()
        fe.Dispose()
        Me.Close()
    End Sub
End Class
