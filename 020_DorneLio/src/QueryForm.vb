Imports garraVan
Imports ScintillaNET

''' <summary>
''' Editor dialog bound to one row of a RotationEditor. The row's query is loaded on Load and
''' written back as a new RotationRow on OK, or on Cancel when the user confirms saving changed
''' text.
''' </summary>
Public Class QueryForm

    ''' <summary>
    ''' Rotation editor whose row ir is read when the form loads and replaced through ito(ir) when
    ''' the query is kept.
    ''' </summary>
    Dim ito As RotationEditor
    ''' <summary>
    ''' Row index; -1 makes the Load handler skip reading any stored query.
    ''' </summary>
    Dim ir As Integer = -1
    ''' <summary>
    ''' Snapshot of the query text taken at load; butCancel_Click compares against it to decide
    ''' whether to ask about unsaved changes.
    ''' </summary>
    Dim strQueryData As String = ""
    ''' <summary>
    ''' Read once when the form is created; every caption, message and dialog filter below is looked
    ''' up in this file.
    ''' </summary>
    Dim langFile As String = Vars.LoadLanguage

    Sub New(ByVal ito As RotationEditor, ByVal i As Integer)

        ' ito and ir are copied before anything else because the folding loop further down reuses
        ' the parameter name i as its counter, which overwrites the passed index.
        Me.ito = ito
        Me.ir = i

        Me.InitializeComponent()

        Me.TopMost = Vars.AlwaysOnTop

        ' Clears the placeholder text the designer assigns to txQuery, so an unloaded form starts
        ' empty.
        Me.txQuery.ResetText()

        Me.txQuery.Margins(0).Width = 35
        Me.txQuery.Lexer = Lexer.Sql
        ' StyleClearAll copies the style at index 32 onto every style, so that colour must be set
        ' before the clear and the per-style colours must come after it, or they would be wiped.
        Me.txQuery.Styles(32).ForeColor = Color.Black
        Me.txQuery.StyleClearAll()
        Me.txQuery.Styles(5).ForeColor = Color.Blue
        Me.txQuery.Styles(16).ForeColor = Color.Blue
        Me.txQuery.Styles(5).Bold = True
        Me.txQuery.Styles(11).ForeColor = Color.Black
        Me.txQuery.Styles(7).ForeColor = Color.Orange
        Me.txQuery.Styles(4).ForeColor = Color.Orange
        Me.txQuery.Styles(6).ForeColor = Color.DarkGray
        Me.txQuery.Styles(10).ForeColor = Color.DarkBlue
        Me.txQuery.Styles(1).ForeColor = Color.DarkGreen
        Me.txQuery.Styles(2).ForeColor = Color.DarkGreen

        Dim keywords As String = "SELECT GROUP FROM JOIN ON AND END INTO CASE WHEN THEN ORDER BY ELSE BEGIN WITH CONVERT DECLARE INNER OUTER LEFT RIGHT SET USE UNION DROP EXEC BETWEEN LIKE CREATE DELETE INSERT UPDATE ALTER HAVING FOR READ TRANSACTION FULL MERGE AS IN TOP TABLE FROM INTERSECT ASC EXCEPT UPPER WHERE DESC AND OR NOT IS NULL"
        ' The whole space-separated list goes into keyword set 0 of the SQL lexer; repeated words
        ' such as FROM and AND do no harm.
        Me.txQuery.SetKeywords(0, keywords)

        ' These lexer properties make Scintilla compute the fold levels that margin 2 displays;
        ' without them no fold markers would appear.
        Me.txQuery.SetProperty("fold", "1")
        Me.txQuery.SetProperty("fold.compact", "1")
        Me.txQuery.SetProperty("comment", "1")

        txQuery.Margins(2).Type = MarginType.Symbol
        txQuery.Margins(2).Mask = Marker.MaskFolders
        ' Sensitive lets margin clicks reach Scintilla, which AutomaticFold.Click needs to expand
        ' or collapse a block.
        txQuery.Margins(2).Sensitive = True
        txQuery.Margins(2).Width = 20

        ' Set icons for all folding markers
        For i = 25 To 31
            ' Indices 25 to 31 are the folder markers, so every fold symbol gets the same colours
            ' before the individual overrides below.
            txQuery.Markers(i).SetForeColor(SystemColors.ControlLightLight)
            txQuery.Markers(i).SetBackColor(SystemColors.ControlDark)
        Next

        ' Style the folding markers so they behave like Windows treeview nodes
        txQuery.Markers(Marker.Folder).Symbol = MarkerSymbol.BoxPlus
        txQuery.Markers(Marker.Folder).SetBackColor(SystemColors.ControlText)
        txQuery.Markers(Marker.FolderOpen).Symbol = MarkerSymbol.BoxMinus
        txQuery.Markers(Marker.FolderEnd).Symbol = MarkerSymbol.BoxPlusConnected
        txQuery.Markers(Marker.FolderEnd).SetBackColor(SystemColors.ControlText)
        txQuery.Markers(Marker.FolderMidTail).Symbol = MarkerSymbol.TCorner
        txQuery.Markers(Marker.FolderOpenMid).Symbol = MarkerSymbol.BoxMinusConnected
        txQuery.Markers(Marker.FolderSub).Symbol = MarkerSymbol.VLine
        txQuery.Markers(Marker.FolderTail).Symbol = MarkerSymbol.LCorner

        ' Enable code folding
        txQuery.AutomaticFold = (AutomaticFold.Show Or AutomaticFold.Click Or AutomaticFold.Change)
        txQuery.ViewWhitespace = WhitespaceMode.Invisible

    End Sub

    Private Sub frmQueryEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both conditions must hold to read a stored query; otherwise the editor stays empty and
        ' that empty text becomes the snapshot.
        If Me.ir > -1 Then
            If Me.ito IsNot Nothing Then
                Me.txQuery.Text = ito.Rotations(ir).RotationData
            End If
        End If
        Me.strQueryData = txQuery.Text

        UpdateForm()

    End Sub

    Private Sub UpdateForm()
        ' GetNextControl walks the controls in tab order, descending into containers, until it
        ' returns Nothing.
        Dim mCon As Control = Me.GetNextControl(Me, True)
        Try
            While Not (mCon Is Nothing)
                If TypeOf mCon Is Button Or TypeOf mCon Is Label Or TypeOf mCon Is GroupBox Or TypeOf mCon Is RadioButton Or TypeOf mCon Is Evritec.Forms.Controls.GradientLabel Then
                    ' A caption changes only when the language file has a non-empty entry named
                    ' after the control, so missing entries keep the designer text.
                    If Lang.GetString(Me.langFile, mCon.Name, "").Length > 0 Then
                        mCon.Text = Lang.GetString(Me.langFile, mCon.Name, "")
                    End If
                End If
                mCon = Me.GetNextControl(mCon, True)
            End While

            For Each item As Object In Me.ToolStrip1.Items
                If TypeOf item Is ToolStripButton Then
                    Dim btn As ToolStripButton = CType(item, ToolStripButton)
                    ' Unlike the loop above, this assigns even an empty lookup result, so a
                    ' missing entry leaves only the button's image. Only ToolStrip1 is translated;
                    ' QueryToolStrip's image buttons are untouched.
                    btn.Text = Lang.GetString(Me.langFile, btn.Name, "")
                End If
            Next
            ' Assigned again, unconditionally, after the generic pass; an empty lookup blanks
            ' these captions.
            Me.butOK.Text = Lang.GetString(Me.langFile, "butOK", "")
            Me.butCancel.Text = Lang.GetString(Me.langFile, "butCancel", "")
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            mCon = Nothing
        End Try

        Me.Text = Lang.GetString(Me.langFile, "frmQueryEditor", "")

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Dim RData As RotationEditor.RotationRow
        ' The prompt appears only when the text differs from the load snapshot. Answering No, or
        ' an unchanged query, closes without touching the rotation.
        If Me.strQueryData <> Me.txQuery.Text Then
            If MsgBox(Lang.GetString(Me.langFile, "butCancel_RotationChanged", ""), MsgBoxStyle.YesNo, Lang.GetString(Me.langFile, "butCancel_RotationChanged_msg", "")) = MsgBoxResult.Yes Then
                If Me.txQuery.Text.Length > 0 Then
                    ' Built with the same fixed arguments as in butOK_Click, so OK and a confirmed
                    ' Cancel store identical rows. Only the query text comes from the editor.
                    RData = New RotationEditor.RotationRow(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, Me.txQuery.Text, 0, 0, 0, 0)
                    ito(ir) = RData
                End If
            End If
        End If

        Me.Close()
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

        Dim RData As RotationEditor.RotationRow
        ' An empty editor writes nothing, so clearing the query and pressing OK keeps the
        ' previously stored query.
        If Me.txQuery.Text.Length > 0 Then
            If Me.ito IsNot Nothing Then
                RData = New RotationEditor.RotationRow(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, Me.txQuery.Text, 0, 0, 0, 0)
                ito(ir) = RData
            End If
        End If
        Me.Close()
    End Sub

    Private Sub lsVariables_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsVariables.MouseDoubleClick
        If lsVariables.SelectedIndex >= 0 Then
            Dim selvar As String = lsVariables.SelectedItem.ToString()

            ' @ARTIST is inserted at the caret. The other three entries act as interchangeable
            ' placeholders: the first one is appended, and later picks replace the ones already in
            ' the text.
            Select Case selvar
                Case "@ARTIST"
                    Me.txQuery.Text = Me.txQuery.Text.Insert(Me.txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
                Case "#SONG_TITLE#", "#SONG_ARTIST#", "%"
                    If Not (Me.txQuery.Text.Contains("#SONG_ARTIST#") Or Me.txQuery.Text.Contains("#SONG_TITLE#") Or Me.txQuery.Text.Contains("%")) Then
                        Me.txQuery.SelectionStart = Me.txQuery.TextLength
                        Me.txQuery.Text = Me.txQuery.Text.Insert(Me.txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
                    Else
                        If Me.txQuery.Text.Contains("#SONG_TITLE#") Then
                            Me.txQuery.Text = Me.txQuery.Text.Replace("#SONG_TITLE#", lsVariables.SelectedItem.ToString())
                        End If
                        If Me.txQuery.Text.Contains("#SONG_ARTIST#") Then
                            Me.txQuery.Text = Me.txQuery.Text.Replace("#SONG_ARTIST#", lsVariables.SelectedItem.ToString())
                        End If
                        ' Every % is replaced, including wildcards. For example, LIKE '%x%' with
                        ' #SONG_ARTIST# chosen becomes LIKE '#SONG_ARTIST#x#SONG_ARTIST#'.
                        If Me.txQuery.Text.Contains("%") Then
                            Me.txQuery.Text = Me.txQuery.Text.Replace("%", lsVariables.SelectedItem.ToString())
                        End If
                    End If
                Case Else
                    Me.txQuery.Text = Me.txQuery.Text.Insert(Me.txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
            End Select

        End If

    End Sub

    Private Sub butListCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butListCategories.Click


        Dim MySql As New MysqlClass
        Dim DTSource As New DataSet

        ' Only a positive return from MysqlQuery rebinds the grid; otherwise whatever the grid
        ' showed before stays visible.
        If MySql.MysqlQuery("SELECT Name FROM Category ORDER BY Name;", DTSource) > 0 Then

            Me.dtResults.DataSource = DTSource.Tables(0)

        End If

        DTSource.Dispose()

    End Sub

    Private Sub butListGenres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butListGenres.Click


        Dim MySql As New MysqlClass
        Dim DTSource As New DataSet

        ' Same pattern as the categories list, against the Genre table.
        If MySql.MysqlQuery("SELECT Name FROM Genre ORDER BY Name;", DTSource) > 0 Then

            Me.dtResults.DataSource = DTSource.Tables(0)

        End If

        DTSource.Dispose()


    End Sub

    Private Sub butListSubcategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butListSubcategories.Click


        Dim MySql As New MysqlClass
        Dim DTSource As New DataSet

        ' Same pattern as the categories list, against the Subcategory table.
        If MySql.MysqlQuery("SELECT Name FROM Subcategory ORDER BY Name;", DTSource) > 0 Then

            Me.dtResults.DataSource = DTSource.Tables(0)

        End If

        DTSource.Dispose()


    End Sub

    Private Sub butOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpen.Click

        Me.OpenFileDialog1.Filter = Lang.GetString(Me.langFile, "OpenFileDialog1_filter")
        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Read errors are caught and ignored, leaving the editor unchanged. A loaded file
                ' does not update strQueryData, so Cancel later treats it as an edit.
                Me.txQuery.Text = System.IO.File.ReadAllText(Me.OpenFileDialog1.FileName)
            Catch ex As Exception
                Dim ERR As Exception = ex
            End Try
        End If

    End Sub

    Private Sub butSaveSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveSQL.Click

        Me.SaveFileDialog1.Filter = Lang.GetString(Me.langFile, "SaveFileDialog1_filter")
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sWriter As IO.StreamWriter = Nothing
            Try

                ' The constructor overwrites an existing file. Any failure is reported, and the
                ' Finally block disposes the writer whether or not Write succeeded.
                sWriter = New IO.StreamWriter(Me.SaveFileDialog1.FileName)

                sWriter.Write(Me.txQuery.Text)
                sWriter.Close()


            Catch ex As Exception
                Utils.LogMe(ex.Message, True)
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally

                If Not sWriter Is Nothing Then
                    sWriter.Dispose()
                End If

            End Try

        End If

    End Sub

    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click
        ' Confirmation is needed only when there is text to lose; clearing an empty editor needs
        ' no prompt.
        If Me.txQuery.Text.Length > 0 Then
            If MsgBox(Lang.GetString(Me.langFile, "butNewSteckAction.Click_Text", ""), MsgBoxStyle.YesNo, Lang.GetString(Me.langFile, "butNewSteckAction.Click_Sure", "")) = MsgBoxResult.Yes Then
                Me.txQuery.Clear()
            End If
        Else
            Me.txQuery.Clear()
        End If
    End Sub

    Private Sub butRunQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRunQuery.Click
        If Me.txQuery.Text.Length > 0 Then
            ' Variables are first expanded by Playlist.QueryReplaceVariablesPlaylist. The
            ' replacements below then strip what is left so the query can run without a current
            ' song.
            Dim SQL As String = Playlist.QueryReplaceVariablesPlaylist(Me.txQuery.Text)


            SQL = SQL.Replace("#SONG_TITLE#", "")

            ' When no %SONG_ARTIST% remains, every @ARTIST and every lowercase "binary" is
            ' removed, even inside longer words. For example, "WHERE binary Artist = @ARTIST"
            ' becomes "WHERE  Artist = ".
            If Not SQL.Contains("%SONG_ARTIST%") Then
                If SQL.Contains("@ARTIST") Then
                    SQL = SQL.Replace("@ARTIST", "")
                End If
                If SQL.Contains("binary") Then
                    SQL = SQL.Replace("binary", "")
                End If
            End If

            ' The log shows the exact SQL sent, after all replacements, so an empty result can be
            ' checked against it.
            Me.txLog.Text = SQL

            Dim MySql As New MysqlClass
            Dim DTSource As New DataSet

            If MySql.MysqlQuery(SQL, DTSource) > 0 Then
                Me.dtResults.DataSource = DTSource.Tables(0)

                ' Columns are auto-sized only after a successful bind; the fixed list queries
                ' above keep default widths.
                For Each col As DataGridViewColumn In Me.dtResults.Columns
                    col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Next
            Else
                MsgBox(Lang.GetString(Me.langFile, "butRunQuery_Click_noResult", ""), MsgBoxStyle.Exclamation, Lang.GetString(Me.langFile, "butRunQuery_Click_noResult_msg", ""))
            End If

            SQL = Nothing
            DTSource.Dispose()

        End If


    End Sub

End Class
