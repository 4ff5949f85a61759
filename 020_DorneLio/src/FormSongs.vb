#Region "Imports"
Imports garraVan
#End Region

''' <summary>
''' Lets the user search the track database, page through the results, preview a track and hand the
''' chosen track ID to a plugin or to the action editor. The constructor records the caller, and the
''' write-only properties must be set before Show, because Load reads them to set up the
''' Start/Intro/End buttons and their timestamp value. Changing the category, subcategory or genre,
''' or pausing in the search box, resets the offset and calls SearchFiles. SearchFiles builds one
''' WHERE clause for both a count query and a paged query and fills the grid. Add, double-click and
''' Cancel all go through Load_Class, which reads the grid selection and the shared fields
''' lTimeStampFilename and iQueueTrack.
''' </summary>
Public Class FormSongs
#Region "Declarations"
    Dim iPageNr As Integer 'Offset of the first result shown on the current page
    ''' <summary>
    ''' SearchFiles overwrites this on every search, and Back/Forward use it as the upper bound for
    ''' the offset.
    ''' </summary>
    Dim iMaxPageNr As Integer 'Total number of tracks matching the search
    ''' <summary>
    ''' When Nothing, Load_Class sends the track to a plugin; otherwise this form is cast to
    ''' FormEventActions when sSearchData is "Events".
    ''' </summary>
    Dim parFormtoClose As Form
    ''' <summary>
    ''' Either a plugin name matched against IPlugin.PluginName, or "Events" (the action editor FormEventActions).
    ''' </summary>
    Dim sSearchData As String
    ''' <summary>
    ''' Set through SearchMode; -1 adds no song_type filter, and 2 or 3 also enables the
    ''' Start/Intro/End buttons on load.
    ''' </summary>
    Dim iTrackId As Integer
    ''' <summary>
    ''' Set through MinimumSeconds; above zero it enables Intro and paints rows red whose Duration
    ''' is at or below it.
    ''' </summary>
    Dim dAvailCue As Double
    Dim iQueueTrack As Integer
    Dim sCart As String
    ''' <summary>
    ''' Passed as the second argument to AddTrack2Plugin; the Start, Intro and End buttons set it to
    ''' -10, -20 and -30, and other modes keep -100.
    ''' </summary>
    Dim lTimeStampFilename As Long

    ''' <summary>
    ''' Preview player on the monitor card; butMonPlay disposes it and replaces it on every play.
    ''' </summary>
    Dim mplayer As garraVan.TrackPlayer

#End Region

    ''' <summary>
    ''' Writes iTrackId, which becomes the song_type filter in SearchFiles.
    ''' </summary>
    Public WriteOnly Property SearchMode As Integer
        Set(ByVal value As Integer)
            iTrackId = value
        End Set
    End Property
    Public WriteOnly Property MinimumSeconds As Double
        Set(ByVal value As Double)
            dAvailCue = value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded unchanged as the third argument of AddTrack2Plugin.
    ''' </summary>
    Public WriteOnly Property TrackIndex As Integer
        Set(ByVal value As Integer)
            iQueueTrack = value
        End Set
    End Property

#Region "Load"
    Public Sub New(ByVal searchData As String, tForm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = Vars.AlwaysOnTop
        parFormtoClose = Nothing
        sSearchData = searchData
        parFormtoClose = tForm
        iTrackId = -1
        dAvailCue = 0
        iQueueTrack = 0
        sCart = ""
        lTimeStampFilename = -100
        mplayer = New garraVan.TrackPlayer()
        ExtensionMethods.DoubleBuffered(dtResults, True)
    End Sub

    Private Sub SongBrowserForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Show()
        ' Example: mode 2 with MinimumSeconds 5 selects Intro and sets -20, while MinimumSeconds 0
        ' disables Intro, selects Start and sets -10.
        If iTrackId = 2 Or iTrackId = 3 Then
            butStart.Enabled = True
            butEnd.Enabled = True
            If dAvailCue > 0 Then
                butIntro.Enabled = True
                butIntro.Selected = True
                lTimeStampFilename = -20
            Else
                butIntro.Enabled = False
                butStart.Selected = True
                lTimeStampFilename = -10
            End If
        Else
            butStart.Enabled = False
            butIntro.Enabled = False
            butEnd.Enabled = False
            lTimeStampFilename = -100
        End If
        ' SearchFiles returns at once while cbGenre or cbSubcategory has no items, so searches
        ' fired while these lists fill do nothing until both have entries.
        Populate_CategoryList()
        Fill_GenreList()
        Lang_Process()
        txSearch.Focus()
    End Sub

    Private Sub SongBrowserForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the preview player when the dialog closes.
        mplayer.Dispose()
        MyBase.Dispose()
    End Sub

#End Region

#Region "Other Functions"
    ''' <summary>
    ''' sValue is the track ID as text, and "0" comes from Cancel. On the plugin path only the first
    ''' plugin whose name equals sSearchData receives it, and the ID is not checked, so Cancel hands
    ''' ID 0 to that plugin. If no plugin matches, nothing happens.
    ''' </summary>
    Private Sub Load_Class(ByVal sValue As String)
        If parFormtoClose Is Nothing Then
            For Each p As IPlugin In My.Forms.MainForm.PluginList
                If p.PluginName = sSearchData Then
                    p.AddTrack2Plugin(CInt(sValue), lTimeStampFilename, iQueueTrack)
                    Return
                End If
            Next
        Else
            If sSearchData = "Events" Then
                If sValue <> CStr(0) Then
                    ' Stores the selected row's ID, a pipe, then Utils.GetFileName of its hidden
                    ' path. This reads SelectedRows(0), so callers pass a non-zero ID only when a
                    ' row is selected.
                    CType(parFormtoClose, FormEventActions).SetFileId = dtResults.SelectedRows(0).Cells("cID").Value.ToString & "|" & Utils.GetFileName(dtResults.SelectedRows(0).Cells("cPath").Value.ToString)
                    Return
                Else
                    CType(parFormtoClose, FormEventActions).SetFileId = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' iStart is the row offset for LIMIT. Callers pass sSearch already run through Utils.QueryFix.
    ''' Every clause starts with AND so it can follow the fixed "WHERE 1=1".
    ''' </summary>
    Private Sub SearchFiles(ByVal sSearch As String, ByVal iStart As Integer)
        If cbGenre.Items.Count = 0 Or cbSubcategory.Items.Count = 0 Then Exit Sub

        'Get the selected subcategory and genre
        Dim iSubCatID As Integer = DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableID
        Dim iGenreID As Integer = DirectCast(cbGenre.SelectedItem, Utils.TableData).TableID

        'Clear the datagrid
        dtResults.Rows.Clear()
        Dim sWhere As String = Nothing

        If iTrackId > -1 Then
            sWhere = " AND Tracks.song_type=" & CStr(iTrackId)
        End If

        'Subcategory part of the where clause
        If iSubCatID > 0 Then
            ' A positive subcategory filters only when a category other than the first list entry
            ' is chosen.
            If cbCategory.SelectedIndex > 0 Then
                sWhere = sWhere & " AND Tracks.id_subcat=" & CStr(iSubCatID)
            End If
        Else
            ' Zero or negative subcategory IDs are the pseudo-lists of Categories.PopulateCatList
            ' (-6 artists, -5 albums, -4 years, -1 uncategorized) and use the entry's TableName.
            ' For example, -5 with TableName "B" adds " AND Tracks.album LIKE 'B%'". Any other
            ' value adds nothing.
            Select Case iSubCatID
                Case -6
                    sWhere = sWhere & " AND Tracks.artist LIKE '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "%'"
                Case -5
                    sWhere = sWhere & " AND Tracks.album LIKE '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "%'"
                Case -4
                    sWhere = sWhere & " AND Tracks.year = '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "'"
                Case -1
                    sWhere = sWhere & " AND Tracks.id_subcat=0"
            End Select
        End If

        'Genre part of the where clause
        If cbGenre.SelectedIndex > 0 Then
            ' Index 0 of the genre list means no genre filter.
            sWhere = sWhere & " AND Tracks.id_genre=" & CStr(iGenreID)
        End If

        'Search text part of the where clause
        If sSearch IsNot "" And sSearch IsNot Nothing Then
            ' Matches the text anywhere in the title or the artist name.
            sWhere = sWhere & " AND (Tracks.title LIKE '%" & sSearch & "%' OR Tracks.artist LIKE '%" & sSearch & "%')"
        End If

        sWhere = sWhere & " AND Tracks.Enabled=1"
        Dim iCount As Integer = 0
        Dim db As MysqlClass = New MysqlClass

        'Count all matching tracks
        Dim dsCount As DataSet = New DataSet
        ' Uses the same joins and WHERE as the page query, so the total matches what paging can
        ' reach.
        Dim sCountQuery As String = "SELECT COUNT(*) FROM `songs` Tracks" & vbCrLf &
                                    "WHERE 1=1" & sWhere
        db.MysqlQuery(sCountQuery, dsCount)
        iMaxPageNr = CInt(dsCount.Tables(0).Rows(0).Item(0))
        dsCount.Dispose()
        sCountQuery = Nothing

        'Retrieve the current page
        Dim sSearchQuery As String = "SELECT Tracks.ID, Tracks.path As 'Path'," & vbCrLf &
                                     "Tracks.artist As 'Artist'," & vbCrLf &
                                     "Tracks.title As 'Title'," & vbCrLf &
                                     "Tracks.album As 'Album'," & vbCrLf &
                                     "Tracks.cue_times As 'CueIn'," & vbCrLf &
                                     "Tracks.duration As 'Duration'," & vbCrLf &
                                     "Tracks.date_played As 'DateLastPlayed'" & vbCrLf &
                                     "FROM `songs` Tracks" & vbCrLf &
                                     "WHERE 1=1"
        ' Sorted by artist then title so offsets stay stable between pages. Example: iStart 50
        ' with Vars.SearchResult 50 gives "LIMIT 50, 50", rows 51 to 100.
        sSearchQuery = sSearchQuery & sWhere & " ORDER BY Tracks.artist, Tracks.title LIMIT " & CStr(iStart) & ", " & CStr(Vars.SearchResult) & ";"
        Dim dsDS As DataSet = New DataSet
        iCount = db.MysqlQuery(sSearchQuery, dsDS)
        ' Example: offset 50, 50 rows returned, 230 matches shows "51 - 100 / 230".
        LBstatus.Text = CStr(iPageNr + 1) & " - " & CStr(iPageNr + iCount) & " / " & CStr(iMaxPageNr)

        Dim dCueIn As Double
        Dim dCueOut As Double
        Dim dDur As Double
        If iCount > 0 Then
            For i As Integer = 0 To iCount - 1
                ' The CueIn column holds a packed cue string that Tracks.SplitSongCue reads by
                ' key; values that are not positive are clamped to 0.
                Dim sFormat As String = CStr(dsDS.Tables(0).Rows(i).Item("CueIn"))
                dCueIn = Tracks.SplitSongCue(sFormat, "sta=")
                If Not dCueIn > 0 Then dCueIn = 0
                dCueOut = Tracks.SplitSongCue(sFormat, "end=")
                If Not dCueOut > 0 Then dCueOut = 0
                dDur = Tracks.SplitSongCue(sFormat, "int=")
                ' Example: int=45 and sta=5 give 40; an intro of zero or less shows 0.
                If dCueIn >= 0 And dDur > 0 Then
                    dDur -= dCueIn
                Else
                    dDur = 0
                End If
                ' Array order follows the grid columns: Path, ID, Artist, Title, Album, then dDur
                ' into cIntro (headed "PlayOut"), dCueOut - dCueIn into cDuration, and last
                ' played.
                dtResults.Rows.Add(New String() {dsDS.Tables(0).Rows(i).Item("Path").ToString, dsDS.Tables(0).Rows(i).Item("ID").ToString, dsDS.Tables(0).Rows(i).Item("Artist").ToString, dsDS.Tables(0).Rows(i).Item("Title").ToString, dsDS.Tables(0).Rows(i).Item("Album").ToString, Un4seen.Bass.Utils.FixTimespan(dDur, "MSFs"), Un4seen.Bass.Utils.FixTimespan(dCueOut - dCueIn, "MSFs"), dsDS.Tables(0).Rows(i).Item("DateLastPlayed").ToString})
                If dAvailCue > 0 Then
                    ' Tests the raw Duration column, not the cue string. Example: MinimumSeconds
                    ' 30 and Duration 25 paints the row red.
                    If CDbl(dsDS.Tables(0).Rows(i).Item("Duration").ToString) <= dAvailCue Then
                        ' Styles the row just added, which is the last one in the grid.
                        Dim cStyle As DataGridViewCellStyle = dtResults.Rows(dtResults.Rows.Count - 1).DefaultCellStyle
                        cStyle.BackColor = Color.Red
                        cStyle.ForeColor = Color.White
                    End If
                End If
            Next
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub bClose_Click(sender As Object, e As EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes even with no selection, in which case nothing is handed over.
    ''' </summary>
    Private Sub bAddSelFile_Click(sender As Object, e As EventArgs) Handles bAddSelFile.Click
        If dtResults.SelectedRows.Count > 0 Then
            Load_Class(CStr(dtResults.SelectedRows(0).Cells("cID").Value))
        End If
        Me.Close()
    End Sub

    Private Sub dtResults_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtResults.CellDoubleClick
        If dtResults.SelectedRows.Count > 0 Then
            Load_Class(CStr(dtResults.SelectedRows(0).Cells("cID").Value))
        End If
        Me.Close()
    End Sub

    Private Sub butMonStop_Click(sender As Object, e As EventArgs) Handles butMonStop.Click
        mplayer.StopPlayer()
        mplayer.Dispose()
    End Sub

    ''' <summary>
    ''' The old player is disposed before a new one is loaded for the selected ID; Play runs only if
    ''' Create succeeds on the monitor card.
    ''' </summary>
    Private Sub butMonPlay_Click(sender As Object, e As EventArgs) Handles butMonPlay.Click
        mplayer.Dispose()
        If dtResults.SelectedRows.Count > 0 Then
            mplayer = New garraVan.TrackPlayer()
            mplayer.LoadInfo(CInt(dtResults.SelectedRows(0).Cells("cID").Value.ToString), True, True)
            If mplayer.Create(SoundCards.Monitor, False, True) Then
                mplayer.Play(True, -1)
            End If
        End If
    End Sub

    Private Sub butMonFFD_Click(sender As Object, e As EventArgs) Handles butMonFFD.Click
        If dtResults.SelectedRows.Count > 0 Then
            mplayer.ForwardTenSeconds()
        End If
    End Sub

    Private Sub ResetTimeStamp_Click(sender As Object, e As EventArgs)
        lTimeStampFilename = -100
    End Sub

    ''' <summary>
    ''' Start, Intro and End share OptionGroup 500, and each click only records its value for
    ''' Load_Class.
    ''' </summary>
    Private Sub butStart_Click(sender As Object, e As EventArgs) Handles butStart.Click
        lTimeStampFilename = -10
    End Sub

    Private Sub butIntro_Click(sender As Object, e As EventArgs) Handles butIntro.Click
        lTimeStampFilename = -20
    End Sub

    Private Sub butEnd_Click(sender As Object, e As EventArgs) Handles butEnd.Click
        lTimeStampFilename = -30
    End Sub

    Private Sub btBack_Click(sender As Object, e As EventArgs) Handles btBack.Click
        ' Utils.SearchNextPage returns the new offset; when it equals the current one, there is no
        ' requery.
        Dim iPage As Integer = Utils.SearchNextPage(iPageNr, iMaxPageNr, False)
        If iPage <> iPageNr Then
            iPageNr = iPage
            SearchFiles(Utils.QueryFix(txSearch.Text), iPageNr)
        End If
    End Sub

    Private Sub btForward_Click(sender As Object, e As EventArgs) Handles btForward.Click
        Dim iPage As Integer = Utils.SearchNextPage(iPageNr, iMaxPageNr, True)
        If iPage <> iPageNr Then
            iPageNr = iPage
            SearchFiles(Utils.QueryFix(txSearch.Text), iPageNr)
        End If
    End Sub

    Private Sub butCancelTrack_Click(sender As Object, e As EventArgs) Handles butCancelTrack.Click
        ' "0" makes Load_Class clear the action editor value.
        Load_Class(CStr(0))
        Me.Close()
    End Sub

    Private Sub dtResults_CellClick(sender As Object, e As DataGridViewCellEventArgs)
    End Sub
#End Region

#Region "Search Fields"
    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Refills the subcategory list; selecting index 0 then reruns the search through
        ' cbSubcategory's handler when the index changes.
        Fill_SubCategoryList(DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID)
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        End If
    End Sub

    Private Sub cbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcategory.SelectedIndexChanged
        ' A new filter always starts again at offset 0.
        iPageNr = 0
        SearchFiles(Utils.QueryFix(txSearch.Text), iPageNr)
    End Sub

    Private Sub cbGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        iPageNr = 0
        SearchFiles(Utils.QueryFix(txSearch.Text), iPageNr)
    End Sub

    Private Sub txSearch_TextChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged
        ' Restarting the 300 ms timer on each keystroke makes the search run once, after typing
        ' pauses.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
#End Region

#Region "Genres"
    Private Function Fill_GenreList() As Boolean
        Categories.PopulateGenreList(cbGenre, True)
        Return False
    End Function

#End Region

#Region "Categories"

    ''' <summary>
    ''' Fill list box with sub categories
    ''' </summary>
    Private Function Fill_SubCategoryList(ByVal iCatId As Integer) As Boolean
        ' Always returns False.
        Categories.PopulateSubCatList(iCatId, cbSubcategory, False)
        Return False
    End Function

    ''' <summary>
    ''' Fill list box with all categories
    ''' </summary>
    Private Function Populate_CategoryList() As Boolean
        Categories.PopulateCatList(cbCategory, True)
        Return False
    End Function
#End Region

#Region "Labels"
    ''' <summary>
    ''' Walks every control, nested ones included, in tab order through GetNextControl. It replaces
    ''' the text of buttons, labels, check boxes and gradient controls that have a non-empty string
    ''' under their Name in section sCart, then does the same for grid headers by column name, such
    ''' as "cArtist".
    ''' </summary>
    Private Sub Lang_Process()
        Dim lCtl As Control = Me
        Text = Lang.GetString(sCart, "tortatia_Database", "")
        Do
            lCtl = GetNextControl(lCtl, True)
            If lCtl Is Nothing Then Exit Do
            If TypeOf lCtl Is System.Windows.Forms.Button Or TypeOf lCtl Is Label Or TypeOf lCtl Is CheckBox Or TypeOf lCtl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf lCtl Is garraVan.Evritec.Forms.Controls.GradientLabel Or TypeOf lCtl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                If Lang.GetString(sCart, lCtl.Name, "").Length > 0 Then
                    lCtl.Text = Lang.GetString(sCart, lCtl.Name, "")
                End If
            End If
        Loop
        For Each Col As DataGridViewColumn In dtResults.Columns
            If Lang.GetString(sCart, Col.Name, "").Length > 0 Then
                Col.HeaderText = Lang.GetString(sCart, Col.Name, "")
            End If
        Next
    End Sub
#End Region


#Region "Timers"
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Disabled first so each pause runs only one search.
        Timer1.Enabled = False
        iPageNr = 0
        SearchFiles(Utils.QueryFix(txSearch.Text), iPageNr)
    End Sub
#End Region
End Class
