' Provides a dialog for editing, running and storing a SQL query that belongs to one row of an
' ItemCatalog. The constructor sets up the Scintilla editor with SQL highlighting and fold
' margins. Load fills the editor from the row's RotationData and keeps a snapshot of that text.
' Toolbar buttons open and save .sql files, list lookup tables, insert variable names or run the
' query through MysqlClass into the results grid. OK and Cancel write a new CatalogItem that holds
' the edited text back into the shared catalog at the same row.
Imports ScintillaNET
Imports garraVan

Partial Public Class QueryForm
    ''' <summary>
    ''' Catalog shared with the caller; OK and Cancel write the edited query into it, so the caller
    ''' sees the change after the dialog closes.
    ''' </summary>
    Private userinputs As ItemCatalog
    ''' <summary>
    ''' Row index in userinputs being edited; -1 means no row was given, and Load then leaves the
    ''' editor empty.
    ''' </summary>
    Private clickedrow As Integer = -1
    ''' <summary>
    ''' Editor text as it was after Load; Cancel compares against it to decide whether to ask before
    ''' discarding.
    ''' </summary>
    Private ArchiveQuery As String = ""
    ''' <summary>
    ''' Section name passed to every Lang.GetString lookup in this form.
    ''' </summary>
    Private header As String = "QueryForm"


    Sub New(ByVal input As ItemCatalog, ByVal item As Integer)

        userinputs = input

        Me.clickedrow = item

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.TopMost = Vars.AlwaysOnTop

        txQuery.ResetText()

        ' Margin 0 shows line numbers; 35 pixels leaves room for several digits.
        txQuery.Margins(0).Width = 35
        txQuery.Lexer = Lexer.Sql

        txQuery.Styles(Style.[Default]).ForeColor = Color.Black
        ' StyleClearAll copies the default style to every style, so it must run after the default
        ' colour is set and before the SQL styles below, or they would be overwritten.
        txQuery.StyleClearAll()

        txQuery.Styles(Style.Sql.Word).ForeColor = Color.Blue
        txQuery.Styles(Style.Sql.Word2).ForeColor = Color.Blue
        txQuery.Styles(Style.Sql.Word).Bold = True
        txQuery.Styles(Style.Sql.Identifier).ForeColor = Color.Black
        txQuery.Styles(Style.Sql.Character).ForeColor = Color.Orange
        txQuery.Styles(Style.Sql.Number).ForeColor = Color.Orange
        txQuery.Styles(Style.Sql.[String]).ForeColor = Color.DarkGray
        txQuery.Styles(Style.Sql.[Operator]).ForeColor = Color.DarkBlue
        txQuery.Styles(Style.Sql.Comment).ForeColor = Color.DarkGreen
        txQuery.Styles(Style.Sql.CommentLine).ForeColor = Color.DarkGreen
        ' These three table names go into keyword set 0, which the SQL lexer draws with the blue
        ' bold Word style.
        Dim brewers As String = "dornelio_playlist dornelio_rotations dornelio_tracks"
        txQuery.SetKeywords(0, brewers)

        With txQuery
            .SetProperty("html.tags.case.sensitive", "1")
            .SetProperty("fold", "1")
            .SetProperty("fold.html", "1")

            ' Margin 2 becomes the fold margin; MaskFolders limits it to the folder markers, and
            ' Sensitive lets clicks reach it so AutomaticFold.Click can toggle folds.
            .Margins(2).Type = MarginType.Symbol
            .Margins(2).Mask = Marker.MaskFolders
            .Margins(2).Sensitive = True
            .Margins(2).Width = 20
        End With

        ' Markers 25 to 31 are Scintilla's folder markers, the ones selected by MaskFolders, so
        ' they get common colours before the symbols are picked.
        For i As Integer = 25 To 31
            txQuery.Markers(i).SetForeColor(SystemColors.ControlLightLight)
            txQuery.Markers(i).SetBackColor(SystemColors.ControlDark)
        Next

        With txQuery
            .Markers(30).Symbol = MarkerSymbol.BoxPlus
            .Markers(30).SetBackColor(SystemColors.ControlText)
            .Markers(31).Symbol = MarkerSymbol.BoxMinus
            .Markers(25).Symbol = MarkerSymbol.BoxPlusConnected
            .Markers(25).SetBackColor(SystemColors.ControlText)
            .Markers(27).Symbol = MarkerSymbol.TCorner
            .Markers(26).Symbol = MarkerSymbol.BoxMinusConnected
            .Markers(29).Symbol = MarkerSymbol.VLine
            .Markers(28).Symbol = MarkerSymbol.LCorner
            .AutomaticFold = AutomaticFold.Show Or AutomaticFold.Click Or AutomaticFold.Change
            .ViewWhitespace = WhitespaceMode.Invisible
        End With

    End Sub

    Private Sub QueryForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Both checks are needed because the form can be built without a catalog or without a row.
        If clickedrow > -1 AndAlso userinputs IsNot Nothing Then
            txQuery.Text = userinputs.RotationList(clickedrow).RotationData
        End If

        ' The snapshot is taken after the row text is loaded, so Cancel closes without asking when
        ' nothing has been typed.
        ArchiveQuery = txQuery.Text

        TranslateControls()

    End Sub

    Private Sub TranslateControls()

        Dim ctl As Control = Me.GetNextControl(Me, True)

        Try

            Do While ctl IsNot Nothing
                ' Only these control kinds have their Text localised; GetNextControl with True
                ' walks the controls in tab order.
                If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is GroupBox Or TypeOf ctl Is RadioButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    ' An empty lookup result keeps the designer text rather than blanking the
                    ' control.
                    If Lang.GetString(header, ctl.Name, "").Length > 0 Then
                        ctl.Text = Lang.GetString(header, ctl.Name, "")
                    End If
                End If
                ctl = Me.GetNextControl(ctl, True)
            Loop

            For Each item As Object In ToolStrip1.Items
                If TypeOf item Is ToolStripButton Then
                    Dim btn As ToolStripButton = CType(item, ToolStripButton)
                    ' Unlike the loop above, the text is assigned even when the lookup returns an
                    ' empty string.
                    btn.Text = Lang.GetString(header, btn.Name, "")
                End If
            Next

            butOK.Text = Lang.GetString(header, "butOK", "")
            butCancel.Text = Lang.GetString(header, "butCancel", "")

        Catch ex As Exception

            Utils.LogMe(ex.Message, True)

        Finally

            ctl = Nothing

        End Try

        ' Set outside the Try, so the caption is still localised when the control loop throws.
        Me.Text = Lang.GetString(header, "Name", "")

    End Sub

    Private Sub lsVariables_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lsVariables.MouseDoubleClick

        If lsVariables.SelectedIndex >= 0 Then

            Dim str As String = lsVariables.SelectedItem.ToString()

            ' The three time variables are kept exclusive: if the query already holds any of them,
            ' each one is renamed to the clicked name and nothing is inserted. Example: with text
            ' "CurrentPosition > 5", double-clicking CurrentDuration skips the first two checks,
            ' and the third replace gives "CurrentDuration > 5".
            Select Case str
                Case "CurrentTrack"
                    txQuery.Text = txQuery.Text.Insert(txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
                    Return

                Case "CurrentDuration", "CurrentRemaining", "CurrentPosition"
                    If txQuery.Text.Contains("CurrentDuration") Or txQuery.Text.Contains("CurrentRemaining") Or txQuery.Text.Contains("CurrentPosition") Then

                        If txQuery.Text.Contains("CurrentDuration") Then
                            txQuery.Text = txQuery.Text.Replace("CurrentDuration", lsVariables.SelectedItem.ToString())
                        End If

                        If txQuery.Text.Contains("CurrentRemaining") Then
                            txQuery.Text = txQuery.Text.Replace("CurrentRemaining", lsVariables.SelectedItem.ToString())
                        End If

                        If txQuery.Text.Contains("CurrentPosition") Then
                            txQuery.Text = txQuery.Text.Replace("CurrentPosition", lsVariables.SelectedItem.ToString())
                            Return
                        End If

                    Else
                        ' No time variable is present yet, so the selection start is moved to the
                        ' end of the text before the name is inserted.
                        txQuery.SelectionStart = txQuery.TextLength
                        txQuery.Text = txQuery.Text.Insert(txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
                    End If

                Case Else
                    ' Every other variable is inserted at the caret, with no check for duplicates.
                    txQuery.Text = txQuery.Text.Insert(txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
            End Select

        End If

    End Sub

    Private Sub butListCategories_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butListCategories.Click

        Dim sql As MysqlClass = New MysqlClass()
        Dim dt As DataSet = New DataSet

        ' The table is bound only when MysqlQuery returns more than zero; otherwise the grid keeps
        ' whatever it showed before.
        If sql.MysqlQuery("dornelio_categories", dt) > 0 Then
            dtResults.DataSource = dt.Tables(0)

        End If

        dt.Dispose()
    End Sub

    Private Sub butListSubcategories_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butListSubcategories.Click

        Dim sql As MysqlClass = New MysqlClass()
        Dim dt As DataSet = New DataSet

        If sql.MysqlQuery("dornelio_subcategories", dt) > 0 Then
            dtResults.DataSource = dt.Tables(0)

        End If

        dt.Dispose()
    End Sub

    Private Sub butListGenres_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butListGenres.Click

        Dim sql As MysqlClass = New MysqlClass()
        Dim dt As DataSet = New DataSet

        If sql.MysqlQuery("dornelio_genres", dt) > 0 Then
            dtResults.DataSource = dt.Tables(0)

        End If

        dt.Dispose()
    End Sub

    Private Sub butOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOpen.Click

        OpenFileDialog1.Filter = "SQL File (*.sql)|*.sql"

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            Try

                ' Read errors are swallowed, so a failed open leaves the editor unchanged.
                txQuery.Text = System.IO.File.ReadAllText(OpenFileDialog1.FileName)

            Catch ex As Exception

            End Try


        End If

    End Sub

    Private Sub butSaveSQL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butSaveSQL.Click

        SaveFileDialog1.Filter = "SQL File (*.sql)|*.sql"

        ' Exit While makes this run at most once; cancelling the dialog writes nothing, and write
        ' errors are reported to the user.
        While SaveFileDialog1.ShowDialog = DialogResult.OK

            Dim outStream As System.IO.StreamWriter = Nothing

            Try
                ' The StreamWriter overwrites any existing file; Close and then Dispose in Finally
                ' release the handle on both paths.
                outStream = New System.IO.StreamWriter(SaveFileDialog1.FileName)
                outStream.Write(txQuery.Text)
                outStream.Close()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Lang.GetString(header, "Exclamation", ""))

            Finally

                If outStream IsNot Nothing Then outStream.Dispose()

            End Try

            Exit While

        End While

    End Sub

    Private Sub butNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNew.Click

        ' A confirmation is asked for only when there is text to lose.
        If txQuery.Text.Length > 0 Then

            If MsgBox(Lang.GetString(header, "resetconfirm", ""), MsgBoxStyle.YesNo, Lang.GetString(header, "ConfirmationReset", "")) = MsgBoxResult.Yes Then
                txQuery.Clear()
            End If

        Else

            txQuery.Clear()

        End If


    End Sub

    Private Sub butRunQuery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butRunQuery.Click

        If txQuery.Text.Length > 0 Then

            ' Playlist variables are substituted first. Then any leftover time variable names are
            ' removed depending on which table name appears, for example "CurrentDuration" for
            ' dornelio_playlist, so they never reach MySQL as plain words.
            Dim q As String = Playlist.QueryReplaceVariablesPlaylist(txQuery.Text)

            If q.Contains("dornelio_playlist") Then
                q = q.Replace("CurrentDuration", "")
            End If
            If q.Contains("dornelio_category") Then
                q = q.Replace("CurrentRemaining", "")
            End If
            If q.Contains("dornelio_rotations") Then
                q = q.Replace("CurrentPosition", "")
            End If

            ' The final query is shown in the log box before it runs, so what was sent can be seen
            ' even when it fails.
            txLog.Text = q
            Dim sql As MysqlClass = New MysqlClass()
            Dim dt As DataSet = New DataSet

            ' A result greater than zero is treated as success and the first table is bound; any
            ' other result shows the localised error box.
            If sql.MysqlQuery(q, dt) > 0 Then


                dtResults.DataSource = dt.Tables(0)

                ' Column widths are fitted to all cells after binding, because the columns only
                ' exist once DataSource is set.
                For Each column As DataGridViewColumn In dtResults.Columns
                    column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Next

            Else
                MsgBox(Lang.GetString(header, "ErrorExecutingQuery", ""), MsgBoxStyle.Exclamation, Lang.GetString(header, "Exclamation", ""))
            End If

            q = Nothing

            dt.Dispose()
        End If

    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click

        Dim obj As ItemCatalog.CatalogItem

        If txQuery.Text.Length > 0 Then

            If userinputs IsNot Nothing Then

                ' The new item carries only the query text; every other field is filled with a
                ' fixed value. It replaces the whole entry at clickedrow rather than editing it.
                obj = New ItemCatalog.CatalogItem(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, txQuery.Text, 0, 0, 0, 0)
                userinputs(clickedrow) = obj

            End If

        End If

        ' The form closes whether or not anything was stored, including when the editor is empty.
        Me.Close()

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click

        ' Unchanged text closes at once without a prompt.
        If ArchiveQuery = txQuery.Text Then
            Me.Close()
        Else

            ' Yes stores the edited text in the catalog; No closes and drops the edits. The form
            ' closes either way.
            If MsgBox(Lang.GetString(header, "reset", ""), MsgBoxStyle.YesNo, Lang.GetString(header, "ResetQuery", "")) = MsgBoxResult.Yes Then

                ' Unlike OK, this path also requires a valid row index before writing.
                If txQuery.Text.Length > 0 AndAlso userinputs IsNot Nothing AndAlso clickedrow > -1 Then

                    ' Build new obj
                    Dim obj As ItemCatalog.CatalogItem

                    obj = New ItemCatalog.CatalogItem(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, txQuery.Text, 0, 0, 0, 0)
                    userinputs(clickedrow) = obj

                End If

            End If

            Me.Close()

        End If


    End Sub


End Class
