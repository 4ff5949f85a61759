' Edits the SQL text of one rotation entry in a Scintilla editor with SQL highlighting and
' folding, and writes it back to the owning RotationManagerForm. The constructor sets up the
' editor before Load fills it from cRot.Rotations(rRow) and records the starting text in
' RotationDataBefore. The user can insert variables, open and save .sql files, and run the query
' through MysqlClass into the results grid. OK, or a confirmed Cancel after an edit, stores a new
' RotationItem carrying the editor text at rRow.
Imports System.IO
Imports garraVan
Imports ScintillaNET

Public Class QueryForm
    ''' <summary>
    ''' Target manager; when Nothing, Load shows no text and OK/Cancel never write back.
    ''' </summary>
    Private cRot As RotationManagerForm
    ''' <summary>
    ''' Index into cRot.Rotations; the default -1 means no entry is loaded and the editor starts
    ''' empty.
    ''' </summary>
    Private rRow As Integer = -1
    ''' <summary>
    ''' Editor text captured at the end of Load; butCancel_Click compares against it to decide
    ''' whether to prompt.
    ''' </summary>
    Private RotationDataBefore As String = ""
    ''' <summary>
    ''' Section passed to every Lang.GetString lookup on this form; nothing here reassigns it.
    ''' </summary>
    Private langSection As String = ""

    ''' <summary>
    ''' Row is stored before InitializeComponent, and Load later uses it unchecked, so it must be -1
    ''' or a valid index into cRot.Rotations.
    ''' </summary>
    Public Sub New(ByVal Rotation As RotationManagerForm, ByVal Row As Integer)
        Me.cRot = Rotation
        Me.rRow = Row
        InitializeComponent()

        Me.TopMost = Vars.AlwaysOnTop
        txQuery.ResetText()
        txQuery.Margins(0).Width = 35
        txQuery.Lexer = Lexer.Sql
        txQuery.Styles(Style.Default).ForeColor = Color.Black
        ' StyleClearAll copies the Default style onto every style, so it must follow the Default
        ' colour and precede the per-token SQL colours, or those colours would be wiped.
        txQuery.StyleClearAll()
        txQuery.Styles(Style.Sql.Identifier).ForeColor = Color.Black
        txQuery.Styles(Style.Sql.String).ForeColor = Color.DarkGray
        txQuery.Styles(Style.Sql.Operator).ForeColor = Color.DarkBlue
        txQuery.Styles(Style.Sql.Comment).ForeColor = Color.DarkGreen
        txQuery.Styles(Style.Sql.CommentLine).ForeColor = Color.DarkGreen
        Dim strKeyWords As String = "select update insert into values delete from count distinct order by asc desc where and or like in having group by union join left inner outer on as not exists between case else when then end"
        txQuery.SetKeywords(0, strKeyWords)
        txQuery.Styles(Style.Sql.Word).ForeColor = Color.Blue
        txQuery.Styles(Style.Sql.Word2).ForeColor = Color.Blue
        txQuery.Styles(Style.Sql.Word).Bold = True
        txQuery.Styles(Style.Sql.Number).ForeColor = Color.Orange
        txQuery.Styles(Style.Sql.Character).ForeColor = Color.Orange

        ' The lexer fold properties create the fold points; margin 2 draws them, and Sensitive
        ' lets clicks reach the control so AutomaticFold.Click can toggle folds.
        With txQuery
            .SetProperty("fold", "1")
            .SetProperty("fold.compact", "1")
            .SetProperty("fold.comment", "1")
            .Margins(2).Type = MarginType.Symbol
            .Margins(2).Mask = Marker.MaskFolders
            .Margins(2).Sensitive = True
            .Margins(2).Width = 20
        End With

        ' Scintilla reserves marker numbers 25 to 31 for folding, so this colours every fold
        ' marker before the next block assigns their shapes.
        For i As Integer = 25 To 31
            txQuery.Markers(i).SetForeColor(SystemColors.ControlLightLight)
            txQuery.Markers(i).SetBackColor(SystemColors.ControlDark)
        Next

        With txQuery
            .Markers(Marker.Folder).Symbol = MarkerSymbol.BoxPlus
            .Markers(Marker.Folder).SetBackColor(SystemColors.ControlText)
            .Markers(Marker.FolderOpen).Symbol = MarkerSymbol.BoxMinus
            .Markers(Marker.FolderEnd).Symbol = MarkerSymbol.BoxPlusConnected
            .Markers(Marker.FolderEnd).SetBackColor(SystemColors.ControlText)
            .Markers(Marker.FolderMidTail).Symbol = MarkerSymbol.TCorner
            .Markers(Marker.FolderOpenMid).Symbol = MarkerSymbol.BoxMinusConnected
            .Markers(Marker.FolderSub).Symbol = MarkerSymbol.VLine
            .Markers(Marker.FolderTail).Symbol = MarkerSymbol.LCorner
            .AutomaticFold = AutomaticFold.Show Or AutomaticFold.Click Or AutomaticFold.Change
            .ViewWhitespace = WhitespaceMode.Invisible
        End With
    End Sub

    Private Sub QueryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Text is loaded only when both a row and a manager were supplied; otherwise the editor
        ' stays empty.
        If rRow > -1 Then
            If cRot IsNot Nothing Then
                txQuery.Text = cRot.Rotations(rRow).RotationData
            End If
        End If
        ' The snapshot is taken even when nothing was loaded, so Cancel on a fresh form prompts
        ' only if something was typed.
        RotationDataBefore = txQuery.Text
        TranslateForm()
    End Sub

    Private Sub TranslateForm()
        Dim btn As ToolStripButton
        ' GetNextControl with forward=True walks the tab order from the form itself and descends
        ' into containers, reaching nested controls as well.
        Dim ctrl As Control = Me.GetNextControl(Me, True)
        Try
            Do While ctrl IsNot Nothing
                If TypeOf ctrl Is Button Or TypeOf ctrl Is Label Or TypeOf ctrl Is GroupBox Or TypeOf ctrl Is RadioButton Or TypeOf ctrl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    ' Only a non-empty translation replaces the control text, so the designer text
                    ' survives a missing entry.
                    If Lang.GetString(langSection, ctrl.Name, "").Length > 0 Then
                        ctrl.Text = Lang.GetString(langSection, ctrl.Name, "")
                    End If
                End If
                ctrl = Me.GetNextControl(ctrl, True)
            Loop

            ' ToolStrip items are not Controls, so the walk above never reaches them. Their text
            ' is overwritten even when the lookup returns nothing.
            For Each item As Object In ToolStrip1.Items
                If TypeOf item Is ToolStripButton Then
                    btn = CType(item, ToolStripButton)
                    btn.Text = Lang.GetString(langSection, btn.Name, "")
                End If
            Next

            butOK.Text = Lang.GetString(langSection, "", "")
            butCancel.Text = Lang.GetString(langSection, "butCancel", "")
        Catch ex As Exception
            ' An exception ends the translation pass at that point; the form title below is still
            ' set because it sits outside the Try.
            Utils.LogMe(ex.Message, True)
        Finally
            ctrl = Nothing
        End Try
        Me.Text = Lang.GetString(langSection, "", "")
    End Sub

    Private Sub lsVariables_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lsVariables.MouseDoubleClick
        Dim strVar As String
        ' Which branch runs depends on the selected item and on what the query already holds. The
        ' middle branch replaces every matching occurrence rather than inserting, and each branch
        ' assigns the whole Text.
        If lsVariables.SelectedIndex >= 0 Then
            strVar = lsVariables.SelectedItem.ToString()
            If strVar = "" Then
                txQuery.Text = txQuery.Text.Insert(txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
            ElseIf (strVar = "" OrElse strVar = "#title#") AndAlso (txQuery.Text.Contains("") Or txQuery.Text.Contains("") Or txQuery.Text.Contains("")) AndAlso txQuery.Text.Contains("") Then
                txQuery.Text = txQuery.Text.Replace("", lsVariables.SelectedItem.ToString())
            Else
                txQuery.SelectionStart = txQuery.TextLength
                txQuery.Text = txQuery.Text.Insert(txQuery.CurrentPosition, lsVariables.SelectedItem.ToString())
            End If
        End If
    End Sub

    Private Sub butListCategories_Click(sender As Object, e As EventArgs) Handles butListCategories.Click
        Dim db As New MysqlClass
        Dim ds As New DataSet
        ' Like the other two list buttons, this binds the first result table only when MysqlQuery
        ' returns more than zero; otherwise the grid keeps its previous contents.
        If db.MysqlQuery("", ds) > 0 Then
            dtResults.DataSource = ds.Tables(0)
        End If
        ds.Dispose()
    End Sub

    Private Sub butListSubcategories_Click(sender As Object, e As EventArgs) Handles butListSubcategories.Click
        Dim db As New MysqlClass
        Dim ds As New DataSet
        If db.MysqlQuery("", ds) > 0 Then
            dtResults.DataSource = ds.Tables(0)
        End If
        ds.Dispose()
    End Sub

    Private Sub butListGenres_Click(sender As Object, e As EventArgs) Handles butListGenres.Click
        Dim db As New MysqlClass
        Dim ds As New DataSet
        If db.MysqlQuery("", ds) > 0 Then
            dtResults.DataSource = ds.Tables(0)
        End If
        ds.Dispose()
    End Sub

    Private Sub butOpen_Click(sender As Object, e As EventArgs) Handles butOpen.Click
        OpenFileDialog1.Filter = "SQL File|*.sql|All Files|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' A read failure is swallowed and the editor keeps its current text.
                txQuery.Text = File.ReadAllText(OpenFileDialog1.FileName)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub butSaveSQL_Click(sender As Object, e As EventArgs) Handles butSaveSQL.Click
        SaveFileDialog1.Filter = "SQL File|*.sql|All Files|*.*"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As StreamWriter = Nothing
            Try
                sw = New StreamWriter(SaveFileDialog1.FileName)
                sw.Write(txQuery.Text)
                ' Close runs only on success. The Finally Dispose also releases the writer when
                ' Write throws after the file was opened.
                sw.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Finally
                If sw IsNot Nothing Then
                    sw.Dispose()
                End If
            End Try
        End If
    End Sub

    Private Sub butNew_Click(sender As Object, e As EventArgs) Handles butNew.Click
        ' Confirmation is asked only when there is text to lose; an empty editor is cleared
        ' directly.
        If txQuery.Text.Length > 0 Then
            If MsgBox(Lang.GetString(langSection, "", ""), MsgBoxStyle.YesNo, Lang.GetString(langSection, "", "")) = MsgBoxResult.Yes Then
                txQuery.Clear()
            End If
        Else
            txQuery.Clear()
        End If
    End Sub

    Private Sub butRunQuery_Click(sender As Object, e As EventArgs) Handles butRunQuery.Click
        Dim query As String
        Dim ds As DataSet
        If txQuery.Text.Length > 0 Then
            ' Playlist variables are substituted first. Any #song_id# and #artist# placeholders
            ' still left are then replaced with fixed text, so the query can run outside playback.
            query = Playlist.QueryReplaceVariablesPlaylist(txQuery.Text)
            If query.Contains("") Then
                query = query.Replace("#song_id#", "")
            End If
            If query.Contains("") Then
                query = query.Replace("", "")
            End If
            If query.Contains("") Then
                query = query.Replace("#artist#", "")
            End If
            ' The log box shows the exact text sent to MySQL, after every substitution.
            txLog.Text = query

            Dim db As New MysqlClass
            ds = New DataSet
            ' Rows are bound and their columns auto-sized to their content. A return of zero or
            ' less shows the warning and leaves the grid unchanged.
            If db.MysqlQuery(query, ds) > 0 Then
                dtResults.DataSource = ds.Tables(0)
                For Each col As DataGridViewColumn In dtResults.Columns
                    col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Next
            Else
                MsgBox(Lang.GetString(langSection, "", ""), MsgBoxStyle.Exclamation, Lang.GetString(langSection, "", ""))
            End If
            query = Nothing
            ds.Dispose()
        End If
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Dim item As RotationManagerForm.RotationItem
        If txQuery.Text.Length > 0 Then
            If cRot IsNot Nothing Then
                ' Apart from fixed placeholder arguments, the only value this form supplies is the
                ' editor text, written through cRot's default indexed property at rRow.
                item = New RotationManagerForm.RotationItem(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, txQuery.Text, 0, 0, 0, 0)
                cRot(rRow) = item
            End If
        End If
        ' The form closes whether or not anything was written. Empty text or a missing manager
        ' leaves the entry untouched.
        Me.Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Dim item As RotationManagerForm.RotationItem
        ' An unchanged query closes without a prompt. When it changed, Yes stores it exactly as OK
        ' does, while No discards the edit.
        If RotationDataBefore <> txQuery.Text Then
            If MsgBox(Lang.GetString(langSection, "menu_overwrite_rotdata", ""), MsgBoxStyle.YesNo, Lang.GetString(langSection, "confirm", "")) = MsgBoxResult.Yes Then
                If txQuery.Text.Length > 0 AndAlso cRot IsNot Nothing Then
                    item = New RotationManagerForm.RotationItem(-50, "", -50, "", -50, "", "", "", "", 0, 0, 0, "", 0, False, txQuery.Text, 0, 0, 0, 0)
                    cRot(rRow) = item
                End If
            End If
        End If
        Me.Close()
    End Sub

End Class
