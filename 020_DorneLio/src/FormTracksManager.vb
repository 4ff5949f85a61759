' Maintains a song library held in a MySQL database from a WinForms window. Category, subcategory,
' genre, enabled-state and search-text filters are combined by ShowFiles into one WHERE clause,
' which counts the matches and then loads a page of rows into the dtSearch grid. The first set of
' combo boxes filters the grid. The second set (cbCategory2, cbSubcategory2, cbGenre2 and
' cbTrackType) supplies target values for bulk UPDATEs on the selected rows. Every bulk action
' reads the song ID from grid cell 8 and then calls RefreshFiles, which reloads the page at
' searchResultsStart. Paging is driven by the two fields searchResultsStart and searchResultsEnd.
Imports System.IO
Imports Un4seen.Bass
Imports System.Data
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Text
Imports MySql.Data.MySqlClient

Public Partial Class FormTracksManager
	''' <summary>
	''' Helper instance used for cue parsing, page stepping and song deletion.
	''' </summary>
	Dim MyClasses As New Classes
	''' <summary>
	''' BASS channel handle. It is stopped and freed before the song editor opens.
	''' </summary>
	Dim CueSong As Integer
	Dim SongDuration As Long
	''' <summary>
	''' Row offset of the page currently shown. It is passed as the LIMIT offset and reset to 0
	''' whenever a filter changes.
	''' </summary>
	Dim searchResultsStart As Integer
	''' <summary>
	''' Total number of rows that match the current filter, taken from the COUNT query. It is not
	''' the index of the last row shown.
	''' </summary>
	Dim searchResultsEnd As Integer
	Dim sqlEnabled As String
	''' <summary>
	''' Read once when the form is created, so a language change made later does not reach an open
	''' form.
	''' </summary>
	Dim newLanguage As String = Vars.AppplicationLanguage
	''' <summary>
	''' Name of the translation file used for every Language lookup on this form.
	''' </summary>
	Dim newFile As String = "Tracks Manager.xml"
	
	Public Sub New()
		InitializeComponent
	End Sub
	
	''' <summary>
	''' Write-only trigger: assigning any value rebuilds the category and both genre lists, and the
	''' value itself is ignored. Selecting index 0 afterwards re-fires the genre selection handlers.
	''' </summary>
	Friend WriteOnly Property ReloadCategories() As Boolean
		Set
			PopulateCategories()
			PopulateGenre()
			PopulateGenre2()
			If cbGenre.Items.Count > 0 Then
				cbGenre.SelectedIndex = 0
			End If
			If cbGenre2.Items.Count > 0 Then
				cbGenre2.SelectedIndex = 0
			End If
		End Set
	End Property
	
	''' <summary>
	''' Walks every control in tab order with GetNextControl. It replaces a control's Text only when
	''' the translation file has a non-empty string for that control's name, so untranslated
	''' controls keep their designer text.
	''' </summary>
	Private Sub LoadLanguage
		Me.Text = Language.GetString(newLanguage, newFile, "MainTitle")
		
		Dim dCol As DataGridViewColumn
		Dim ctrls As Control = Me.GetNextControl(Me, True)
		While Not ctrls Is Nothing
			' GradientLabel appears twice, so the check covers the same set of control types as if
			' it were listed once.
			If TypeOf(ctrls) Is Button Or TypeOf(ctrls) Is Label Or TypeOf(ctrls) Is CheckBox Or TypeOf(ctrls) Is TextBox Or TypeOf(ctrls) Is GroupBox Or TypeOf(ctrls) Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf(ctrls) Is grpfrmRDJ.GradientLabel Or TypeOf(ctrls) Is grpfrmRDJ.GradientLabel Then
				If Language.GetString(newLanguage, newFile, ctrls.Name).Length > 0 Then
					ctrls.Text = Language.GetString(newLanguage, newFile, ctrls.Name)
				End If
			End If
			ctrls = GetNextControl(ctrls, True)
		End While
		ctrls = Nothing
		
		' Grid headers are translated by column Name, which works the same way as the control
		' lookup above.
		For Each dCol In dtSearch.Columns
			If Language.GetString(newLanguage, newFile, dCol.Name).Length > 0 Then
				dCol.HeaderText = Language.GetString(newLanguage, newFile, dCol.Name)
			End If
		Next
		dCol = Nothing
		editToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "editToolStripMenuItem")
		enableToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "enableToolStripMenuItem")
		disableToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "disableToolStripMenuItem")
		deleteToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "deleteToolStripMenuItem")
		selectAllToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "selectAllToolStripMenuItem")
		inverseSelectionToolStripMenuItem.Text = Language.GetString(newLanguage, newFile, "inverseSelectionToolStripMenuItem")
	End Sub
	
	Private Sub FormTracksManagerLoad(sender As Object, e As EventArgs)
		If Vars.AlwaysOnTop = True Then
			Me.TopMost = True
		End If
		' Translations load only if the file exists under Languages\<language>\. Otherwise the
		' designer text stays.
		If (File.Exists(Application.StartupPath & "\Languages\" & newLanguage & "\" & newFile) = True) Then
			LoadLanguage()
		End If
		' Order matters. Selecting the first category cascades into the subcategory handler, which
		' searches with genre 0 because cbGenre is still empty. Only after that does PopulateGenre's
		' selection call RefreshFiles, which needs a selected subcategory.
		PopulateCategories()
		PopulateGenre()
		PopulateGenre2()
		cbTrackType.SelectedIndex = 0
		cbEnabled.SelectedIndex = 0
	End Sub

	
	''' <summary>
	''' Works in reverse of LoadLanguage: it writes each control's current non-empty Text and each
	''' grid header into the English translation file, keyed by name.
	''' </summary>
	Private Sub GenerateLang
		Dim ctrls As Control = Me.GetNextControl(Me, True)
		While Not ctrls Is Nothing
			If TypeOf(ctrls) Is Button Or TypeOf(ctrls) Is Label Or TypeOf(ctrls) Is TextBox Or TypeOf(ctrls) Is CheckBox Or TypeOf(ctrls) Is TabPage Or TypeOf(ctrls) Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf(ctrls) Is grpfrmRDJ.GradientLabel Or TypeOf(ctrls) Is grpfrmRDJ.GradientLabel Or TypeOf(ctrls) Is GroupBox Then
				If ctrls.Text.Length > 0 Then Language.SetString("English", newFile, ctrls.Name, ctrls.Text)
			End If
			ctrls = GetNextControl(ctrls, True)
		End While
		
		For Each dCol As DataGridViewColumn In Me.dtSearch.Columns
			If dCol.HeaderText.Length > 0 Then Language.SetString("English", newFile, dCol.Name, dCol.HeaderText)
		Next
	End Sub
	
	''' <summary>
	''' Only cbCategory gets an "Any" entry with ID 0. This shifts its indices by one, which
	''' ShowFiles relies on through SelectedIndex &gt; 0. cbCategory2 lists real categories only,
	''' because it is a move target.
	''' </summary>
	Private Function PopulateCategories() As Boolean
		cbCategory.Items.Clear
		cbCategory2.Items.Clear
		cbCategory.Items.Add(New Classes.TableData(CInt("0"), Language.GetString(newLanguage, newFile, "string.AnyCategory")))
		Dim MyQuery As New MysqlClass
		Dim iSql As String = "SELECT ID, name FROM category ORDER BY ID ASC"
		' The count that MysqlQuery returns is used as the number of rows to read from table 0 of
		' the DataSet.
		Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
		For i As Integer = 0 To MaxRows - 1
			cbCategory.Items.Add(new Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
			cbCategory2.Items.Add(new Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
		Next
		ds.Dispose
		If cbCategory.Items.Count > 0 Then
			cbCategory.SelectedIndex = 0
		End If
		If cbCategory2.Items.Count > 0 Then
			cbCategory2.SelectedIndex = 0
		End If
		Return False
	End Function
	
	''' <summary>
	''' An "Any" entry with ID 0 is always added first. For sid 0 ("Any category") it is the only
	''' entry, so ShowFiles then searches with no subcategory restriction.
	''' </summary>
	Private Function PopulateSubcategory(sid As Integer) As Boolean
		cbSubcategory.Items.Clear
		Dim i As Integer
		If sid = 0 Then
			cbSubcategory.Items.Add(New Classes.TableData(CInt("0"), Language.GetString(newLanguage, newFile, "string.AnySubCategory")))
		Else
			cbSubcategory.Items.Add(New Classes.TableData(CInt("0"), Language.GetString(newLanguage, newFile, "string.AnySubCategory")))
			Dim MyQuery As New MysqlClass
			' sid comes from a TableData ID parsed as an Integer, so only a number is concatenated
			' into the SQL.
			Dim iSql As String = "SELECT ID, name FROM subcategory WHERE parentid = " & sid & " ORDER BY name ASC"
			Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
			While i <= MaxRows - 1
				cbSubcategory.Items.Add(new Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
				i = i + 1
			End While
			ds.Dispose
		End If
		Return False
	End Function
	
	''' <summary>
	''' The genre list starts with "Any" (ID 0). ShowFiles adds a genre condition only for IDs above
	''' 0.
	''' </summary>
	Private Function PopulateGenre() As Boolean
		cbGenre.Items.Clear
		cbGenre.Items.Add(New Classes.TableData(CInt("0"), Language.GetString(newLanguage, newFile, "string.AnyGenre")))
		Dim i As Integer
		Dim MyQuery As New MysqlClass
		Dim iSql As String = "SELECT ID, name FROM genre ORDER BY name ASC"
		Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
		If MaxRows > 0 Then
			While i <= MaxRows - 1
				cbGenre.Items.Add(New Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
				i = i + 1
			End While
		End If
		ds.Dispose
		If cbGenre.Items.Count > 0 Then
			cbGenre.SelectedIndex = 0
		End If
		Return False
	End Function
	
	''' <summary>
	''' No "Any" entry is added here, because this list picks the destination subcategory for
	''' BMoveTracksClick. A category with no subcategories leaves the list empty, and the move is
	''' then skipped.
	''' </summary>
	Private Function PopulateSubcategory2(sid As Integer) As Boolean
		cbSubcategory2.Items.Clear
		Dim MyQuery As New MysqlClass
		Dim iSql As String = "SELECT ID, name FROM subcategory WHERE parentid = " & sid & " ORDER BY name ASC"
		Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
		For i As Integer = 0 To MaxRows - 1
			cbSubcategory2.Items.Add(new Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
		Next
		ds.Dispose
		Return False
	End Function
	
	''' <summary>
	''' No "Any" entry is added, so every item is a real genre that BChangeGenreClick can assign.
	''' </summary>
	Private Function PopulateGenre2() As Boolean
		cbGenre2.Items.Clear
		Dim i As Integer
		Dim MyQuery As New MysqlClass
		Dim iSql As String = "SELECT ID, name FROM genre ORDER BY name ASC"
		Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
		If MaxRows > 0 Then
			While i <= MaxRows - 1
				cbGenre2.Items.Add(new Classes.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
				i = i + 1
			End While
		End If
		ds.Dispose
		If cbGenre2.Items.Count > 0 Then
			cbGenre2.SelectedIndex = 0
		End If
		Return False
	End Function
	
	''' <summary>
	''' Re-runs the search with the current filters and the current page offset. Both cbSubcategory
	''' and cbGenre must already have a selected item.
	''' </summary>
	Private Sub RefreshFiles()
		ShowFiles(CInt(cbSubcategory.SelectedItem.TableId.ToString), CInt(cbGenre.SelectedItem.TableId.ToString), txSearch.Text, searchResultsStart)
	End Sub
	
	''' <summary>
	''' Builds the WHERE clause step by step, starting from "ID&gt;0" so each later filter can
	''' simply append " AND ...".
	''' </summary>
	Private Function ShowFiles(subcatid As Integer, genreid As Integer, searchTerm As String, searchStart As Integer) As Boolean
		dtSearch.Rows.Clear
		Dim whereClause As String = "ID>0"
		' cbEnabled index 0 means any state, 1 means enabled only and 2 means disabled only.
		Select Case cbEnabled.SelectedIndex
			Case 0
			Case 1
				whereClause = whereClause & " AND enabled = 1"
			Case 2
				whereClause = whereClause & " AND enabled = 0"
		End Select
		
		' With subcategory "Any" and a real category chosen, the song must belong to one of that
		' category's subcategories. If the category has none, no category condition is added.
		If subcatid = 0 Then ' subcategory "Any"
			' if a category is selected, search for all of it's subcategories in subcategory
			Try
				If cbCategory.SelectedIndex > 0 Then
					Dim sqlCategory As String = Nothing
					Dim MyQuery As New MysqlClass
					Dim qSql As String = "SELECT ID FROM subcategory WHERE parentid = " & Integer.Parse(cbCategory.SelectedItem.TableId.ToString)
					Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(qSql, ds)
					Dim i As Integer
					If MaxRows > 0 Then
						While i <= MaxRows - 1
							' The list is built as " OR id_subcat = 3 OR id_subcat = 5". Remove(0,
							' 4) strips the leading " OR ", which gives "(id_subcat = 3 OR
							' id_subcat = 5)".
							sqlCategory = sqlCategory + " OR id_subcat = " & ds.Tables(0).Rows(i)("ID")
							i = i + 1
						End While
						whereClause = whereClause & " AND (" & sqlCategory.Remove(0, 4) & ")"
					End If
					sqlCategory = Nothing
					qSql = Nothing
					MyQuery = Nothing
					i = 0
				End If
			Catch ex As Exception
				MsgBox("1" & ex.Message)
			End Try
		Else
			whereClause = whereClause & " AND id_subcat = " & subcatid
		End If
		
		If genreid > 0 Then
			whereClause = whereClause & " AND id_genre = " & genreid
		End If
		
		' The translated "txSearch" text acts as a placeholder. While the box shows it, no text
		' filter is applied.
		If searchTerm.Equals(Language.GetString(newLanguage, newFile, "txSearch")) = False Then
			' EscapeString escapes quotes and backslashes so the term can sit inside the quoted
			' LIKE pattern. The % and _ characters still act as wildcards.
			Dim likeTerm As String = MySqlHelper.EscapeString(searchTerm)
			whereClause = whereClause & " AND (artist LIKE '%" & likeTerm & "%' OR title LIKE '%" & likeTerm & "%')"
		End If
		
		' count results
		Try
			Dim MyQuery As New MysqlClass
			Dim iSql As String = "SELECT COUNT(ID) FROM songs WHERE " & whereClause
			Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(iSql, ds)
			If MaxRows > 0 Then
				' COUNT returns a single row, and its only column becomes the total used for
				' paging and for the status line.
				searchResultsEnd = CInt(ds.Tables(0).Rows(0)(0))
			End If
			ds.Dispose
		Catch ex As Exception
			MsgBox("2" & ex.Message)
		End Try
		' now search
		Try
			Dim MyQuery As New MysqlClass
			' LIMIT offset,count returns one page of Vars.SearchResult rows starting at
			' searchStart.
			Dim qSql As String = "SELECT `ID`, `path`, `enabled`, `count_played`, `weight`, `artist`, `title`, `cue_times` FROM `songs` WHERE " & whereClause & " ORDER BY `artist` ASC LIMIT " & searchStart & "," & Vars.SearchResult
			Dim ds As New DataSet, MaxRows As Integer = MyQuery.MysqlQuery(qSql, ds)
			
			' Example: offset 20, 20 rows returned and 57 matches shows "20 - 40/57".
			StatusLabel.Text = searchStart & " - " & (searchStart + MaxRows) & "/" & searchResultsEnd
			
			Dim i As Integer
			Dim CueTimes As String
			Dim startPos As Double
			Dim outroPos As Double
			Dim endPos As Double
			If MaxRows > 0 Then
				While i <= MaxRows - 1
					CueTimes = CStr(ds.Tables(0).Rows(i)("cue_times"))
					' Cue values are divided by 1000 because FixTimespan takes seconds. Negative
					' or missing values are clamped to 0.
					startPos = MyClasses.SplitSongCue(CueTimes, "sta=") / 1000
					If startPos <= 0 Then startPos = 0
					outroPos = MyClasses.SplitSongCue(CueTimes, "int=") / 1000
					' The intro/outro time is made relative to the start cue. Example: sta=2000,
					' int=32000 and end=182000 give startPos 2, outroPos 30 and endPos 182, which
					' yields a duration of 180 seconds.
					outroPos = outroPos - startPos
					If outroPos <= 0 Then outroPos = 0
					endPos = MyClasses.SplitSongCue(CueTimes, "end=") / 1000
					If endPos <= 0 Then endPos = 0
					' Column order matters elsewhere: cell 7 holds enabled, cell 8 holds the song
					' ID used by every UPDATE, and cell 9 holds the path.
					dtSearch.Rows.Add(New String() {False, CStr(ds.Tables(0).Rows(i)("artist")), CStr(ds.Tables(0).Rows(i)("title")), Un4seen.Bass.Utils.FixTimespan(endPos - startPos, "HHMMSS"), Un4seen.Bass.Utils.FixTimespan(outroPos, "MMSS"), CStr(ds.Tables(0).Rows(i)("weight")), CStr(ds.Tables(0).Rows(i)("count_played")), CStr(ds.Tables(0).Rows(i)("enabled")), CStr(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("path"))})
					i = i + 1
				End While
			End If
			i = 0
			whereClause = Nothing
			genreid = 0
			subcatid = 0
			searchTerm = Nothing
			ds.Dispose
		Catch ex As Exception
			MsgBox("3" & ex.Message)
		End Try
		Return False
	End Function
	
	''' <summary>
	''' Changing the category rebuilds the subcategory list. Selecting index 0 ("Any") then fires
	''' the subcategory handler, which runs the search.
	''' </summary>
	Private Sub CbCategorySelectedIndexChanged(sender As Object, e As EventArgs)
		PopulateSubcategory(Integer.Parse(cbCategory.SelectedItem.TableId.ToString))
		If cbSubcategory.Items.Count > 0 Then
			cbSubcategory.SelectedIndex = 0
		End If
	End Sub
	
	Private Sub CbSubcategorySelectedIndexChanged(sender As Object, e As EventArgs)
		' The genre falls back to 0 when nothing is selected yet, which is the case during form
		' load. The search always starts at offset 0.
		ShowFiles(Integer.Parse(cbSubcategory.SelectedItem.TableId.ToString), If(cbGenre.SelectedItem Is Nothing, 0, CInt(cbGenre.SelectedItem.TableId.ToString)), txSearch.Text, 0)
		searchResultsStart = 0
	End Sub
	
	Private Sub CbGenreSelectedIndexChanged(sender As Object, e As EventArgs)
		searchResultsStart = 0
		RefreshFiles()
	End Sub
	
	Private Sub CbEnabledSelectedIndexChanged(sender As Object, e As EventArgs)
		searchResultsStart = 0
		RefreshFiles()
	End Sub
	
	Private Sub TxSearchEnter(sender As Object, e As EventArgs)
		
	End Sub
	
	''' <summary>
	''' Clears the placeholder on click so the user types into an empty box.
	''' </summary>
	Private Sub TxSearchClick(sender As Object, e As EventArgs)
		If txSearch.Text = Language.GetString(newLanguage, newFile, "txSearch") Then
			txSearch.Clear()
		End If
	End Sub
	
	''' <summary>
	''' Restores the placeholder when the box is left empty. Setting it fires TextChanged, which
	''' ignores the placeholder.
	''' </summary>
	Private Sub TxSearchLeave(sender As Object, e As EventArgs)
		If txSearch.Text = Nothing Then
			txSearch.Text = Language.GetString(newLanguage, newFile, "txSearch")
		End If
	End Sub
	
	''' <summary>
	''' Every real edit resets paging and re-runs the search, so results update as the user types.
	''' </summary>
	Private Sub TxSearchTextChanged(sender As Object, e As EventArgs)
		If (Not (txSearch.Text = Language.GetString(newLanguage, newFile, "txSearch"))) Then
			searchResultsStart = 0
			RefreshFiles()
		End If
	End Sub
	
	''' <summary>
	''' Asks for confirmation, then issues one UPDATE per selected row using the ID in cell 8. It
	''' refreshes only if rows were selected.
	''' </summary>
	Private Function EnableTrackz() As Boolean
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.EnableTracks.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.EnableTracks.Title")) = vbOK) Then
			If dtSearch.SelectedRows.Count > 0 Then
				' Selected rows are walked from last to first, and each one is addressed through
				' its row Index.
				For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step - 1
					Dim MyQuery As New MysqlClass
					Dim sSql As String = "UPDATE `songs` SET `enabled`=1 WHERE `ID` = " & Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value)
					MyQuery.SQLInsert(sSql)
					MyQuery = Nothing
					sSql = Nothing
				Next
				RefreshFiles()
			End If
		End If
		txSearch.Focus
		dtSearch.Focus
	End Function
	
	''' <summary>
	''' Mirror of EnableTrackz, setting enabled to 0.
	''' </summary>
	Private Function DisableTrackz() As Boolean
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.DisableTracks.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.DisableTracks.Title")) = vbOK) Then
			If dtSearch.SelectedRows.Count > 0 Then
				For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step - 1
					Dim MyQuery As New MysqlClass
					Dim sSql As String = "UPDATE `songs` SET `enabled`=0 WHERE `ID` = " & Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value)
					MyQuery.SQLInsert(sSql)
					MyQuery = Nothing
					sSql = Nothing
				Next
				RefreshFiles()
			End If
		End If
		txSearch.Focus
		dtSearch.Focus
	End Function	
	
	''' <summary>
	''' Deletion goes through MyClasses.DeleteSong, one ID at a time. The refresh runs after
	''' confirmation even when no rows were selected.
	''' </summary>
	Private Function DeleteTracks() As Boolean
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.DeleteTracks.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.DeleteTracks.Title")) = vbOK) Then
			If dtSearch.SelectedRows.Count > 0 Then
				Dim i As Integer = dtSearch.SelectedRows.Count - 1
				While i >= 0
					MyClasses.DeleteSong(Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value))
					i = i - 1
				End While
				i = 0
			End If
			RefreshFiles()
		End If
	End Function
	
	''' <summary>
	''' Fills the destination subcategory list for the category chosen in cbCategory2 and preselects
	''' its first entry.
	''' </summary>
	Private Sub CbCategory2SelectedIndexChanged(sender As Object, e As EventArgs)
		PopulateSubcategory2(CInt(cbCategory2.SelectedItem.TableId.ToString))
		If cbSubcategory2.Items.Count > 0 Then
			cbSubcategory2.SelectedIndex = 0
		End If
	End Sub
	
	''' <summary>
	''' SearchNextPage computes the next offset from the current offset and the total. When it
	''' returns the same offset, the grid is left untouched.
	''' </summary>
	Private Sub BTForwardClick(sender As Object, e As EventArgs)
		Dim i As Integer = MyClasses.SearchNextPage(searchResultsStart, searchResultsEnd, True)
		If i <> searchResultsStart Then
			searchResultsStart = i
			ShowFiles(CInt(cbSubcategory.SelectedItem.TableId.ToString), CInt(cbGenre.SelectedItem.TableId.ToString), txSearch.Text, searchResultsStart)
		End If
	End Sub
	
	Private Sub BtBackClick(sender As Object, e As EventArgs)
		Dim i As Integer = MyClasses.SearchNextPage(searchResultsStart, searchResultsEnd, False)
		If i <> searchResultsStart Then
			searchResultsStart = i
			ShowFiles(CInt(cbSubcategory.SelectedItem.TableId.ToString), CInt(cbGenre.SelectedItem.TableId.ToString), txSearch.Text, searchResultsStart)
		End If
	End Sub
	
	''' <summary>
	''' The stored song_type is cbTrackType's SelectedIndex, so the order of that combo's items
	''' defines the stored values.
	''' </summary>
	Private Sub BChangeTypeClick(sender As Object, e As EventArgs)
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.ChangeType.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.ChangeType.Title")) = vbOK) Then
			If dtSearch.SelectedRows.Count > 0 Then
				For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step - 1
						' Ticks column 0 on each affected row. The RefreshFiles that follows
						' rebuilds the grid with that column False again.
						dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(0).Value = True
						Dim MyQuery As New MysqlClass
						Dim sSql As String = "UPDATE `songs` SET `song_type` = " & cbTrackType.SelectedIndex & " WHERE `ID` = " & Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value)
						MyQuery.SQLInsert(sSql)
						MyQuery = Nothing
						sSql = Nothing
				Next
			End If
		End If
		' RefreshFiles runs even when the dialog is cancelled or nothing is selected.
		RefreshFiles()
	End Sub
	
	Private Sub BChangeGenreClick(sender As Object, e As EventArgs)
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.ChangeGenre.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.ChangeGenre.Title")) = vbOK) Then
			If dtSearch.SelectedRows.Count > 0 Then
				For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step - 1
					Dim MyQuery As New MysqlClass
					' The genre ID comes from cbGenre2, which PopulateGenre2 leaves on its first
					' item when any genres exist.
					Dim sSql As String = "UPDATE `songs` SET `id_genre` = " & Integer.Parse(cbGenre2.SelectedItem.TableId.ToString) & " WHERE `ID` = " & Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value)
					MyQuery.SQLInsert(sSql)
					MyQuery = Nothing
					sSql = Nothing
				Next
			End If
		End If
		RefreshFiles()
	End Sub
	
	Private Sub BMoveTracksClick(sender As Object, e As EventArgs)
		If (MsgBox(Language.GetString(newLanguage, newFile, "confirmation.MoveTracks.Text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "confirmation.MoveTracks.Title")) = vbOK) Then
			' The move is skipped when the chosen destination category has no subcategories,
			' because then nothing is selected in cbSubcategory2.
			If dtSearch.SelectedRows.Count > 0 AndAlso cbSubcategory2.SelectedItem IsNot Nothing Then
				For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step - 1
					Dim MyQuery As New MysqlClass
					Dim sSql As String = "UPDATE `songs` SET `id_subcat` = " & Integer.Parse(cbSubcategory2.SelectedItem.TableId.ToString) & " WHERE `ID` = " & Integer.Parse(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(8).Value)
					MyQuery.SQLInsert(sSql)
					MyQuery = Nothing
					sSql = Nothing
				Next
			End If
		End If
		RefreshFiles()
	End Sub
	
	Private Sub BImportTrackClick(sender As Object, e As EventArgs)
		' A new TrackPlayer with no ID set is passed to the song editor for importing a single
		' track.
		Dim edit As New FormSongDetails
		edit.editSong = New TrackPlayer
		edit.Show(Me)
	End Sub
	
	Private Sub BImportFolderClick(sender As Object, e As EventArgs)
		FormMassImport.Show()
	End Sub
	
	Private Sub BEnableClick(sender As Object, e As EventArgs)
		EnableTrackz()
	End Sub
	
	Private Sub BDisableClick(sender As Object, e As EventArgs)
		DisableTrackz()
	End Sub
	
	Private Sub BDeleteClick(sender As Object, e As EventArgs)
		DeleteTracks()
	End Sub
	
	''' <summary>
	''' Opens the editor only when exactly one row is selected. It first stops and frees the CueSong
	''' channel.
	''' </summary>
	Private Sub EditToolStripMenuItemClick(sender As Object, e As EventArgs)
		If dtSearch.SelectedRows.Count = 1 Then
			Bass.BASS_ChannelStop(CueSong)
			Bass.BASS_StreamFree(CueSong)
			Dim edit As New FormSongDetails
			' Only the song ID from cell 8 is put on the TrackPlayer before it is handed to the
			' editor.
			Dim t As New TrackPlayer : t.TrackData.ID = CInt(dtSearch.SelectedRows(0).Cells(8).Value) : edit.editSong = t
			edit.Show(Me)
		End If
	End Sub
	
	Private Sub EnableToolStripMenuItemClick(sender As Object, e As EventArgs)
		EnableTrackz()
	End Sub
	
	Private Sub DisableToolStripMenuItemClick(sender As Object, e As EventArgs)
		DisableTrackz()
	End Sub
	
	Private Sub DeleteToolStripMenuItemClick(sender As Object, e As EventArgs)
		DeleteTracks()
	End Sub
	
	''' <summary>
	''' Double-clicking opens the editor only for songs whose enabled cell (7) is True.
	''' </summary>
	Private Sub DtSearchCellDoubleClick(sender As object, e As DataGridViewCellEventArgs)
		If dtSearch.SelectedRows.Count = 0 Then Exit Sub
		If dtSearch.SelectedRows(0).Cells(7).Value = True Then
			Bass.BASS_ChannelStop(CueSong)
			Bass.BASS_StreamFree(CueSong)
			Dim edit As New FormSongDetails
			Dim t As New TrackPlayer : t.TrackData.ID = CInt(dtSearch.SelectedRows(0).Cells(8).Value) : edit.editSong = t
			edit.Show(Me)
		End If
	End Sub
	
	Private Sub SelectAllToolStripMenuItemClick(sender As Object, e As EventArgs)
		For i As Integer = 0 To dtSearch.Rows.Count - 1
			dtSearch.Rows(i).Selected = True
		Next
	End Sub
	
	''' <summary>
	''' Flips the selection state of every row in the current page.
	''' </summary>
	Private Sub InverseSelectionToolStripMenuItemClick(sender As Object, e As EventArgs)
		For i As Integer = 0 To dtSearch.Rows.Count - 1
			If dtSearch.Rows(i).Selected = False Then
				dtSearch.Rows(i).Selected = True
			Else
				dtSearch.Rows(i).Selected = False
			End If
		Next
	End Sub
	
	Private Sub BCloseClick(sender As Object, e As EventArgs)
		Me.Close
	End Sub
End Class
