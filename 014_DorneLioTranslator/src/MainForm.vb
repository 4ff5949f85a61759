' Edits the translations of an XML language file in a grid and saves them to a folder for each
' language. Opening a file fills the grid from its Settings table with a key and the original text
' for each row. LoadData then fills the translation column from any file already saved under
' Languages\<language name>. Choosing a language in the combo box sets the shared
' TranslatedLanguage and TranslatedCulture fields and reloads that column, so the save folder and
' the Culture row follow the current selection. Composer mode unlocks the key and original columns
' and the buttons that add and remove rows.
Imports System.Globalization
Imports System.IO
Imports System.Data
Imports System.Threading
Imports System.Windows.Forms

Public Partial Class MainForm
	''' <summary>
	''' Path of the opened file. Its file name is used both to find an existing translation and as
	''' the default save name.
	''' </summary>
	Dim _origFile As String
	''' <summary>
	''' TranslatedLanguage is the culture's English name and doubles as a folder name.
	''' TranslatedCulture is the culture code, e.g. "en-US" for "English (United States)".
	''' </summary>
	Dim TranslatedLanguage, TranslatedCulture As String
	
	Public Sub New()
		InitializeComponent()
		dtTranslations.DoubleBuffered(True)
	End Sub
	
	Private Sub MainFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

		' Compared with each listed culture's English name below, so the user's own culture is
		' preselected.
		Dim currentLanguage As String = System.Threading.Thread.CurrentThread.CurrentCulture.EnglishName
		
		dtTranslations.Columns(1).ReadOnly = True
		dtTranslations.Columns(2).ReadOnly = True		
		button1.Enabled = False
		button2.Enabled = False
		
		Try
			
			' Neutral cultures such as "en" are skipped, so only specific ones like "en-US" are
			' listed. Setting SelectedIndex below raises CbLangSelectedIndexChanged, which sets
			' the translation fields before any file is opened.
			For Each culture As System.Globalization.CultureInfo In System.Globalization.CultureInfo.GetCultures(CultureTypes.AllCultures)
                 If Not culture.IsNeutralCulture Then
                 	cbLang.Items.Add(New LangCodes(culture.Name,culture.EnglishName))
                 End If
           	Next
			
			If cbLang.Items.Count > 0 Then
				
				For n As Integer = 0 To cbLang.Items.Count - 1
					If (DirectCast(cbLang.Items(n), LangCodes).langName = currentLanguage) Then
						cbLang.SelectedIndex = n
						Exit For
					End If
					
				Next					
			End If			
		
		Catch ex As Exception
			'can't write to log!
		End Try

		
	End Sub
	
	Private Sub LoadFile(languageFile As String)
		
		Dim ds As Data.DataSet = New DataSet ()		
		
		ds.ReadXml (languageFile)
		' Each Settings row becomes a grid row: column 0 holds a 1-based counter, column 1 the
		' first item (the key), column 2 the second item (the original text) and column 3 an empty
		' translation.
		dtTranslations.Rows.Clear()
		
		For n As Integer = 0 To ds.Tables("Settings").Rows.Count - 1
			dtTranslations.Rows.Add(New String() {CStr(n + 1), ds.Tables("Settings").Rows(n).Item(0).ToString, ds.Tables("Settings").Rows(n).Item(1).ToString, ""})
		Next
		
	End Sub	
	
	''' <summary>
	''' Writes each row's key and translation to the chosen file with one Settings.SetSetting call
	''' per row. A failure on one row is shown, and the loop goes on with the next row.
	''' </summary>
	Private Function SaveLanguage(newFilename As String) As Boolean
		Dim _EmptyFields As Boolean
		
		For X As Integer = 0 To dtTranslations.Rows.Count - 1
			Try
				' Only a Nothing cell counts as empty. It is still written as an empty string, so
				' the key is present in the output.
				If dtTranslations.Rows(X).Cells(3).Value Is Nothing Then
					Settings.SetSetting(newFilename, dtTranslations.Rows(X).Cells(1).Value.ToString, "")
					_EmptyFields = True
					Continue For
				End If
				
				Settings.SetSetting(newFilename, dtTranslations.Rows(X).Cells(1).Value.ToString, dtTranslations.Rows(X).Cells(3).Value.ToString)
				
			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
		Next
		
		If _EmptyFields = True Then
			MsgBox("Empty field(s) found. Errors can occur when using this language file!")
		End If
			
	End Function
	
	Sub ExitToolStripMenuItemClick(sender As Object, e As EventArgs) Handles exitToolStripMenuItem.Click			
		Me.Close
	End Sub
	
	Sub OpenToolStripMenuItemClick(sender As Object, e As EventArgs) Handles openToolStripMenuItem.Click
		
		Try					
			With openFileDialog1				
				.InitialDirectory = Application.StartupPath & "\Languages"
				.DefaultExt = ".xml"
				.Filter = "XML Language File (*.lng)|*.xml"
			End With	
			 
			If (openFileDialog1.ShowDialog() = DialogResult.OK) Then 
				_origFile = openFileDialog1.FileName
				lbFilename.Text = _origFile
				LoadFile(_origFile)			
				LoadData()
			End If
		
		Catch ex As Exception
			MsgBox(ex.Message & ": " & ex.StackTrace)
		End Try
					
	End Sub
	
	Sub SaveToolStripMenuItemClick(sender As Object, e As EventArgs) Handles saveToolStripMenuItem.Click			
		
		If dtTranslations.Rows.Count > 0 Then
			Try
				' The folder is created before the dialog opens, so InitialDirectory points at a
				' path that exists.
				If Directory.Exists(Application.StartupPath & "\Languages\" & TranslatedLanguage) = False Then
					Directory.CreateDirectory(Application.StartupPath & "\Languages\" & TranslatedLanguage)
				End If
				
				With saveFileDialog1
					.InitialDirectory = Application.StartupPath & "\Languages\" & TranslatedLanguage
					.DefaultExt = ".xml"
					' The default name is the opened file's name, so a save lands where LoadData
					' looks for it later.
					.FileName = Path.GetFileNameWithoutExtension(_origFile)
					.Filter = "XML Language File (*.xml)|*.xml"
				End With				
				If (saveFileDialog1.ShowDialog() = DialogResult.OK) Then 
					SaveLanguage(saveFileDialog1.FileName)
				End If
			
			Catch ex As Exception
				MsgBox("Save Error " & ex.Message)
			End Try
		End If
		
	End Sub
	
	Private Sub LoadData()
		
		' A translation is looked for at Languages\<language name>\<opened file name>. If it
		' exists, column 3 is read from it key by key; otherwise column 3 is cleared. In both
		' branches the row keyed "Culture" is overwritten with the selected culture code.
		If File.Exists(Application.StartupPath & "\Languages\" & TranslatedLanguage & "\" & Path.GetFileName(_origFile)) = True Then
			For i As Integer = 0 To dtTranslations.Rows.Count - 1
				 dtTranslations.Rows(i).Cells(3).Value = Settings.GetSetting(Application.StartupPath & "\Languages\" & TranslatedLanguage & "\" & Path.GetFileName(_origFile), CStr(dtTranslations.Rows(i).Cells(1).Value))
				If dtTranslations.Rows(i).Cells(1).Value.ToString = "Culture" Then
					dtTranslations.Rows(i).Cells(3).Value = TranslatedCulture
				End If
			Next
		Else
			For i As Integer = 0 To dtTranslations.Rows.Count - 1
				dtTranslations.Rows(i).Cells(3).Value = Nothing
				If dtTranslations.Rows(i).Cells(1).Value.ToString = "Culture" Then
					dtTranslations.Rows(i).Cells(3).Value = TranslatedCulture
				End If
			Next
		End If
	End Sub			
	
	Sub CbLangSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLang.SelectedIndexChanged			
		TranslatedLanguage = DirectCast(cbLang.SelectedItem, LangCodes).langName
		TranslatedCulture = DirectCast(cbLang.SelectedItem, LangCodes).langCulture
		txCulture.Text = TranslatedCulture
		LoadData()
	End Sub
					
	Class LangCodes
		Public langCulture As String
		Public langName As String
		
		Public Sub New(lCulture As String, lName As String)
			langCulture= lCulture
			langName= lName
		End Sub
		
		''' <summary>
		''' The combo box displays this English name.
		''' </summary>
		Public Overrides Function ToString() As String
			Return langName
		End Function
	End Class		
	
	Sub Button1Click(sender As Object, e As EventArgs) Handles button1.Click
		' Adds a row numbered one past the current count, with empty key, original and
		' translation.
		dtTranslations.Rows.Add(New String() {CStr(dtTranslations.Rows.Count + 1), "", "", ""})					
	End Sub
	
	Sub Button2Click(sender As Object, e As EventArgs) Handles button2.Click
		If dtTranslations.Rows.Count > 0 Then
			dtTranslations.Rows.RemoveAt(dtTranslations.SelectedRows(0).Index)
		End If
	End Sub
	
	Sub Button3Click(sender As Object, e As EventArgs) Handles button3.Click
	
		' Copies the original text in column 2 into the translation column, starting at the second
		' row.
		For i As Integer = 1 To dtTranslations.Rows.Count -1 		
			dtTranslations.Rows(i).Cells(3).Value = dtTranslations.Rows(i).Cells(2).Value				
		Next
	
	End Sub
	
	Sub MenuComposerModeClick(sender As Object, e As EventArgs) Handles menuComposerMode.Click
		
		' Switching off restores the same locked state that MainFormLoad sets at startup.
		If menuComposerMode.Checked = True then
			menuComposerMode.Checked = False
			dtTranslations.Columns(1).ReadOnly = True
			dtTranslations.Columns(2).ReadOnly = True		
			button1.Enabled = False
			button2.Enabled = False
		Else
			menuComposerMode.Checked = True
			dtTranslations.Columns(1).ReadOnly = False
			dtTranslations.Columns(2).ReadOnly = False
			button1.Enabled = True
			button2.Enabled = True
		End If
								
	End Sub
	
	Sub AboutToolStripMenuItemClick(sender As Object, e As EventArgs) Handles aboutToolStripMenuItem.Click
		MsgBox("DorneLio Translator Utility - Written by John Sample.", MsgBoxStyle.Information, "About DorneLio Translator")
	End Sub
	
	Sub AlwaysOnTopToolStripMenuItemClick(sender As Object, e As EventArgs) Handles alwaysOnTopToolStripMenuItem.Click
		
		' The menu check mark and the form's TopMost flag are switched together, so they stay in
		' step.
		If alwaysOnTopToolStripMenuItem.Checked = True
			alwaysOnTopToolStripMenuItem.Checked = False
			Me.TopMost = False
		Else
			alwaysOnTopToolStripMenuItem.Checked = True
			Me.TopMost = True
		End If			
		
	End Sub				
	

End Class
	
