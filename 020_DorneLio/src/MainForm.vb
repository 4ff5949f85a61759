Imports garraVan
Imports garraVan.Lang
Imports garraVan.Vars

''' <summary>
''' Presents a grid of buttons that each open one modal dialog, after which the hub closes itself.
''' The constructor builds the designer controls and copies the AlwaysOnTop setting into TopMost. It
''' then fills every caption and tooltip from the language category held in CategoryLang, and
''' applies the colour scheme to the buttons. Most click handlers first ask currentUser.ACLExists
''' about a section and right pair, and do nothing when it returns False. Each dialog is shown with
''' ShowDialog, so Me.Close runs only after that dialog has been dismissed.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Language-file category for every lookup in GetWindowLanguage; it stays Nothing until the
    ''' constructor sets it.
    ''' </summary>
    Private CategoryLang As String

#Region "Constructors"

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.TopMost = AlwaysOnTop
        ' Must be assigned before GetWindowLanguage runs, because every GetString call there
        ' passes this field as its category.
        CategoryLang = "GlobalOptions"
        GetWindowLanguage()
        ' Runs after the captions are set and styles only the thirteen buttons, not Label5 or the
        ' form itself.
        SetColorScheme()


    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Each button caption is looked up with an English default and upper-cased; its tooltip is
    ''' then looked up with that already upper-cased caption as the default, so a language file
    ''' lacking Import_Music_Tooltip but holding nothing for Import_Music shows IMPORT MUSIC as the
    ''' tooltip.
    ''' </summary>
    Private Sub GetWindowLanguage()

        Me.Text = GetString(CategoryLang, "Title", "").ToUpper
        Me.Label5.Text = GetString(CategoryLang, "Global_Options", "").ToUpper

        'Item 1
        Me.butImportFolder.Text = GetString(CategoryLang, "Import_Music", "Import Music").ToUpper
        Me.butImportFolder.ToolTipText = GetString(CategoryLang, "Import_Music_Tooltip", Me.butImportFolder.Text)

        'Item 2
        Me.butImportTrack.Text = GetString(CategoryLang, "butImportTrack", "Database Track").ToUpper
        Me.butImportTrack.ToolTipText = GetString(CategoryLang, "butImportTrack_Tooltip", Me.butImportTrack.Text)

        'Item 3
        Me.butCategories.Text = GetString(CategoryLang, "Categories", "Categories").ToUpper
        Me.butCategories.ToolTipText = GetString(CategoryLang, "Categories_Tooltip", Me.butCategories.Text)

        'Item 4
        Me.butStyles.Text = GetString(CategoryLang, "Styles", "Styles").ToUpper
        Me.butStyles.ToolTipText = GetString(CategoryLang, "Styles_Tooltip", Me.butStyles.Text)

        'Item 5
        Me.butPlaylists.Text = GetString(CategoryLang, "Playlists", "Playlists").ToUpper
        Me.butPlaylists.ToolTipText = GetString(CategoryLang, "Playlists_Tooltip", Me.butPlaylists.Text)

        'Item 6
        Me.butRotations.Text = GetString(CategoryLang, "Rotations", "Rotations").ToUpper
        Me.butRotations.ToolTipText = GetString(CategoryLang, "Rotations_Tooltip", Me.butRotations.Text)

        'Item 7
        Me.butOptions.Text = GetString(CategoryLang, "Options", "Options").ToUpper
        Me.butOptions.ToolTipText = GetString(CategoryLang, "Options_Tooltip", Me.butOptions.Text)

        'Item 8
        Me.butPlugins.Text = GetString(CategoryLang, "Plugins", "Plugins").ToUpper
        Me.butPlugins.ToolTipText = GetString(CategoryLang, "Plugins_Tooltip", Me.butPlugins.Text)

        'Item 9
        Me.butShortcuts.Text = GetString(CategoryLang, "butShortcuts", "Shortcuts").ToUpper
        ' The caption and tooltip keys for this button and butImportTrack use the control name
        ' rather than a plain word, so translations must use these exact keys.
        Me.butShortcuts.ToolTipText = GetString(CategoryLang, "butShortcuts_Tooltip", Me.butShortcuts.Text)
        'Item 10
        Me.butEvents.Text = GetString(CategoryLang, "Events", "Events").ToUpper
        Me.butEvents.ToolTipText = GetString(CategoryLang, "Events_Tooltip", Me.butEvents.Text)

        'Item 11
        Me.butUsers.Text = GetString(CategoryLang, "Users", "Users").ToUpper
        Me.butUsers.ToolTipText = GetString(CategoryLang, "Users_Tooltip", Me.butUsers.Text)

        'Item 12
        Me.butAbout.Text = GetString(CategoryLang, "About", "About").ToUpper
        Me.butAbout.ToolTipText = GetString(CategoryLang, "About_Tooltip", Me.butAbout.Text)

        'Item 13
        Me.butClose.Text = GetString(CategoryLang, "close", "Close").ToUpper
        Me.butClose.ToolTipText = GetString(CategoryLang, "Close_Tooltip", Me.butClose.Text)

    End Sub

    ''' <summary>
    ''' Every button gets the same False flag, so all thirteen are styled alike; what the flag
    ''' selects is decided inside ColorScheme.SetControlStyle.
    ''' </summary>
    Private Sub SetColorScheme()

        'Buttons
        ColorScheme.SetControlStyle(Me.butCategories, False)
        ColorScheme.SetControlStyle(Me.butClose, False)
        ColorScheme.SetControlStyle(Me.butEvents, False)
        ColorScheme.SetControlStyle(Me.butAbout, False)
        ColorScheme.SetControlStyle(Me.butImportFolder, False)
        ColorScheme.SetControlStyle(Me.butImportTrack, False)
        ColorScheme.SetControlStyle(Me.butOptions, False)
        ColorScheme.SetControlStyle(Me.butPlugins, False)
        ColorScheme.SetControlStyle(Me.butShortcuts, False)
        ColorScheme.SetControlStyle(Me.butStyles, False)
        ColorScheme.SetControlStyle(Me.butRotations, False)
        ColorScheme.SetControlStyle(Me.butUsers, False)
        ColorScheme.SetControlStyle(Me.butPlaylists, False)

    End Sub

#End Region

#Region "Input"

    ''' <summary>
    ''' Settings/Options right; when ACLExists returns False the hub stays open and no dialog is
    ''' created.
    ''' </summary>
    Private Sub butOptions_Click(sender As Object, e As EventArgs) Handles butOptions.Click
        If currentUser.ACLExists("Settings", "Options", True) = True Then
            Dim frmSettings As New SettingsForm()
            ' ShowDialog blocks until the settings dialog is dismissed, so the hub closes only
            ' afterwards, whatever result the dialog returns.
            frmSettings.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butPlugins_Click(sender As Object, e As EventArgs) Handles butPlugins.Click
        If currentUser.ACLExists("Plugins", "Manage", True) = True Then
            Dim frmPlugins As New PluginListForm()
            frmPlugins.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butRotations_Click(sender As Object, e As EventArgs) Handles butRotations.Click
        If currentUser.ACLExists("Database", "Rotations", True) = True Then
            Dim frmRotations As New RotationEditor()
            frmRotations.ShowDialog()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the playlist dialog with no rights check, unlike the handlers guarded by ACLExists.
    ''' </summary>
    Private Sub butPlaylists_Click(sender As Object, e As EventArgs) Handles butPlaylists.Click
        Dim frmPlaylists As New PlaylistForm()
        frmPlaylists.ShowDialog()
        Me.Close()
    End Sub

    Private Sub butImportTrack_Click(sender As Object, e As EventArgs) Handles butImportTrack.Click
        If currentUser.ACLExists("Tracks", "Edit", True) = True Then
            ' The track editor receives a new TrackPlayer through Player2 before it is shown, so
            ' each opening starts with its own player instance.
            Dim frmTrack As New TrackEditForm() With {
                .Player2 = New TrackPlayer()
        }
            frmTrack.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butImportFolder_Click(sender As Object, e As EventArgs) Handles butImportFolder.Click
        If currentUser.ACLExists("Tracks", "Import", True) = True Then
            Dim frmImport As New TrackImportForm()
            frmImport.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butShortcuts_Click(sender As Object, e As EventArgs) Handles butShortcuts.Click
        If currentUser.ACLExists("Settings", "Shortcuts", True) = True Then
            Dim frmShortcuts As New ShortcutsForm()
            frmShortcuts.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butEvents_Click(sender As Object, e As EventArgs) Handles butEvents.Click
        ' Events and Users both fall under the Administration section, each with its own right
        ' name.
        If currentUser.ACLExists("Administration", "Events", True) = True Then
            Dim frmEvents As New EventManagerForm()
            frmEvents.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butUsers_Click(sender As Object, e As EventArgs) Handles butUsers.Click
        If currentUser.ACLExists("Administration", "Users", True) = True Then
            Dim frmUsers As New UserAclForm()
            frmUsers.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Sub butAbout_Click(sender As Object, e As EventArgs) Handles butAbout.Click
        Dim frmAbout As New AboutForm()
        frmAbout.ShowDialog()
        Me.Close()
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub butCategories_Click(sender As Object, e As EventArgs) Handles butCategories.Click
        If currentUser.ACLExists("Database", "Categories", True) = True Then
            ' The category dialog is built with Nothing as its only constructor argument.
            Dim frmCategories As New GenreCategoryForm(Nothing)
            frmCategories.ShowDialog()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' No rights check; the colour style dialog receives CurentColorScheme as it stands at the
    ''' moment of the click.
    ''' </summary>
    Private Sub butStyles_Click(sender As Object, e As EventArgs) Handles butStyles.Click
        Dim frmStyles As New ColorSchemeForm(CurentColorScheme)
        frmStyles.ShowDialog()
        Me.Close()
    End Sub

#End Region

End Class
