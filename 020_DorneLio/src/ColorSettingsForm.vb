' Loads a color scheme from a file into a private ProgramColors object and shows each of its
' colors as a swatch cell in a two-column grid. The user recolors swatches through a color dialog.
' Every editable swatch carries a string Tag naming the scheme field it belongs to, while group
' header rows carry no Tag, so the click handler and both save loops pass over them. Each save
' button walks all rows, maps each Tag back to its field and copies the swatch color into the
' object as an ARGB integer. Save writes that object to the current scheme file and reloads the
' global scheme, while Save As hands it to StyleNameForm.
Imports garraVan

Public Class ColorSettingsForm
    ''' <summary>
    ''' Working copy of the scheme being edited: filled in the constructor, read by LoadView, and
    ''' overwritten field by field by both save handlers, so grid edits reach it only when a save
    ''' button is pressed.
    ''' </summary>
    Dim col As Vars.ProgramColors

    ''' <summary>
    ''' path names the scheme file to load; InitializeComponent must run first so the grid, the
    ''' color dialog and the buttons exist before any later code touches them.
    ''' </summary>
    Sub New(ByVal path As String)
        InitializeComponent()
        ' The always-on-top setting is read once, at construction, so changing Vars.AlwaysOnTop
        ' later does not affect an instance that is already open.
        Me.TopMost = Vars.AlwaysOnTop
        col = New Vars.ProgramColors
        ' The scheme is loaded here, before the Load event fires, so col already holds its values
        ' when LoadView reads them.
        col.LoadScheme(path)
        Me.Text = path
    End Sub

    ''' <summary>
    ''' The grid is built on Load rather than in the constructor; Load fires once per form instance,
    ''' so the columns and rows are added a single time.
    ''' </summary>
    Private Sub ColorSettingsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadView()
    End Sub

    ''' <summary>
    ''' Adds the two columns, then one row per editable color, grouped under dark header rows. Each
    ''' swatch row stores the color's current value as the cell's back color, plus a Tag string that
    ''' butSave_Click and butSaveAs_Click match in their Select Case. Any Tag changed here must stay
    ''' identical to its Case string in both save handlers, or that color is not written back.
    ''' </summary>
    Private Sub LoadView()
        ' Column 0 holds the label; with Fill sizing it takes whatever width the fixed swatch
        ' column leaves over.
        Dim st As New DataGridViewTextBoxColumn
        st.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        st.Width = 100
        st.HeaderText = "Cat"
        st.ReadOnly = True
        ' Sorting is disabled on both columns because the layout depends on insertion order: each
        ' header row must stay directly above its group.
        st.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dtStyle.Columns.Add(st)
        ' Column 1 is the swatch. Rows are added with a single value, so this column shows no
        ' text, only its back color, at a fixed 50 pixels.
        Dim clr As New DataGridViewTextBoxColumn
        clr.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        clr.Width = 50
        clr.HeaderText = "Color"
        ' Read-only blocks in-place text editing; colors change only through the dialog opened by
        ' dtStyle_CellClick.
        clr.ReadOnly = True
        ' A column's ToolTipText belongs to its header cell, so this hint appears over the Color
        ' header.
        clr.ToolTipText = "Click to change the color"
        clr.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dtStyle.Columns.Add(clr)

        ' Header rows color the whole row through DefaultCellStyle and leave the swatch cell's Tag
        ' empty, which is what makes the click handler and the save loops skip them.
        dtStyle.Rows.Add("Default colors")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' Rows.Add with one value fills only column 0; the new row is then reached as the last row
        ' so its swatch cell can be set.
        dtStyle.Rows.Add("MainColor")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            ' FromArgb turns the stored Integer back into a Color, alpha included; for example
            ' -16777216 becomes opaque black, and ToArgb in the save handlers gives -16777216
            ' again, so an unchanged swatch saves its original value.
            .Style.BackColor = Color.FromArgb(col.MainColor)
            .Tag = "MainColor"
        End With

        dtStyle.Rows.Add("ColorMainText")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.ColorMainText)
            .Tag = "ColorMainText"
        End With

        dtStyle.Rows.Add("Layout")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        dtStyle.Rows.Add("colorBackLists")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorBackLists)
            .Tag = "ColorBackLists"
        End With

        dtStyle.Rows.Add("colorBackListsAlternate")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorBackListsAlternate)
            .Tag = "colorBackListsAlternate"
        End With

        dtStyle.Rows.Add("ColorBackListsSelected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorBackListsSelected)
            .Tag = "colorBackListsSelected"
        End With

        dtStyle.Rows.Add("colorListText")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListText)
            .Tag = "colorListText"
        End With

        dtStyle.Rows.Add("colorListTextAlternate")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListTextAlternate)
            .Tag = "colorListTextAlternate"
        End With

        dtStyle.Rows.Add("colorListTextSelected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListTextSelected)
            .Tag = "colorListTextSelected"
        End With

        dtStyle.Rows.Add("ColorListHeaders")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListHeaders)
            .Tag = "ColorListHeaders"
        End With

        dtStyle.Rows.Add("ColorListHeadersText")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListHeadersText)
            .Tag = "ColorListHeadersText"
        End With

        dtStyle.Rows.Add("ColorListBorder")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Lists.ColorListBorder)
            .Tag = "ColorListBorder"
        End With

        dtStyle.Rows.Add("ColorPlayed")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Tracks.ColorPlayed)
            .Tag = "ColorPlayed"
        End With

        ' The visible label and the Tag differ here ("ColorsDisabled" versus "ColorDisabled");
        ' only the Tag is used when saving.
        dtStyle.Rows.Add("ColorsDisabled")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Tracks.ColorDisabled)
            .Tag = "ColorDisabled"
        End With

        dtStyle.Rows.Add("ColorMarker")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Tracks.MarkerColor)
            ' The Tag "TrackMarkerColor" differs from the field name; both save handlers map it
            ' back to col.Tracks.MarkerColor.
            .Tag = "TrackMarkerColor"
        End With

        dtStyle.Rows.Add("WaveForm")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Tracks.waveForm)
            .Tag = "WaveForm"
        End With
        dtStyle.Rows.Add("WaveBackground")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Tracks.waveBackground)
            .Tag = "WaveBackground"
        End With

        dtStyle.Rows.Add("TopBottom Buttons")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' Top/bottom button Tags carry a TB_ prefix because the labels Color1, Color2 and so on
        ' appear again under General Buttons; distinct Tags keep the two groups apart on save.
        dtStyle.Rows.Add("Color1")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color1)
            .Tag = "TB_Color1"
        End With

        dtStyle.Rows.Add("Color2")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color2)
            .Tag = "TB_Color2"
        End With

        dtStyle.Rows.Add("Color1Selected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color1Selected)
            .Tag = "TB_Color1Selec"
        End With

        dtStyle.Rows.Add("TextColor")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.TextColor)
            .Tag = "TB_TextColor"
        End With

        dtStyle.Rows.Add("Color1Over")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color1Over)
            .Tag = "TB_Color1Over"
        End With

        dtStyle.Rows.Add("Color2Over")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color2Over)
            .Tag = "TB_Color2Over"
        End With

        dtStyle.Rows.Add("Color2Selected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.TopBottomButtons.Color2Selected)
            .Tag = "TB_Color2Selec"
        End With

        dtStyle.Rows.Add("General Buttons")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' General button Tags use the lowercase but_ prefix, distinct from the TB_ Tags in the
        ' group above.
        dtStyle.Rows.Add("Color1")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color1)
            .Tag = "but_color1"
        End With

        dtStyle.Rows.Add("Color1Over")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color1Over)
            .Tag = "but_color1over"
        End With

        dtStyle.Rows.Add("Color1Selected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color1Selected)
            .Tag = "but_color1selec"
        End With

        dtStyle.Rows.Add("Color2")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color2)
            .Tag = "but_color2"
        End With

        dtStyle.Rows.Add("Color2Over")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color2Over)
            .Tag = "but_color2over"
        End With

        dtStyle.Rows.Add("Color2Selected")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.Color2Selected)
            .Tag = "but_color2selec"
        End With

        dtStyle.Rows.Add("TextColor")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.GeneralButtons.TextColor)
            .Tag = "but_textcolor"
        End With

        dtStyle.Rows.Add("Counters")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' The Tag "Labels" maps to col.Labels.CounterLabels. The "Labels" header row further down
        ' is a different row and has no Tag.
        dtStyle.Rows.Add("Label")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.CounterLabels)
            .Tag = "Labels"
        End With

        dtStyle.Rows.Add("Intro")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.Intro_CounterColor)
            .Tag = "Intro"
        End With

        dtStyle.Rows.Add("Outro")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.Outro_CounterColor)
            .Tag = "Outro"
        End With

        dtStyle.Rows.Add("Remaining")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.Remaining_CounterColor)
            .Tag = "Remaining"
        End With

        dtStyle.Rows.Add("Duration")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.Duration_CounterColor)
            .Tag = "Duration"
        End With

        dtStyle.Rows.Add("Labels")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        dtStyle.Rows.Add("Date/Time")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.DateTimeColor)
            .Tag = "DateTime"
        End With

        dtStyle.Rows.Add("Sweeper")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.SweeperColor)
            .Tag = "Sweeper"
        End With

        dtStyle.Rows.Add("Voice Track")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.VoiceTrackColor)
            .Tag = "VoiceTrack"
        End With

        dtStyle.Rows.Add("Clock")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.ClockColor)
            .Tag = "Clock"
        End With

        dtStyle.Rows.Add("Artist")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.ArtistColor)
            .Tag = "Artist"
            .ToolTipText = "Artist"
        End With

        dtStyle.Rows.Add("Title")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.TitleColor)
            .Tag = "Title"
        End With

        dtStyle.Rows.Add("Track Subcategory")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.TrackSubcategoryColor)
            .Tag = "TrackSubcategory"
        End With

        dtStyle.Rows.Add("Album/Subcategory")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.AlbumColor)
            .Tag = "Album"
        End With

        dtStyle.Rows.Add("Current Rotation")
        With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
            .Style.BackColor = Color.FromArgb(col.Labels.CurrentRotationColor)
            .Tag = "CurrentRotation"
        End With

        ' The last group has one row per track type, generated from the enum instead of being
        ' listed by hand.
        dtStyle.Rows.Add("Tracks")
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSlateGray
        dtStyle.Rows(dtStyle.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' i is used three ways: as the enum value passed to GetName, as the index into
        ' col.Tracks.TrackTypes, and as the index into Vars.TypesData. This requires enum values
        ' numbered 0, 1, 2… without gaps, and both lists holding at least that many entries in the
        ' same order; with five enum members, i runs 0 to 4 and reads entries 0 to 4 of each list.
        For i = 0 To [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1
            ' The row label comes from Lang.GetString, given the enum member's name, so it can
            ' differ from the Tag set below.
            dtStyle.Rows.Add(Lang.GetString("colorsdef_infotype", [Enum].GetName(GetType(Tracks.TrackTypes), i), ""))
            With dtStyle.Rows(dtStyle.Rows.Count - 1).Cells(1)
                .Style.BackColor = Color.FromArgb(col.Tracks.TrackTypes(i).TypeColor)
                ' The Tag is the type's name from Vars.TypesData, not the displayed label; the
                ' Case Else branch of the save handlers searches for this name to recover index i.
                .Tag = Vars.TypesData(i).TypeName
            End With
        Next
    End Sub

    ''' <summary>
    ''' Clearing every selection as it happens stops the grid from painting its selection highlight
    ''' over a swatch, so each cell keeps showing its actual back color.
    ''' </summary>
    Private Sub dtStyle_SelectionChanged(sender As Object, e As EventArgs) Handles dtStyle.SelectionChanged
        dtStyle.ClearSelection()
    End Sub

    Private Sub dtStyle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtStyle.CellDoubleClick

    End Sub

    ''' <summary>
    ''' Opens the color dialog for a swatch and, on OK, stores the choice only in the cell's style;
    ''' col is not touched until a save button copies the cells back.
    ''' </summary>
    Private Sub dtStyle_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtStyle.CellClick
        ' RowIndex is -1 for a click on a column header, and column 0 holds only labels, so both
        ' cases are ignored.
        If e.ColumnIndex = 1 AndAlso e.RowIndex >= 0 Then
            Try
                Dim cell = dtStyle.Rows(e.RowIndex).Cells(1)
                If cell.Tag Is Nothing = False Then
                    ' Seeding the dialog with the swatch's current color means pressing OK without
                    ' a change leaves the value as it was.
                    colorDialog1.Color = cell.Style.BackColor
                    ' FullOpen shows the custom color section at once, so any RGB value can be
                    ' picked, not only the basic palette.
                    colorDialog1.FullOpen = True
                    If colorDialog1.ShowDialog = DialogResult.OK Then
                        cell.Style.BackColor = colorDialog1.Color
                    End If
                End If
            Catch ex As Exception
                ' Any exception while reading the cell or showing the dialog is reported in a
                ' message box instead of propagating out of the event handler.
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies every swatch into col in the same way as butSave_Click, but instead of writing a file
    ''' it passes col to StyleNameForm. This handler neither writes Vars.CurentColorScheme nor
    ''' reloads the global scheme.
    ''' </summary>
    Private Sub butSaveAs_Click(sender As Object, e As EventArgs) Handles butSaveAs.Click
        Dim tag As String
        ' RowCount includes the header rows; the Tag test below filters them out.
        For i = 0 To dtStyle.RowCount - 1
            Dim cell As DataGridViewCell = dtStyle.Rows(i).Cells(1)
            If cell.Tag IsNot Nothing Then
                tag = cell.Tag.ToString
                ' Each Case matches a Tag written in LoadView; a Tag with no Case falls to Case
                ' Else and is looked up among the track type names.
                Select Case tag
                    Case "MainColor"
                        ' ToArgb packs alpha, red, green and blue into one signed Integer, the
                        ' same form LoadView read back with Color.FromArgb.
                        col.MainColor = cell.Style.BackColor.ToArgb
                    Case "ColorMainText"
                        col.ColorMainText = cell.Style.BackColor.ToArgb
                    Case "ColorBackLists"
                        col.Lists.ColorBackLists = cell.Style.BackColor.ToArgb
                    Case "colorBackListsAlternate"
                        col.Lists.ColorBackListsAlternate = cell.Style.BackColor.ToArgb
                    Case "colorBackListsSelected"
                        col.Lists.ColorBackListsSelected = cell.Style.BackColor.ToArgb
                    Case "colorListText"
                        col.Lists.ColorListText = cell.Style.BackColor.ToArgb
                    Case "colorListTextAlternate"
                        col.Lists.ColorListTextAlternate = cell.Style.BackColor.ToArgb
                    Case "colorListTextSelected"
                        col.Lists.ColorListTextSelected = cell.Style.BackColor.ToArgb
                    Case "ColorListHeaders"
                        col.Lists.ColorListHeaders = cell.Style.BackColor.ToArgb
                    Case "ColorListHeadersText"
                        col.Lists.ColorListHeadersText = cell.Style.BackColor.ToArgb
                    Case "ColorListBorder"
                        col.Lists.ColorListBorder = cell.Style.BackColor.ToArgb
                    Case "ColorPlayed"
                        col.Tracks.ColorPlayed = cell.Style.BackColor.ToArgb
                    Case "ColorDisabled"
                        col.Tracks.ColorDisabled = cell.Style.BackColor.ToArgb
                    Case "TrackMarkerColor"
                        col.Tracks.MarkerColor = cell.Style.BackColor.ToArgb
                    Case "WaveForm"
                        col.Tracks.waveForm = cell.Style.BackColor.ToArgb
                    Case "WaveBackground"
                        col.Tracks.waveBackground = cell.Style.BackColor.ToArgb
                    Case "TB_Color1"
                        col.TopBottomButtons.Color1 = cell.Style.BackColor.ToArgb
                    Case "TB_Color2"
                        col.TopBottomButtons.Color2 = cell.Style.BackColor.ToArgb
                    Case "TB_Color1Selec"
                        col.TopBottomButtons.Color1Selected = cell.Style.BackColor.ToArgb
                    Case "TB_TextColor"
                        col.TopBottomButtons.TextColor = cell.Style.BackColor.ToArgb
                    Case "TB_Color1Over"
                        col.TopBottomButtons.Color1Over = cell.Style.BackColor.ToArgb
                    Case "TB_Color2Over"
                        col.TopBottomButtons.Color2Over = cell.Style.BackColor.ToArgb
                    Case "TB_Color2Selec"
                        col.TopBottomButtons.Color2Selected = cell.Style.BackColor.ToArgb
                    Case "but_color1"
                        col.GeneralButtons.Color1 = cell.Style.BackColor.ToArgb
                    Case "but_color1over"
                        col.GeneralButtons.Color1Over = cell.Style.BackColor.ToArgb
                    Case "but_color1selec"
                        col.GeneralButtons.Color1Selected = cell.Style.BackColor.ToArgb
                    Case "but_color2"
                        col.GeneralButtons.Color2 = cell.Style.BackColor.ToArgb
                    Case "but_color2over"
                        col.GeneralButtons.Color2Over = cell.Style.BackColor.ToArgb
                    Case "but_color2selec"
                        col.GeneralButtons.Color2Selected = cell.Style.BackColor.ToArgb
                    Case "but_textcolor"
                        col.GeneralButtons.TextColor = cell.Style.BackColor.ToArgb
                    Case "Labels"
                        col.Labels.CounterLabels = cell.Style.BackColor.ToArgb
                    Case "Intro"
                        col.Labels.Intro_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Outro"
                        col.Labels.Outro_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Remaining"
                        col.Labels.Remaining_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Duration"
                        col.Labels.Duration_CounterColor = cell.Style.BackColor.ToArgb
                    Case "DateTime"
                        col.Labels.DateTimeColor = cell.Style.BackColor.ToArgb
                    Case "Sweeper"
                        col.Labels.SweeperColor = cell.Style.BackColor.ToArgb
                    Case "VoiceTrack"
                        col.Labels.VoiceTrackColor = cell.Style.BackColor.ToArgb
                    Case "Clock"
                        col.Labels.ClockColor = cell.Style.BackColor.ToArgb
                    Case "Artist"
                        col.Labels.ArtistColor = cell.Style.BackColor.ToArgb
                    Case "Title"
                        col.Labels.TitleColor = cell.Style.BackColor.ToArgb
                    Case "TrackSubcategory"
                        col.Labels.TrackSubcategoryColor = cell.Style.BackColor.ToArgb
                    Case "Album"
                        col.Labels.AlbumColor = cell.Style.BackColor.ToArgb
                    Case "CurrentRotation"
                        col.Labels.CurrentRotationColor = cell.Style.BackColor.ToArgb
                    ' Track type rows reach this branch because their Tags are type names. Select
                    ' Case takes the first matching Case, so a type name equal to one of the fixed
                    ' Tags above would set that fixed field instead of the type color.
                    Case Else
                        ' Finds the position in Vars.TypesData whose TypeName equals the Tag and
                        ' writes to the same position in col.Tracks.TrackTypes, mirroring the
                        ' index pairing in LoadView. Exit For stops at the first match, so with
                        ' duplicate names only the first position is updated; a Tag found nowhere
                        ' is ignored.
                        For t = 0 To Vars.TypesData.Count - 1
                            If cell.Tag.ToString = Vars.TypesData(t).TypeName Then
                                col.Tracks.TrackTypes(t).TypeColor = cell.Style.BackColor.ToArgb
                                Exit For
                            End If
                        Next
                End Select
            End If
        Next
        ' ShowDialog blocks until StyleNameForm closes, so this form stays inactive in the
        ' meantime.
        Dim frm As New StyleNameForm(col)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing drops any swatch changes that no save button has copied, since until then they exist
    ''' only in the grid cells.
    ''' </summary>
    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every swatch back into col, writes it to the current scheme file and refreshes the
    ''' live scheme.
    ''' </summary>
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        Dim tag As String
        For i = 0 To dtStyle.RowCount - 1
            Dim cell As DataGridViewCell = dtStyle.Rows(i).Cells(1)
            If cell.Tag IsNot Nothing Then
                tag = cell.Tag.ToString
                Select Case tag
                    Case "MainColor"
                        col.MainColor = cell.Style.BackColor.ToArgb
                    Case "ColorMainText"
                        col.ColorMainText = cell.Style.BackColor.ToArgb
                    Case "ColorBackLists"
                        col.Lists.ColorBackLists = cell.Style.BackColor.ToArgb
                    Case "colorBackListsAlternate"
                        col.Lists.ColorBackListsAlternate = cell.Style.BackColor.ToArgb
                    Case "colorBackListsSelected"
                        col.Lists.ColorBackListsSelected = cell.Style.BackColor.ToArgb
                    Case "colorListText"
                        col.Lists.ColorListText = cell.Style.BackColor.ToArgb
                    Case "colorListTextAlternate"
                        col.Lists.ColorListTextAlternate = cell.Style.BackColor.ToArgb
                    Case "colorListTextSelected"
                        col.Lists.ColorListTextSelected = cell.Style.BackColor.ToArgb
                    Case "ColorListHeaders"
                        col.Lists.ColorListHeaders = cell.Style.BackColor.ToArgb
                    Case "ColorListHeadersText"
                        col.Lists.ColorListHeadersText = cell.Style.BackColor.ToArgb
                    Case "ColorListBorder"
                        col.Lists.ColorListBorder = cell.Style.BackColor.ToArgb
                    Case "ColorPlayed"
                        col.Tracks.ColorPlayed = cell.Style.BackColor.ToArgb
                    Case "ColorDisabled"
                        col.Tracks.ColorDisabled = cell.Style.BackColor.ToArgb
                    Case "TrackMarkerColor"
                        col.Tracks.MarkerColor = cell.Style.BackColor.ToArgb
                    Case "WaveForm"
                        col.Tracks.waveForm = cell.Style.BackColor.ToArgb
                    Case "WaveBackground"
                        col.Tracks.waveBackground = cell.Style.BackColor.ToArgb
                    Case "TB_Color1"
                        col.TopBottomButtons.Color1 = cell.Style.BackColor.ToArgb
                    Case "TB_Color2"
                        col.TopBottomButtons.Color2 = cell.Style.BackColor.ToArgb
                    Case "TB_Color1Selec"
                        col.TopBottomButtons.Color1Selected = cell.Style.BackColor.ToArgb
                    Case "TB_TextColor"
                        col.TopBottomButtons.TextColor = cell.Style.BackColor.ToArgb
                    Case "TB_Color1Over"
                        col.TopBottomButtons.Color1Over = cell.Style.BackColor.ToArgb
                    Case "TB_Color2Over"
                        col.TopBottomButtons.Color2Over = cell.Style.BackColor.ToArgb
                    Case "TB_Color2Selec"
                        col.TopBottomButtons.Color2Selected = cell.Style.BackColor.ToArgb
                    Case "but_color1"
                        col.GeneralButtons.Color1 = cell.Style.BackColor.ToArgb
                    Case "but_color1over"
                        col.GeneralButtons.Color1Over = cell.Style.BackColor.ToArgb
                    Case "but_color1selec"
                        col.GeneralButtons.Color1Selected = cell.Style.BackColor.ToArgb
                    Case "but_color2"
                        col.GeneralButtons.Color2 = cell.Style.BackColor.ToArgb
                    Case "but_color2over"
                        col.GeneralButtons.Color2Over = cell.Style.BackColor.ToArgb
                    Case "but_color2selec"
                        col.GeneralButtons.Color2Selected = cell.Style.BackColor.ToArgb
                    Case "but_textcolor"
                        col.GeneralButtons.TextColor = cell.Style.BackColor.ToArgb
                    Case "Labels"
                        col.Labels.CounterLabels = cell.Style.BackColor.ToArgb
                    Case "Intro"
                        col.Labels.Intro_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Outro"
                        col.Labels.Outro_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Remaining"
                        col.Labels.Remaining_CounterColor = cell.Style.BackColor.ToArgb
                    Case "Duration"
                        col.Labels.Duration_CounterColor = cell.Style.BackColor.ToArgb
                    Case "DateTime"
                        col.Labels.DateTimeColor = cell.Style.BackColor.ToArgb
                    Case "Sweeper"
                        col.Labels.SweeperColor = cell.Style.BackColor.ToArgb
                    Case "VoiceTrack"
                        col.Labels.VoiceTrackColor = cell.Style.BackColor.ToArgb
                    Case "Clock"
                        col.Labels.ClockColor = cell.Style.BackColor.ToArgb
                    Case "Artist"
                        col.Labels.ArtistColor = cell.Style.BackColor.ToArgb
                    Case "Title"
                        col.Labels.TitleColor = cell.Style.BackColor.ToArgb
                    Case "TrackSubcategory"
                        col.Labels.TrackSubcategoryColor = cell.Style.BackColor.ToArgb
                    Case "Album"
                        col.Labels.AlbumColor = cell.Style.BackColor.ToArgb
                    Case "CurrentRotation"
                        col.Labels.CurrentRotationColor = cell.Style.BackColor.ToArgb
                    ' Same track type lookup as in butSaveAs_Click: the Tag is matched against the
                    ' Vars.TypesData names to find the TrackTypes index.
                    Case Else
                        For t = 0 To Vars.TypesData.Count - 1
                            If cell.Tag.ToString = Vars.TypesData(t).TypeName Then
                                col.Tracks.TrackTypes(t).TypeColor = cell.Style.BackColor.ToArgb
                                Exit For
                            End If
                        Next
                End Select
            End If
        Next
        ' Writes to Vars.CurentColorScheme, not to the path given to the constructor, so the file
        ' written is the current scheme even when the window title shows another path. A False
        ' result skips the reload and shows no message; col keeps the copied colors either way.
        If col.SaveScheme(Vars.CurentColorScheme) = False Then
        Else
            ' The global scheme is reloaded from the file just written rather than taken from col,
            ' so the running program uses exactly what was saved.
            Vars.ColorScheme.LoadScheme(Vars.CurentColorScheme)
            ' The MainForm.ReloadButtons flag is set only after a successful save and reload; this
            ' form repaints nothing in the main window itself.
            MainForm.ReloadButtons = True
        End If
    End Sub
End Class
