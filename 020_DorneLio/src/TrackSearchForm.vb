' Shows a searchable, paged list of enabled tracks from the database and hands the chosen track
' back to whoever opened it. The caller sets SearchMode, DurationLimit and PlaybackDelay before
' the form loads, because Load reads them to choose which start-position buttons are offered.
' Changes to the category, subcategory, genre or search box all lead to SearchDB, which builds one
' filter string and runs a count query and a page query with it. Picking a row calls SelectTrack,
' which passes the track either to the plugin named by the source or to the calling action editor.
' A TrackPlayer lets the user preview the selected row on the monitor card.
Imports garraVan

Public Class TrackSearchForm
    ''' <summary>
    ''' Row offset of the current page; SearchDB uses it as the LIMIT offset and as the base of the
    ''' status text.
    ''' </summary>
    Dim iPageID As Integer
    ''' <summary>
    ''' Total number of matching rows from the last count query; paging uses it to find the last
    ''' page.
    ''' </summary>
    Dim iPageTotal As Integer
    Dim callerForm As Form = Nothing
    Dim sourceName As String
    ''' <summary>
    ''' Value of song_type to filter on; -1 means no type filter, and 2 or 3 turn on the
    ''' start-position buttons.
    ''' </summary>
    Dim iSearchMode As Integer = -1
    Dim dDurationLimit As Double = 0
    Dim iPlaybackDelay As Integer = 0
    Dim langSection As String = "Searchbox"
    ''' <summary>
    ''' Start position handed to the plugin: -10, -20 and -30 come from the Start, Intro and End
    ''' buttons, and -100 is the default when none applies.
    ''' </summary>
    Dim nStartPosition As Long = -100
    Dim MyPlayer As TrackPlayer = New TrackPlayer

    Public Sub New(sPluginName As String, frmCaller As Form)
        InitializeComponent()
        ' The window follows the application's always-on-top setting so it is not hidden behind a
        ' topmost caller.
        Me.TopMost = Vars.AlwaysOnTop
        sourceName = sPluginName
        If frmCaller IsNot Nothing Then
            callerForm = frmCaller
        End If
        ' Double buffering the results grid cuts flicker when rows are cleared and refilled on
        ' every search.
        ExtensionMethods.DoubleBuffered(dtResults, True)
    End Sub

    Public WriteOnly Property SearchMode As Integer
        Set(value As Integer)
            iSearchMode = value
        End Set
    End Property

    Public WriteOnly Property DurationLimit As Double
        Set(value As Double)
            dDurationLimit = value
        End Set
    End Property

    Public WriteOnly Property PlaybackDelay As Integer
        Set(value As Integer)
            iPlaybackDelay = value
        End Set
    End Property

    'Form Initialization
    Private Sub TrackSearchForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Showing the form before the lists are filled means the searches these fills may trigger
        ' draw into a visible grid.
        Me.Show()
        If iSearchMode = 2 Or iSearchMode = 3 Then
            butStart.Enabled = True
            butEnd.Enabled = True
            ' With a duration limit the Intro button becomes the default start; without one, Intro
            ' is off and Start is preselected.
            If dDurationLimit > 0 Then
                butIntro.Enabled = True
                butIntro.Selected = True
                nStartPosition = -20
            Else
                butIntro.Enabled = False
                butStart.Selected = True
                nStartPosition = -10
            End If
        Else
            butStart.Enabled = False
            butIntro.Enabled = False
            butEnd.Enabled = False
            nStartPosition = -100
        End If

        ' If filling a list sets its selection, the change handlers run SearchDB, so the category
        ' and genre lists are filled before the first search.
        PopulateCategoryList()
        PopulateGenreList()
        ApplyLanguage()
        txSearch.Focus()

    End Sub

    Private Sub ApplyLanguage()
        Me.Text = Lang.GetString(langSection, "Title", "")

        ' GetNextControl walks all controls in tab order, including those nested in containers, so
        ' every child gets its translated text.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Do While ctl IsNot Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is CheckBox Or TypeOf ctl Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf ctl Is Lybra.Forms.Controls.GradientLabel Or TypeOf ctl Is Lybra.Forms.Controls.GradientLabel Then
                ' Text is replaced only when a translation exists, so the designer text stays as
                ' the fallback.
                If Lang.GetString(langSection, ctl.Name, "").Length > 0 Then
                    ctl.Text = Lang.GetString(langSection, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        Loop
        ctl = Nothing

        For Each col As DataGridViewColumn In dtResults.Columns
            If Lang.GetString(langSection, col.Name, "").Length > 0 Then
                col.HeaderText = Lang.GetString(langSection, col.Name, "")
            End If
        Next
    End Sub

    'Fill Categories
    Private Function PopulateCategoryList() As Boolean
        Categories.PopulateCatList(cbCategory, True)
        Return False
    End Function

    'Fill Subcategories
    Private Function PopulateSubcategoryList(iCatID As Integer) As Boolean
        Categories.PopulateSubCatList(iCatID, cbSubcategory, False)
        Return False
    End Function

    'Fill Genres
    Private Function PopulateGenreList() As Boolean
        Categories.PopulateGenreList(cbGenre, True)
        Return False
    End Function

    'Search Function
    Private Sub SearchDB(Searchvalue As String, dPage As Integer)
        Dim iSubcatID As Integer
        Dim iGenreID As Integer
        Dim sWhere As String
        Dim Result As Integer
        Dim DB As MysqlClass
        Dim dsCount As DataSet
        Dim q1 As String
        Dim q2 As String
        Dim dsSearch As DataSet
        Dim dCueStart As Double
        Dim dCueEnd As Double
        Dim dCueIntro As Double

        ' Both lists must have items before their selections can be read; until then no search
        ' runs and the grid keeps its rows.
        If Not (cbGenre.Items.Count = 0 Or cbSubcategory.Items.Count = 0) Then
            iSubcatID = DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableID
            iGenreID = DirectCast(cbGenre.SelectedItem, Utils.TableData).TableID
            dtResults.Rows.Clear()

            sWhere = Nothing
            ' sWhere starts as Nothing, which VB treats as an empty string when concatenated, so
            ' each clause can simply be appended.
            If iSearchMode > -1 Then
                sWhere = " AND song_type = " & iSearchMode
            End If

            If iSubcatID > 0 Then
                ' A positive subcategory filters only when the category is not the first entry in
                ' its list.
                If cbCategory.SelectedIndex > 0 Then
                    sWhere = sWhere & " AND subcat_id = " & iSubcatID
                End If
            Else
                ' Zero and negative subcategory IDs choose special filters: -1 keeps tracks never
                ' played, while -4, -5 and -6 match label, album or artist against the selected
                ' item's name.
                Select Case iSubcatID
                    Case -1
                        sWhere = sWhere & " AND lastplay IS NULL"
                    Case -4
                        sWhere = sWhere & " AND label = '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "'"
                    Case -5
                        sWhere = sWhere & " AND album = '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "'"
                    Case -6
                        sWhere = sWhere & " AND artist = '" & Utils.QueryFix(DirectCast(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "'"
                End Select
            End If

            If cbGenre.SelectedIndex > 0 Then
                sWhere = sWhere & " AND genre = " & iGenreID
            End If

            ' Callers pass the search text through Utils.QueryFix first; an empty or missing value
            ' adds no text filter.
            If Searchvalue IsNot "" And Searchvalue IsNot Nothing Then
                sWhere = sWhere & " AND (artist LIKE '%" & Searchvalue & "%' OR title LIKE '%" & Searchvalue & "%')"
            End If

            ' ORDER BY is part of sWhere, so it is appended to the count query as well as the page
            ' query.
            sWhere = sWhere & " ORDER BY artist, title"
            Result = 0
            DB = New MysqlClass

            dsCount = New DataSet
            q1 = "SELECT COUNT(*) FROM tracks WHERE enabled = 1" & sWhere
            DB.MysqlQuery(q1, dsCount)
            ' The count ignores the LIMIT, giving the full match total that paging and the status
            ' line need.
            iPageTotal = CInt(dsCount.Tables(0).Rows(0)(0))
            dsCount.Dispose()
            q1 = Nothing

            dsSearch = New DataSet
            q2 = "SELECT * FROM tracks WHERE enabled = 1"
            q2 = q2 & sWhere & " LIMIT " & dPage & ", " & Vars.SearchResult & ";"
            Result = DB.MysqlQuery(q2, dsSearch)
            ' Shows the row range of this page, e.g. offset 0 with 25 rows of 60 gives "1 - 25 /
            ' 60".
            ToolStripStatusLabel1.Text = CStr(iPageID + 1) & " - " & CStr(iPageID + Result) & " / " & CStr(iPageTotal)

            If Result > 0 Then
                For i As Integer = 0 To Result - 1
                    Dim sCues As String = CStr(dsSearch.Tables(0).Rows(i)("cues"))
                    dCueStart = Tracks.SplitSongCue(sCues, "start")
                    ' Missing or non-positive start and end cues become 0 so the arithmetic below
                    ' has a defined base.
                    If Not (dCueStart > 0) Then
                        dCueStart = 0
                    End If
                    dCueEnd = Tracks.SplitSongCue(sCues, "end")
                    If Not (dCueEnd > 0) Then
                        dCueEnd = 0
                    End If
                    dCueIntro = Tracks.SplitSongCue(sCues, "intro")

                    ' The intro is shown relative to the start cue, e.g. start 2.5 s and intro
                    ' 12.5 s display 10 s; with no positive intro it shows 0.
                    If dCueStart >= 0 And dCueIntro > 0 Then
                        dCueIntro -= dCueStart
                    Else
                        dCueIntro = 0
                    End If

                    ' The Un4seen BASS helper formats seconds as minutes and seconds; length is
                    ' end minus start, e.g. 182 − 2 gives 3:00.
                    dtResults.Rows.Add(New String() {dsSearch.Tables(0).Rows(i)("path").ToString(),
                                                     dsSearch.Tables(0).Rows(i)("id").ToString(),
                                                     dsSearch.Tables(0).Rows(i)("artist").ToString(),
                                                     dsSearch.Tables(0).Rows(i)("title").ToString(),
                                                     dsSearch.Tables(0).Rows(i)("album").ToString(),
                                                     Un4seen.Bass.Utils.FixTimespan(dCueIntro, "MMSS"),
                                                     Un4seen.Bass.Utils.FixTimespan(dCueEnd - dCueStart, "MMSS"),
                                                     dsSearch.Tables(0).Rows(i)("lastplay").ToString()})

                    'Mark tracks longer than the duration limit
                    If dDurationLimit > 0 Then
                        ' The row just added is the last one in the grid, so its default style is
                        ' the one colored red.
                        If CDbl(dsSearch.Tables(0).Rows(i)("duration").ToString()) > dDurationLimit Then
                            Dim styleL As DataGridViewCellStyle = dtResults.Rows(dtResults.Rows.Count - 1).DefaultCellStyle
                            styleL.BackColor = Color.Red
                            styleL.ForeColor = Color.White
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub SelectTrack(sTrackID As String)

        ' With no caller form the track goes to the plugin whose name matches the source; only the
        ' first match receives it.
        If callerForm Is Nothing Then
            For Each plugin As IPlugin In App.Core.AppSession.Plugins
                If plugin.PluginName = sourceName Then
                    plugin.AddTrack2Plugin(CInt(sTrackID), nStartPosition, iPlaybackDelay)
                    Exit For
                End If
            Next
        Else
            Dim sName As String = sourceName
            If sName = "Actions" Then
                ' An ID of "0" comes from the cancel button and clears the template; otherwise the
                ' template is the track ID, a dot and the file name of the selected row's path.
                If sTrackID <> CStr(0) Then
                    DirectCast(callerForm, ActionEditorForm).ActionTemplate = dtResults.SelectedRows(0).Cells(IdColumn.Name).Value.ToString() & "." & Utils.GetFileName(dtResults.SelectedRows(0).Cells(PathColumn.Name).Value.ToString())
                Else
                    DirectCast(callerForm, ActionEditorForm).ActionTemplate = Nothing
                End If
            End If
        End If

    End Sub

    Private Sub bClose_Click(sender As System.Object, e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub bAddSelFile_Click(sender As System.Object, e As EventArgs) Handles bAddSelFile.Click

        ' Selecting sends the first selected row's ID; the form closes whether or not a row was
        ' selected.
        If dtResults.SelectedRows.Count > 0 Then
            SelectTrack(CStr(dtResults.SelectedRows(0).Cells(IdColumn.Name).Value))
        End If

        Me.Close()

    End Sub

    Private Sub dtResults_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtResults.CellDoubleClick

        If dtResults.SelectedRows.Count > 0 Then
            SelectTrack(CStr(dtResults.SelectedRows(0).Cells(IdColumn.Name).Value))
        End If

        Me.Close()

    End Sub

    Private Sub butMonStop_Click(sender As System.Object, e As System.EventArgs) Handles butMonStop.Click
        MyPlayer.StopPlayer()
        MyPlayer.Dispose()
    End Sub

    Private Sub butMonPlay_Click(sender As System.Object, e As System.EventArgs) Handles butMonPlay.Click

        ' Any previous preview player is released before a new one is built for the selected row.
        MyPlayer.Dispose()
        If dtResults.SelectedRows.Count > 0 Then
            MyPlayer = New TrackPlayer
            MyPlayer.LoadInfo(CInt(dtResults.SelectedRows(0).Cells(IdColumn.Name).Value.ToString()), True, True)
            ' Playback starts only if the player could be created on the monitor sound card.
            If MyPlayer.Create(SoundCard.CardTypes.Monitor, False, True) Then
                MyPlayer.Play(True, -1)
            End If
        End If

    End Sub

    Private Sub butMonFFD_Click(sender As System.Object, e As System.EventArgs) Handles butMonFFD.Click

        If dtResults.SelectedRows.Count > 0 Then
            MyPlayer.ForwardTenSeconds()
        End If

    End Sub

    Private Sub butDefault_Click(sender As Object, e As EventArgs)
        nStartPosition = -100
    End Sub

    Private Sub butStart_Click(sender As Object, e As EventArgs) Handles butStart.Click
        nStartPosition = -10
    End Sub

    Private Sub butIntro_Click(sender As Object, e As EventArgs) Handles butIntro.Click
        nStartPosition = -20
    End Sub

    Private Sub butEnd_Click(sender As Object, e As EventArgs) Handles butEnd.Click
        nStartPosition = -30
    End Sub

    Private Sub btBack_Click(sender As Object, e As EventArgs) Handles btBack.Click
        Dim iPage As Integer

        ' The helper returns the new offset; an unchanged value means there is no page in that
        ' direction, so no query runs.
        iPage = Utils.SearchNextPage(iPageID, iPageTotal, False)

        If Not iPage = iPageID Then
            iPageID = iPage
            SearchDB(Utils.QueryFix(txSearch.Text), iPageID)
        End If
    End Sub

    Private Sub btForward_Click(sender As Object, e As EventArgs) Handles btForward.Click
        Dim iPage As Integer

        iPage = Utils.SearchNextPage(iPageID, iPageTotal, True)

        If Not iPage = iPageID Then
            iPageID = iPage
            SearchDB(Utils.QueryFix(txSearch.Text), iPageID)
        End If
    End Sub

    Private Sub cbCategory_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbCategory.SelectedIndexChanged

        PopulateSubcategoryList(DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID)

        ' Selecting the first subcategory fires its change handler, which restarts the search from
        ' the first page.
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        End If

    End Sub

    Private Sub cbSubcategory_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbSubcategory.SelectedIndexChanged
        iPageID = 0
        SearchDB(Utils.QueryFix(txSearch.Text), iPageID)
    End Sub

    Private Sub cbGenre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbGenre.SelectedIndexChanged
        iPageID = 0
        SearchDB(Utils.QueryFix(txSearch.Text), iPageID)
    End Sub

    Private Sub txSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txSearch.TextChanged
        ' Turning the timer off and on restarts its interval, so the search runs once after typing
        ' pauses instead of on every key.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub TrackSearchForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The preview player is released before the form so playback does not outlive the window.
        MyPlayer.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub butCancelTrack_Click(sender As Object, e As EventArgs) Handles butCancelTrack.Click
        ' Passing "0" tells SelectTrack to clear the caller's template rather than hand over a
        ' track.
        SelectTrack(CStr(0))
        Me.Close()
    End Sub

    Private Sub dtResults_CellClick(sender As System.Object, e As DataGridViewCellEventArgs)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so each pause in typing causes exactly one search, which
        ' starts again at offset 0.
        Timer1.Enabled = False

        iPageID = 0
        SearchDB(Utils.QueryFix(txSearch.Text), iPageID)

    End Sub

End Class
