''' <summary>
''' Provides a rich text note editor around the RichTextBox doc, with a toolstrip for file,
''' clipboard, undo, font, style, colour and alignment commands. Load fills the font list, applies
''' Arial 12 as the default, and translates captions through garraVan.Lang; only then does it set
''' IsLoaded, so the combo handlers start changing text after that point. Toolstrip handlers change
''' the selection. Doc_SelectionChanged copies the selection's font, colour and style back into the
''' toolstrip, and IsSyncing stops that copy from being written back to the text. The file handlers
''' share the NewFile flag and the host setting LatestPath, and every save writes RTF.
''' </summary>
Public Class UCNotes
    ''' <summary>
    ''' Stays False until UCNotes_Load has finished, so the combo index changes made during loading
    ''' do not replace the Arial 12 default with the combo values.
    ''' </summary>
    Dim IsLoaded As Boolean = False
    ''' <summary>
    ''' Set while Doc_SelectionChanged moves the font combos to the selection, so that their
    ''' handlers do not write the combo values back over the selected text.
    ''' </summary>
    Dim IsSyncing As Boolean = False
    ''' <summary>
    ''' True when the document has not come from Open. While it is True, Save always shows a dialog
    ''' instead of writing to LatestPath.
    ''' </summary>
    Dim NewFile As Boolean = False
    ''' <summary>
    ''' Counts consecutive Enter key presses in doc. Doc_KeyPress resets it to zero on any other
    ''' key.
    ''' </summary>
    Dim doubleEnter As Integer = 0
#Region "FORM"
    Private Sub UCNotes_Load(sender As Object, e As EventArgs) Handles Me.Load

        NewFile = True
        doc.SelectionColor = Color.Black
        doc.SelectionFont = New Font("Arial", 12, FontStyle.Regular)
        doc.ForeColor = Color.Black
        ' This raises SelectedIndexChanged, but that handler returns at once because IsLoaded is
        ' still False.
        tsFontSize.SelectedIndex = 4
        Dim installedFonts As New Drawing.Text.InstalledFontCollection
        For Each TrueTypeFont As FontFamily In installedFonts.Families
            tsFontName.Items.Add(TrueTypeFont.Name)
        Next
        tsFontName.SelectedIndex = 0

        LoadLanguage()

        ' From here on, picking a font name or size in the combos applies it to the selection.
        IsLoaded = True

    End Sub

    Public Sub LoadLanguage()

        ' Form itself
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", "")

        ' Form controls (not ToolStripMenuItem's, they're below)
        Dim ctrl As Control
        ' GetNextControl with forward = True walks the controls in tab order, including nested
        ' children, and returns Nothing after the last one.
        ctrl = GetNextControl(Me, True)
        Do Until ctrl Is Nothing
            If TypeOf ctrl Is Button Or TypeOf ctrl Is Label Or TypeOf ctrl Is CheckBox Or TypeOf ctrl Is GroupBox Then
                ' A lookup that returns an empty string leaves the designer caption in place.
                If garraVan.Lang.GetString(Var.PluginFileName, ctrl.Name, "").Length > 0 Then
                    ctrl.Text = garraVan.Lang.GetString(Var.PluginFileName, ctrl.Name, "")
                End If

            End If
            ctrl = GetNextControl(ctrl, True)
        Loop


        ' Toolstrip items are not Controls, so the walk above skips them. Each one is looked up by
        ' name here, with its current tooltip text as the fallback.
        tlStripNew.Text = garraVan.Lang.GetString(Var.PluginFileName, "tlStripNew", tlStripNew.ToolTipText)
        tsOpen.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsOpen", tsOpen.ToolTipText)
        tsSave.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsSave", tsSave.ToolTipText)
        butSaveAs.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "butSaveAs", butSaveAs.ToolTipText)
        tsUndo.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsUndo", tsUndo.ToolTipText)
        tsRedo.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsRedo", tsRedo.ToolTipText)
        tsCopy.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsCopy", tsCopy.ToolTipText)
        tsCut.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsCut", tsCut.ToolTipText)
        tsPaste.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsPaste", tsPaste.ToolTipText)
        tsBold.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsBold", tsBold.ToolTipText)
        tsItalic.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsItalic", tsItalic.ToolTipText)
        tsUnderline.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsUnderline", tsUnderline.ToolTipText)
        tsLeft.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsLeft", tsLeft.ToolTipText)
        tsCenter.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsCenter", tsCenter.ToolTipText)
        tsRight.ToolTipText = garraVan.Lang.GetString(Var.PluginFileName, "tsRight", tsRight.ToolTipText)
    End Sub
#End Region

#Region "TOOLSTRIP BUTTONS"

    Private Sub TlStripNew_Click(sender As Object, e As EventArgs) Handles tlStripNew.Click

        doc.Clear()
        doc.SelectionColor = Color.Black
        NewFile = True
        tsFontSize.SelectedIndex = 4
        tsFontName.SelectedIndex = 0
        ' The combo resets above fire their handlers, which apply the combo font to the now empty
        ' document. Setting Arial 12 after them makes that font the one in effect.
        doc.SelectionFont = New Font("Arial", 12, FontStyle.Regular)
        tsUndo.Enabled = False
        tsRedo.Enabled = False

    End Sub

    Private Sub TsOpen_Click(sender As Object, e As EventArgs) Handles tsOpen.Click

        With OpenFileDialog1
            .Filter = "RTF File (*.rtf) |*.rtf|TXT File (*.txt)|*.txt"
            ' LatestPath holds a full file path. The dialog is pointed at its folder and name only
            ' when that folder still exists.
            If IO.Directory.Exists(IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))) Then
                .InitialDirectory = IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))
                .FileName = IO.Path.GetFileName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))
            End If
        End With

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            doc.Clear()
            doc.SelectionColor = Color.Black
            ' Marking the document as opened lets a later Save write straight back to this path,
            ' as RTF whatever the file's extension.
            NewFile = False
            tsFontSize.SelectedIndex = 4
            tsFontName.SelectedIndex = 0
            doc.SelectionFont = New Font("Arial", 12, FontStyle.Regular)
            tsUndo.Enabled = False
            tsRedo.Enabled = False
            ' LatestPath holds the full file path of the last opened or saved-as file, not a folder.
            Var.MyHost.SaveSetting(Var.PluginFileName, "LatestPath", OpenFileDialog1.FileName)
            ' The extension is compared in lower case, so a file ending in ".RTF" loads as rich
            ' text too.
            If IO.Path.GetExtension(OpenFileDialog1.FileName).ToLowerInvariant = ".rtf" Then
                doc.LoadFile(OpenFileDialog1.FileName, RichTextBoxStreamType.RichText)
            Else
                ' Non-RTF files are loaded as plain text with no formatting.
                doc.Text = IO.File.ReadAllText(OpenFileDialog1.FileName)
            End If
        End If

    End Sub

    Private Sub TsSave_Click(sender As Object, e As EventArgs) Handles tsSave.Click

        If Not NewFile Then
            ' Saves over the last opened or saved-as file without a dialog, but only if that
            ' file still exists.
            If IO.File.Exists(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\")) Then
                ' The save always uses RichText format. The confirmation message appears only on
                ' this direct overwrite.
                doc.SaveFile(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"), RichTextBoxStreamType.RichText)
                MsgBox("File saved!", MsgBoxStyle.Information, "Saved")
            Else
                With SaveFileDialog1
                    .Filter = "RTF File (*.rtf) |*.rtf"
                    If IO.Directory.Exists(IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))) Then
                        .InitialDirectory = IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))
                    End If
                End With

                ' A file saved here is not recorded in LatestPath, and NewFile is unchanged.
                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    doc.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                End If
            End If
        Else
            With SaveFileDialog1
                .Filter = "RTF File (*.rtf) |*.rtf"
                If IO.Directory.Exists(IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))) Then
                    .InitialDirectory = IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))
                End If
            End With

            ' For a new document the chosen path is neither stored nor used to clear NewFile, so
            ' the next Save shows the dialog again.
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                doc.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
            End If
        End If

    End Sub

    Private Sub ButSaveAs_Click(sender As Object, e As EventArgs) Handles butSaveAs.Click

        With SaveFileDialog1
            .Filter = "RTF File (*.rtf) |*.rtf"
            If IO.Directory.Exists(IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))) Then
                .InitialDirectory = IO.Path.GetDirectoryName(Var.MyHost.GetSetting(Var.PluginFileName, "LatestPath", "C:\"))
            End If
        End With

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            doc.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
            ' Save As records the path so that Open and Save start from it. NewFile is not
            ' changed, so for a new document Save still asks for a name.
            Var.MyHost.SaveSetting(Var.PluginFileName, "LatestPath", SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Toggles one style bit ("bold", "italic" or "underline") on the selection and keeps the other
    ''' two. For example, with a bold and underlined selection, "italic" gives Italic, then Or Bold,
    ''' then Or Underline, so all three styles are set. Any other string leaves style at zero, which
    ''' is Regular.
    ''' </summary>
    Private Sub SetFormatting(fType As String)

        Dim currentFont As Font
        Dim style As FontStyle

        If Not doc.SelectionFont Is Nothing Then
            currentFont = doc.SelectionFont
        Else
            ' SelectionFont is Nothing when the selection mixes fonts. In that case the combo font
            ' name and size stand in, with no style bits set.
            currentFont = New Font(tsFontName.SelectedItem.ToString, CSng(tsFontSize.SelectedItem.ToString), FontStyle.Regular)
        End If

        Select Case fType
            Case "bold"

                If currentFont.Bold Then
                    style = FontStyle.Regular
                Else
                    style = FontStyle.Bold
                End If

                If currentFont.Italic Then
                    style = style Or FontStyle.Italic
                End If

                If currentFont.Underline Then
                    style = style Or FontStyle.Underline
                End If

            Case "italic"

                If currentFont.Italic Then
                    style = FontStyle.Regular
                Else
                    style = FontStyle.Italic
                End If

                If currentFont.Bold Then
                    style = style Or FontStyle.Bold
                End If

                If currentFont.Underline Then
                    style = style Or FontStyle.Underline
                End If

            Case "underline"

                If currentFont.Underline Then
                    style = FontStyle.Regular
                Else
                    style = FontStyle.Underline
                End If

                If currentFont.Bold Then
                    style = style Or FontStyle.Bold
                End If

                If currentFont.Italic Then
                    style = style Or FontStyle.Italic
                End If

        End Select

        ' The family comes from the current font, but the size always comes from the size combo.
        ' Toggling a style therefore also applies the combo size to the selection.
        doc.SelectionFont = New Font(currentFont.FontFamily, CSng(tsFontSize.SelectedItem.ToString), style)

    End Sub

    Private Sub TsBold_Click(sender As Object, e As EventArgs) Handles tsBold.Click
        SetFormatting("bold")
    End Sub

    Private Sub TsItalic_Click(sender As Object, e As EventArgs) Handles tsItalic.Click
        SetFormatting("italic")
    End Sub

    Private Sub TsUnderline_Click(sender As Object, e As EventArgs) Handles tsUnderline.Click
        SetFormatting("underline")
    End Sub

    Private Sub TsCopy_Click(sender As Object, e As EventArgs) Handles tsCopy.Click
        doc.Copy()
    End Sub

    Private Sub TsCut_Click(sender As Object, e As EventArgs) Handles tsCut.Click
        doc.Cut()
    End Sub

    Private Sub TsPaste_Click(sender As Object, e As EventArgs) Handles tsPaste.Click
        doc.Paste()
    End Sub

    Private Sub TsUndo_Click(sender As Object, e As EventArgs) Handles tsUndo.Click
        ' Doc_TextChanged is the only place that turns these buttons back on after New or Open
        ' disables them.
        If doc.CanUndo Then
            doc.Undo()
        End If
    End Sub

    Private Sub TsRedo_Click(sender As Object, e As EventArgs) Handles tsRedo.Click
        If doc.CanRedo Then
            doc.Redo()
        End If
    End Sub

    Private Sub Doc_TextChanged(sender As Object, e As EventArgs) Handles doc.TextChanged
        ' Refreshed after every text change, so each button reflects whether doc can currently
        ' undo or redo.
        tsUndo.Enabled = doc.CanUndo
        tsRedo.Enabled = doc.CanRedo
    End Sub

    Private Sub TsFontColor_Click(sender As Object, e As EventArgs) Handles tsFontColor.Click

        Dim colorDialogBox As New ColorDialog With {
            .Color = doc.SelectionColor
        }

        ' The new colour is applied only when the dialog is confirmed and the colour differs from
        ' the current one. The button background then mirrors it.
        If colorDialogBox.ShowDialog = DialogResult.OK And Not colorDialogBox.Color.Equals(doc.SelectionColor) Then
            doc.SelectionColor = colorDialogBox.Color
            tsFontColor.BackColor = colorDialogBox.Color
        End If

    End Sub

    Private Sub TsFontName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsFontName.SelectedIndexChanged

        ' Skips changes made during loading and those made by Doc_SelectionChanged while it
        ' mirrors the selection font.
        If Not IsLoaded Or IsSyncing Then
            Exit Sub
        End If

        If Not doc.SelectionFont Is Nothing Then
            ' CInt rounds the combo text to whole points. The selection keeps its current style.
            doc.SelectionFont = New Font(tsFontName.SelectedItem.ToString, CInt(tsFontSize.SelectedItem.ToString), doc.SelectionFont.Style)
        Else
            ' A selection with mixed fonts gets the combo font with all styles cleared.
            doc.SelectionFont = New Font(tsFontName.SelectedItem.ToString, CInt(tsFontSize.SelectedItem.ToString), FontStyle.Regular)
        End If

    End Sub

    Private Sub TsFontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsFontSize.SelectedIndexChanged

        If Not IsLoaded Or IsSyncing Then
            Exit Sub
        End If

        If Not doc.SelectionFont Is Nothing Then
            doc.SelectionFont = New Font(tsFontName.SelectedItem.ToString, CInt(tsFontSize.SelectedItem.ToString), doc.SelectionFont.Style)
        Else
            doc.SelectionFont = New Font(tsFontName.SelectedItem.ToString, CInt(tsFontSize.SelectedItem.ToString), FontStyle.Regular)
        End If

    End Sub

    Private Sub TsLeft_Click(sender As Object, e As EventArgs) Handles tsLeft.Click
        doc.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub TsCenter_Click(sender As Object, e As EventArgs) Handles tsCenter.Click
        doc.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub TsRight_Click(sender As Object, e As EventArgs) Handles tsRight.Click
        doc.SelectionAlignment = HorizontalAlignment.Right
    End Sub

#End Region

    Private Sub Doc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles doc.KeyPress

        ' Enter arrives as a carriage return in KeyPress.
        If e.KeyChar = ControlChars.Cr Then
            doubleEnter += 1
        Else
            doubleEnter = 0
        End If
        ' On the second and each following consecutive Enter, the insertion point returns to left
        ' alignment and plain style. For example, Enter, Enter resets the formatting, but Enter,
        ' "a", Enter does not, because the "a" sets the count back to zero.
        If doubleEnter >= 2 Then
            doc.SelectionAlignment = HorizontalAlignment.Left
            If Not doc.SelectionFont Is Nothing Then
                ' The family and size are kept. Only the style is cleared.
                doc.SelectionFont = New Font(doc.SelectionFont.FontFamily, doc.SelectionFont.Size, FontStyle.Regular)
            Else
                doc.SelectionFont = New Font(tsFontName.SelectedItem.ToString, CSng(tsFontSize.SelectedItem.ToString), FontStyle.Regular)
            End If
        End If

    End Sub

    Private Sub Doc_SelectionChanged(sender As Object, e As EventArgs) Handles doc.SelectionChanged

        Try
            ' The colour button shows the colour at the caret or selection. Any error while
            ' reading it is ignored.
            tsFontColor.BackColor = doc.SelectionColor
        Catch ex As Exception

        End Try


        ' Each lookup below sits in its own Try, so an exception cannot skip the line that clears
        ' IsSyncing.
        IsSyncing = True
        Try
            If Not doc.SelectionFont Is Nothing Then
                For i As Integer = 0 To tsFontName.Items.Count - 1
                    If tsFontName.Items(i).ToString = doc.SelectionFont.Name Then
                        ' Setting SelectedItem raises SelectedIndexChanged, which IsSyncing
                        ' keeps from writing both combo values back over the selection.
                        tsFontName.SelectedItem = doc.SelectionFont.Name
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

        Try
            If Not doc.SelectionFont Is Nothing Then
                For i As Integer = 0 To tsFontSize.Items.Count - 1
                    ' The item text is parsed with CSng and compared with the selection size. For
                    ' an exact match such as 12, the combo is set to "12". Item text that cannot
                    ' be parsed throws, which ends the loop.
                    If CSng(tsFontSize.Items(i).ToString) = doc.SelectionFont.Size Then
                        tsFontSize.SelectedItem = doc.SelectionFont.Size.ToString
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        ' Cleared before the style buttons are updated, because those updates do not touch the
        ' combos.
        IsSyncing = False

        Try
            ' For a selection with mixed fonts, the bold, italic and underline buttons keep their
            ' previous checked state.
            If Not doc.SelectionFont Is Nothing Then
                tsBold.Checked = doc.SelectionFont.Bold
                tsItalic.Checked = doc.SelectionFont.Italic
                tsUnderline.Checked = doc.SelectionFont.Underline
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
