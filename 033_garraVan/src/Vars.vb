''' <summary>
''' Holds program-wide settings and shared state as public module fields with start-up defaults, so
''' any code in the project reads and writes them directly, with no instance and no locking. The
''' collections and the colour scheme are created as the module initializes. ProgramColors groups
''' the scheme's colours into nested button, list, label and track sets. It saves and loads itself
''' as XML beside the program and paints one control at a time from its current values.
''' </summary>
Public Module Vars
    Public IsDorneLio As Boolean = True
    Public DebugOn As Boolean = False

    Public MainMixer As Integer = 0
    ''' <summary>
    ''' These fields are public despite the leading underscore, so nothing forces writes through a
    ''' property; both start at 1.0F.
    ''' </summary>
    Public _mainVolume As Single = 1.0F
    Public _mainTrackVolume As Single = 1.0F

    ''' <summary>
    ''' With no initializers, these four strings stay Nothing until other code assigns them.
    ''' </summary>
    Public db_Server As String
    Public db_Name As String
    Public db_User As String
    Public db_Pass As String
    Public SSL As Boolean = False
    Public lastdb_update As String
    Public ProgramPriority As Integer = 2 'Normal

    ''' <summary>
    ''' The list is created at module start-up, so callers can add to it without a null check as
    ''' long as nobody reassigns the field.
    ''' </summary>
    Public ShortcutsList As New List(Of Shortcuts.ShortCutItem)

    ' Main Window variables
    Public StationName As String = ""
    Public StationSlogan As String = ""

    ''' <summary>
    ''' There is one two-element array per card, declared in the same order as the SoundCards values
    ''' Main through Input; sc_input alone starts at -100, -100. Arrays are reference objects, so
    ''' writing an element through any shared reference changes the global setting.
    ''' </summary>
    Public sc_main() As Integer = {1, 0}
    Public sc_cue() As Integer = {1, 0}
    Public sc_sweeper() As Integer = {1, 0}
    Public sc_vt() As Integer = {1, 0}
    Public sc_carts() As Integer = {1, 0}
    Public sc_aux1() As Integer = {1, 0}
    Public sc_aux2() As Integer = {1, 0}
    Public sc_aux3() As Integer = {1, 0}
    Public sc_aux4() As Integer = {1, 0}
    Public sc_aux5() As Integer = {1, 0}
    Public sc_input() As Integer = {-100, -100}

    Public InputFadeIn As Double = 0.0
    Public InputFadeOut As Double = 2500.0
    Public in_Fade2Input As Boolean = False

    Public vol_onsweeper As Integer = 2
    Public vol_overlay As Integer = 2
    Public vol_vt As Integer = 2

    Public ColorPlayed As Integer = 0
    Public ColorDisabled As Integer = 0
    Public EnableLineInTitle As Boolean = False
    Public LineInTitle As String = "LIVE!"

    'Audio settings
    Public dur_fadeout As Integer = 2500
    Public volume_out As Integer = 50
    Public remove_silence As Boolean = True
    Public ThresholdStart As Integer = -25
    Public ThresholdNext As Integer = -15
    Public ThresholdEnd As Integer = -30

    'Clock settings
    Public full_clock As Boolean = False

    'Playlist settings
    Public SearchResult As Integer = 100
    Public AlwaysOnTop As Boolean = False
    Public Minimize2Tray As Boolean = True
    Public RotationID As Integer = 1
    Public RotationName As String = ""
    ''' <summary>
    ''' This is a .NET custom format: dddd gives the full weekday name, d the day without a leading
    ''' zero, MMMM the full month name and yyyy the four-digit year; the names follow whichever
    ''' culture formats the date.
    ''' </summary>
    Public DateFormat As String = "dddd, d MMMM yyyy"
    Public AutoDJStart As Boolean = False
    Public AutoPlay As Boolean = False
    Public RepeatTrackInterval As Integer = 60
    Public RepeatArtistInteval As Integer = 60
    Public ArtistSeparation As Boolean = False
    Public ReducePriorityBy As Decimal = 0
    Public ResetSubcategories As Boolean = False
    Public SweeperIntroOverride As Integer = 0
    Public SweeperOverrideFit As Boolean = False
    Public ShowInfoWindow As Boolean = True
    Public DefaultTrackPriority As Double = 50.0
    Public HighPlayedArtists As Boolean = False
    Public ShortcutButton1 As String = "---"
    Public ShortcutButton2 As String = "---"
    Public ShortcutButton3 As String = "---"
    Public ShortcutButton4 As String = "---"
    Public ShortcutButton5 As String = "---"

    ' Log settings
    Public LogActive As Boolean = False

    ' Layout customize
    Public RightZonesDivider As Integer = 194

    Public EnableArtwork As Boolean = False
    Public ArtworkPath As String = "C:\DorneLio\Album-Art"

    'Language
    Public AppplicationLanguage As String = "English (United States)"

    'History
    Public DAYS_2_KEEP_HISTORY As Integer = 0

    'Default Bass.net Variables
    Public BASS_CONFIG_BUFFER As Integer = 400
    Public BASS_CONFIG_REC_BUFFER As Integer = 2000
    Public BASS_CONFIG_MIXER_BUFFER As Integer = 1
    Public BASS_CONFIG_VISTA_TRUEPOS As Boolean = True

    Public SongsDataset As New DataSet
    Public SweepersCategory As Integer = 0
    Public CurentSubcategory As Integer = 0

    Public ServerOnline As Boolean = False
    Public ListenersNumber As Integer = 0

    Public AutoDJEnabled As Boolean = False
    Public AutoPlayEnabled As Boolean = False
    Public AddTrackAndSweeper As Boolean = False
    Public UnmuteInput As Boolean = False
    Public Assisted As Boolean = False

    ' Last updated Category and Genre
    Public DefaultSubcategory As Integer
    ''' <summary>
    ''' Neither DefaultSubcategory nor DefaultGenre has an initializer, so both start at 0.
    ''' </summary>
    Public DefaultGenre As Integer

    ' Events management
    Public EventID As Integer = 0
    Public EventsList As New List(Of Events.eventData)

    Public TypesData As New List(Of Tracks.TrackTypesData)
    Public RotationItems As New List(Of Rotations.RotationData)

    Public PlayFormats As String

    ' Plugins control
    Public ActionList As New List(Of Events.EventAction)
    Public History As New List(Of TrackPlayer)

    ''' <summary>
    ''' The field stays Nothing until a host object is assigned, and any member access before then
    ''' throws NullReferenceException.
    ''' </summary>
    Public PluginHost As IHost = Nothing

    ' AutoDJ Settings
    Public preLoadTrack As Integer = 10
    Public stopFadeDuration As Integer = 1000
    Public LastUsedPath As String

    ' Culture used to show dates
    Public iCulture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

    ' Users and rights
    Public currentUser As New Users.UserData
    Public ProgramPermissions As New List(Of Users.ACL)

    ' Colour scheme
    Public CurentColorScheme As String = "Default"
    ''' <summary>
    ''' The scheme is constructed with the built-in defaults; LoadScheme overwrites an instance's
    ''' members in place, so this reference stays the same object after a load.
    ''' </summary>
    Public ColorScheme As New ProgramColors

    ''' <summary>
    ''' The PRO edition's licence check. No licence is held here: it answers "not licensed".
    ''' </summary>
    Public Function LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' IsPro and RdPro both forward to the check above, so they always agree, and as written both
    ''' return False.
    ''' </summary>
    Public Function IsPro() As Boolean
        Return LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i()
    End Function

    Public Function RdPro() As Boolean
        Return LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i()
    End Function

    ''' <summary>
    ''' A colour scheme; colours are ARGB integers. Schemes are kept as colors\name.color beside the program.
    ''' </summary>
    Public Class ProgramColors
        ''' <summary>
        ''' Colours are kept as Integers from ToArgb so that XmlSerializer writes each one as a
        ''' plain number; for example, Color.FromArgb(64, 64, 64) has alpha 255, giving
        ''' &amp;HFF404040, which as a signed Integer is -12566464.
        ''' </summary>
        Public Class ButtonColors
            Public Color1 As Integer = Color.FromArgb(64, 64, 64).ToArgb
            Public Color2 As Integer = Color.FromArgb(32, 32, 32).ToArgb
            Public Color1Selected As Integer = Color.FromArgb(0, 122, 204).ToArgb
            Public Color2Selected As Integer = Color.FromArgb(0, 84, 153).ToArgb
            Public Color1Over As Integer = Color.FromArgb(96, 96, 96).ToArgb
            Public Color2Over As Integer = Color.FromArgb(64, 64, 64).ToArgb
            Public TextColor As Integer = Color.White.ToArgb
        End Class
        Public Class ListColors
            Public ColorBackLists As Integer = Color.FromArgb(30, 30, 30).ToArgb
            Public ColorBackListsSelected As Integer = Color.FromArgb(0, 122, 204).ToArgb
            Public ColorBackListsAlternate As Integer = Color.FromArgb(40, 40, 40).ToArgb
            Public ColorListText As Integer = Color.White.ToArgb
            Public ColorListTextSelected As Integer = Color.White.ToArgb
            Public ColorListTextAlternate As Integer = Color.White.ToArgb
            Public ColorListHeaders As Integer = Color.FromArgb(50, 50, 50).ToArgb
            Public ColorListHeadersText As Integer = Color.White.ToArgb
            Public ColorListBorder As Integer = Color.Black.ToArgb
        End Class
        Public Class LabelColors
            Public ArtistColor As Integer = Color.White.ToArgb
            Public TitleColor As Integer = Color.White.ToArgb
            Public AlbumColor As Integer = Color.Silver.ToArgb
            Public TrackSubcategoryColor As Integer = Color.Silver.ToArgb
            Public SweeperColor As Integer = Color.Orange.ToArgb
            Public VoiceTrackColor As Integer = Color.LightGreen.ToArgb
            Public CounterLabels As Integer = Color.Silver.ToArgb
            Public Intro_CounterColor As Integer = Color.Yellow.ToArgb
            Public Duration_CounterColor As Integer = Color.White.ToArgb
            Public Remaining_CounterColor As Integer = Color.Red.ToArgb
            Public Outro_CounterColor As Integer = Color.Orange.ToArgb
            Public ClockColor As Integer = Color.White.ToArgb
            Public DateTimeColor As Integer = Color.Silver.ToArgb
            Public CurrentRotationColor As Integer = Color.Silver.ToArgb
        End Class
        Public Class TrackColors
            Public waveForm As Integer = Color.LimeGreen.ToArgb
            Public waveBackground As Integer = Color.Black.ToArgb
            Public MarkerColor As Integer = Color.Red.ToArgb
            Public ColorPlayed As Integer = Color.Gray.ToArgb
            Public ColorDisabled As Integer = Color.DarkRed.ToArgb
            ''' <summary>
            ''' Each scheme carries its own per-type colour list, which the ProgramColors
            ''' constructor fills.
            ''' </summary>
            Public TrackTypes As New List(Of Tracks.TrackTypesData)
        End Class

        Public MainColor As Integer = Color.FromArgb(45, 45, 48).ToArgb
        Public ColorMainText As Integer = Color.White.ToArgb
        Public GeneralButtons As New ButtonColors
        Public TopBottomButtons As New ButtonColors
        Public Lists As New ListColors
        Public Labels As New LabelColors
        Public Tracks As New TrackColors

        ''' <summary>
        ''' Adds one entry per value of Tracks.TrackTypes, named with [Enum].GetName and coloured
        ''' white, so a fresh scheme has a colour for every track type.
        ''' </summary>
        Public Sub New()
            For Each t As Integer In [Enum].GetValues(GetType(garraVan.Tracks.TrackTypes))
                Tracks.TrackTypes.Add(New garraVan.Tracks.TrackTypesData With {.TypeName = [Enum].GetName(GetType(garraVan.Tracks.TrackTypes), t), .TypeColor = Color.White.ToArgb})
            Next
        End Sub

        ''' <summary>
        ''' For the name "Dark" this gives StartupPath\colors\Dark.color; SaveScheme and LoadScheme
        ''' both build the path here, so they always agree on the location.
        ''' </summary>
        Private Shared Function SchemeFile(name As String) As String
            Return IO.Path.Combine(Application.StartupPath, "colors", name & ".color")
        End Function

        ''' <summary>
        ''' A null or empty name returns False before the disk is touched; any exception is logged
        ''' through Utils.LogMe and also returns False, so callers only ever see the Boolean.
        ''' </summary>
        Public Function SaveScheme(name As String) As Boolean
            If String.IsNullOrEmpty(name) Then Return False
            Try
                ' The colors folder is created first because StreamWriter cannot create missing
                ' directories, and CreateDirectory does nothing when the folder already exists.
                ' The writer then replaces any existing file of that name.
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(SchemeFile(name)))
                Using w As New IO.StreamWriter(SchemeFile(name))
                    Call New Xml.Serialization.XmlSerializer(GetType(ProgramColors)).Serialize(w, Me)
                End Using
                Return True
            Catch ex As Exception
                Utils.LogMe(ex.Message, True)
                Return False
            End Try
        End Function

        Public Sub LoadScheme(name As String)
            ' A missing file or an empty name leaves the current colours untouched. Unlike
            ' SaveScheme there is no Try here, so an exception from reading or deserializing
            ' reaches the caller.
            If String.IsNullOrEmpty(name) OrElse Not IO.File.Exists(SchemeFile(name)) Then Return
            Dim loaded As ProgramColors
            Using r As New IO.StreamReader(SchemeFile(name))
                loaded = CType(New Xml.Serialization.XmlSerializer(GetType(ProgramColors)).Deserialize(r), ProgramColors)
            End Using
            ' The loaded members are copied into this instance instead of swapping the object, so
            ' every holder of this ProgramColors, such as Vars.ColorScheme, sees the new colours;
            ' the nested colour objects themselves are taken over from the loaded copy.
            MainColor = loaded.MainColor : ColorMainText = loaded.ColorMainText
            GeneralButtons = loaded.GeneralButtons : TopBottomButtons = loaded.TopBottomButtons
            Lists = loaded.Lists : Labels = loaded.Labels : Tracks = loaded.Tracks
        End Sub

        ''' <summary>
        ''' Paints a control in the scheme: grids and lists take the list colours, gradient buttons the
        ''' button colours (the top/bottom bar's when topBar is True), anything else the main colours.
        ''' </summary>
        Public Sub SetControlStyle(ctrl As Control, Optional topBar As Boolean = True)
            ' Because topBar defaults to True, omitting it paints a button with TopBottomButtons;
            ' pass False to use GeneralButtons.
            Dim btn = TryCast(ctrl, Evritec.Forms.Controls.HoverGradientButton)
            If btn IsNot Nothing Then
                Dim b As ButtonColors = If(topBar, TopBottomButtons, GeneralButtons)
                btn.BackColor1 = Color.FromArgb(b.Color1) : btn.BackColor2 = Color.FromArgb(b.Color2)
                btn.HoverColor1 = Color.FromArgb(b.Color1Over) : btn.HoverColor2 = Color.FromArgb(b.Color2Over)
                btn.SelectedColor1 = Color.FromArgb(b.Color1Selected) : btn.SelectedColor2 = Color.FromArgb(b.Color2Selected)
                btn.ForeColor = Color.FromArgb(b.TextColor)
            ElseIf TypeOf ctrl Is DataGridView Then
                ' Sets the grid background, lines, normal and selected cells, alternating rows and
                ' column headers from Lists; alternating rows set no selection colours of their
                ' own, so they inherit those of the default cell style.
                Dim dg = CType(ctrl, DataGridView)
                dg.BackgroundColor = Color.FromArgb(Lists.ColorBackLists)
                dg.GridColor = Color.FromArgb(Lists.ColorListBorder)
                dg.DefaultCellStyle.BackColor = Color.FromArgb(Lists.ColorBackLists)
                dg.DefaultCellStyle.ForeColor = Color.FromArgb(Lists.ColorListText)
                dg.DefaultCellStyle.SelectionBackColor = Color.FromArgb(Lists.ColorBackListsSelected)
                dg.DefaultCellStyle.SelectionForeColor = Color.FromArgb(Lists.ColorListTextSelected)
                dg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(Lists.ColorBackListsAlternate)
                dg.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(Lists.ColorListTextAlternate)
                dg.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(Lists.ColorListHeaders)
                dg.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromArgb(Lists.ColorListHeadersText)
            ElseIf TypeOf ctrl Is ListBox OrElse TypeOf ctrl Is ListView OrElse TypeOf ctrl Is TextBoxBase OrElse TypeOf ctrl Is ComboBox Then
                ctrl.BackColor = Color.FromArgb(Lists.ColorBackLists)
                ctrl.ForeColor = Color.FromArgb(Lists.ColorListText)
            Else
                ' Any other control, including a plain Button or a Panel, gets the main background
                ' and text colours.
                ctrl.BackColor = Color.FromArgb(MainColor)
                ctrl.ForeColor = Color.FromArgb(ColorMainText)
            End If
        End Sub
    End Class

End Module
