' Builds play-history reports from the database as an HTML table or a semicolon-separated CSV
' file. On load the form reads connection settings and fills the category and genre lists, each
' led by an "Any" entry with ID 0, and picking a category refills the subcategory list. Generating
' turns the checked date, type, category, subcategory and genre filters into a WHERE clause,
' writes the result to a fixed file in the startup folder's "report templates" directory and shows
' it in webPreview. Saving copies that generated file to a path the user picks, so a report must
' be generated first.
Imports System.Globalization
Imports System.IO
Public Partial Class MainForm
	Public Sub New()
		' The culture is pinned to en-US with a dot decimal separator before the form is built, so
		' numbers turned into text on this thread, such as values concatenated into the SQL and
		' the CSV, do not follow the user's regional format.
		Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
		Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
		InitializeComponent()
	End Sub
	
	Dim MyClasses As New Classes
	
	Public Sub MainFormLoad(ByVal sender As Object, ByVal e As EventArgs)
		cbDays.SelectedIndex = 0
		
		' Registers the BASS.NET library, whose Utils.FixTimespan formats the duration column in
		' GenerateReport.
		Un4seen.Bass.BassNet.Registration("licensee@mail.example", "YOUR-BASS-REGISTRATION-KEY")

		' Connection settings are set before the Populate calls below, which run queries through
		' MysqlClass.
		ModuleSettings.DbServer = GetSetting("DbServer")
		ModuleSettings.DbName = GetSetting("DbName")
		ModuleSettings.DbUsername = GetSetting("DbUsername")
		ModuleSettings.DbPass = GetSetting("DbPass")
		
		PopulateCategories
		PopulateGenre
		
		' Setting SelectedIndex to 0 on an empty combo box would throw, so an empty list is left
		' unselected.
		If cbsType.Items.Count > 0 Then
			cbsType.SelectedIndex = 0
		End If
		
		If cbOutFormat.Items.Count > 0 Then
			cbOutFormat.SelectedIndex = 0
		End If
	End Sub
	
	''' <summary>
	''' Fills cbCategory with an "Any Category" entry of ID 0 followed by one TableData per category
	''' row in ID order, then selects the first entry. Rows are read from the "myquery" table of the
	''' query object's ds, MaxRows of them.
	''' </summary>
	Private Function PopulateCategories() As Boolean
		'' categories
		cbCategory.Items.Clear
		cbCategory.Items.Add(New Classes.TableData(CInt("0"), "Any Category"))
		Dim myquery1 As New MysqlClass
		Dim sql As String = "SELECT ID, name FROM category ORDER BY ID ASC"
		
		myquery1.MysqlQuery(sql)
		Dim i As Integer
		For i = 0 To myquery1.MaxRows - 1
			cbCategory.Items.Add(New Classes.TableData(CInt(myquery1.ds.Tables("myquery").Rows(i).Item("ID")), CStr(myquery1.ds.Tables("myquery").Rows(i).Item("name"))))
		Next
		
		If cbCategory.Items.Count > 0 Then
			cbCategory.SelectedIndex = 0
		End If
		
		Return False
	End Function
	
	''' <summary>
	''' Rebuilds cbSubcategory for category sid. An sid of 0, the "Any Category" entry, leaves only
	''' the "Any Subcategory" placeholder; any other sid adds that category's subcategories after
	''' the placeholder, sorted by name.
	''' </summary>
	Private Function PopulateSubcategory(ByVal sid As Integer) As Boolean
		
		If sid = 0 Then
			cbSubcategory.Items.Clear
			cbSubcategory.Items.Add(New Classes.TableData(CInt("0"), "Any Subcategory"))
		Else
			'' subcategories
			cbSubcategory.Items.Clear
			cbSubcategory.Items.Add(New Classes.TableData(CInt("0"), "Any Subcategory"))
			Dim myquery As New MysqlClass
			Dim sql As String = "SELECT ID, name FROM subcategory WHERE parentid = " & sid & " ORDER BY name ASC"
			
			myquery.MysqlQuery(sql)
			Dim i As Integer
			
			For i = 0 To myquery.MaxRows - 1
				cbSubcategory.Items.Add(New Classes.TableData(CInt(myquery.ds.Tables("myquery").Rows(i).Item("ID")), CStr(myquery.ds.Tables("myquery").Rows(i).Item("name"))))
			Next
		End If
		
		
		Return False
	End Function
	
	''' <summary>
	''' Fills cbGenre with "Any Genre" (ID 0) followed by the genres sorted by name, then selects
	''' the first entry.
	''' </summary>
	Private Function PopulateGenre() As Boolean
		'' genres
		Dim i As Integer
		Dim sql As String
		
		cbGenre.Items.Clear
		cbGenre.Items.Add(New Classes.TableData(CInt("0"), "Any Genre"))
		
		Dim myquery As New MysqlClass
		sql = "SELECT ID, name FROM genre ORDER BY name ASC"
		
		myquery.MysqlQuery(sql)
		If myquery.MaxRows > 0 Then
			For i = 0 To myquery.MaxRows - 1
				cbGenre.Items.Add(New Classes.TableData(CInt(myquery.ds.Tables("myquery").Rows(i).Item("ID")), CStr(myquery.ds.Tables("myquery").Rows(i).Item("name"))))
			Next
		End If
		
		If cbGenre.Items.Count > 0 Then
			cbGenre.SelectedIndex = 0
		End If
		
		Return False
	End Function
	
	''' <summary>
	''' Reads the whole file as text. On any exception it shows the message in a box and returns
	''' Nothing rather than throwing.
	''' </summary>
	Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
		Dim strContents As String
		Dim objReader As StreamReader
		strContents = Nothing
		
		Try
			objReader = New StreamReader(FullPath)
			strContents = objReader.ReadToEnd()
			objReader.Close
			objReader.Dispose
		Catch Ex As Exception
			MsgBox(Ex.Message)
		End Try
		
		Return strContents
	End Function
	
	''' <summary>
	''' Writes strData to FullPath, replacing an existing file. Returns True only when writing and
	''' closing succeed; a failure is shown in a message box and gives False.
	''' </summary>
	Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
		Dim bAns As Boolean = False
		Dim objReader As StreamWriter
		
		Try
			objReader = New StreamWriter(FullPath)
			objReader.Write(strData)
			objReader.Close
			objReader.Dispose
			bAns = True
		Catch Ex As Exception
			MsgBox(Ex.Message)
		End Try
		
		Return bAns
	End Function
	
	''' <summary>
	''' Builds the report for the current filters and output format (index 0 HTML, index 1 CSV),
	''' writes it to report.html or report.csv in the "report templates" folder and points
	''' webPreview at that file.
	''' </summary>
	Private Function GenerateReport() As Boolean
		webPreview.Refresh
		Dim Result As Boolean
		Dim myquery As MysqlClass
		Dim sql As String
		Dim html As String = Nothing
		Dim i As Integer
		
		' Only HTML gets a header row. Its cells follow the same checkbox order as the data cells
		' below so the columns line up, with Date/Time always first; CSV output has no header
		' line.
		Select Case cbOutFormat.SelectedIndex
			Case 0
				html = html & "<tr>" & Environment.NewLine
				html = html & "   <td><div align='center' class='head_style'>Date/Time Played</div></td>" & Environment.NewLine
				
				If ckArtist.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Artist</div></td>" & Environment.NewLine
				End If
				
				If ckTitle.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Song Title</div></td>" & Environment.NewLine
				End If
				
				If ckDuration.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Duration</div></td>" & Environment.NewLine
				End If
				
				If ckAlbum.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Album</div></td>" & Environment.NewLine
				End If
				
				If ckComposer.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Composer</div></td>" & Environment.NewLine
				End If
				
				If ckYear.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Year</div></td>" & Environment.NewLine
				End If
				
				If ckPublisher.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Publisher</div></td>" & Environment.NewLine
				End If
				
				If ckCopyright.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>Copyright</div></td>" & Environment.NewLine
				End If
				
				If ckISRC.Checked = true Then
					html = html & "   <td><div align='center' class='head_style'>ISRC</div></td>" & Environment.NewLine
				End If
				
				html = html & "</tr>" & Environment.NewLine
			Case 1
		End Select
		
		'' DB STUFF
		myquery = New MysqlClass
		sql = Nothing
		Dim mainparams As String
		mainparams = Nothing
		
		' A condition that holds for every positive ID, so each optional filter below can simply
		' append " AND ...".
		mainparams = "ID > 0"
		
		If dpStart.Checked = True Then
			' The picker's display text becomes the SQL literal, so its format must be one the
			' database can compare with date_played.
			mainparams = mainparams & " AND date_played >= '" & dpStart.Text & "'"
		End If
		
		If dpEnd.Checked = True Then
			mainparams = mainparams & " AND date_played <= '" & dpEnd.Text & "'"
		End If
		
		If cbsType.SelectedIndex > 0 Then
			' Index 0 means any type; later indexes map to one lower, so index 2 filters song_type
			' = 1.
			mainparams = mainparams & " AND song_type = " & cbsType.SelectedIndex - 1
		End If
		
		' A specific category (TableId above 0) with "Any Subcategory" selected expands to every
		' subcategory of that category. A category with no subcategories adds no subcategory
		' filter at all.
		If cbCategory.SelectedItem.TableId.ToString > 0 And cbSubcategory.Items.Count > 0 Then
			If cbSubcategory.SelectedIndex = 0 Then
				Dim temp_final As String = Nothing
				Dim myquery2 As MysqlClass
				Dim l As Integer
				myquery2 = New MysqlClass
				Dim sql2 As String = "SELECT ID FROM subcategory WHERE parentid = " & cbCategory.SelectedItem.TableId.ToString
				myquery2.MysqlQuery(sql2)
				If myquery2.MaxRows > 0 Then
					For l = 0 To myquery2.MaxRows - 1
						temp_final += " OR id_subcat = " & myquery2.ds.Tables("myquery").Rows(l).Item("ID")
					Next
					' For subcategories 4 and 7, temp_final is " OR id_subcat = 4 OR id_subcat =
					' 7"; Remove(0, 4) strips the leading " OR ", giving "AND (id_subcat = 4 OR
					' id_subcat = 7)".
					mainparams = mainparams & " AND (" & temp_final.Remove(0, 4) & ")"
				End If
			Else
				mainparams = mainparams & " AND id_subcat = " & cbSubcategory.SelectedItem.TableId.ToString
			End If			
		End If
		
		' Index 0 is "Any Genre", which adds no filter.
		If cbGenre.SelectedIndex > 0 Then
			mainparams = mainparams & " AND id_genre = " & cbGenre.SelectedItem.TableId.ToString
		End If
		
		sql = "SELECT ID, date_played, id_subcat, id_genre, duration, artist, title, album, composer, year, publisher, copyright, isrc FROM history WHERE " & mainparams & " ORDER BY date_played ASC"
		myquery.MysqlQuery(sql)
		
		Dim htmlcontent As String = Nothing
		
		' The header row goes in before the data rows; for CSV, html is still Nothing and nothing
		' is added.
		If cbOutFormat.SelectedIndex = 0 Then
			htmlcontent = htmlcontent & html
		End If
		
		If myquery.MaxRows > 0 Then
			For i = 0 To myquery.MaxRows - 1
				Select Case cbOutFormat.SelectedIndex
					Case 0
						htmlcontent += "<tr>" & Environment.NewLine
						htmlcontent += "   <td nowrap='nowrap'><div align='center'>" & myquery.ds.Tables("myquery").Rows(i).Item("date_played") & "</div></td>" & Environment.NewLine
						
						If ckArtist.Checked = true Then
							htmlcontent += "   <td nowrap='nowrap'>" & myquery.ds.Tables("myquery").Rows(i).Item("artist") & "</td>" & Environment.NewLine
						End If
						
						If ckTitle.Checked = true Then
							htmlcontent += "   <td nowrap='nowrap'>" & myquery.ds.Tables("myquery").Rows(i).Item("title") & "</td>" & Environment.NewLine
						End If
						
						If ckDuration.Checked = true Then
							' The duration column is divided by 1000 before formatting, e.g.
							' 215000 becomes 215 seconds.
							htmlcontent += "   <td><div align='center'>" & Un4seen.Bass.Utils.FixTimespan(myquery.ds.Tables("myquery").Rows(i).Item("duration")/1000, "HHMMSS") & "</div></td>" & Environment.NewLine
						End If
						
						If ckAlbum.Checked = true Then
							htmlcontent += "   <td>" & myquery.ds.Tables("myquery").Rows(i).Item("album") & "</td>" & Environment.NewLine
						End If
						
						If ckComposer.Checked = true Then
							htmlcontent += "   <td>" & myquery.ds.Tables("myquery").Rows(i).Item("composer") & "</td>" & Environment.NewLine
						End If
						
						If ckYear.Checked = true Then
							htmlcontent += "   <td><div align='center'>" & myquery.ds.Tables("myquery").Rows(i).Item("year") & "</div></td>" & Environment.NewLine
						End If
						
						If ckPublisher.Checked = true Then
							htmlcontent += "   <td>" & myquery.ds.Tables("myquery").Rows(i).Item("publisher") & "</td>" & Environment.NewLine
						End If
						
						If ckCopyright.Checked = true Then
							htmlcontent += "   <td>" & myquery.ds.Tables("myquery").Rows(i).Item("copyright") & "</td>" & Environment.NewLine
						End If
						
						If ckISRC.Checked = true Then
							htmlcontent += "   <td>" & myquery.ds.Tables("myquery").Rows(i).Item("isrc") & "</td>" & Environment.NewLine
						End If
						
						htmlcontent += "</tr>" & Environment.NewLine
						
					Case 1
						' Each CSV field is followed by ";", including the last, and the line then
						' ends with a newline; with only Artist checked a line reads
						' "date;artist;".
						htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("date_played") & ";"
						
						If ckArtist.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("artist") & ";"
						End If
						
						If ckTitle.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("title") & ";"
						End If
						
						If ckDuration.Checked = true Then
							htmlcontent += Un4seen.Bass.Utils.FixTimespan(myquery.ds.Tables("myquery").Rows(i).Item("duration")/1000, "HHMMSS") & ";"
						End If
						
						If ckAlbum.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("album") & ";"
						End If
						
						If ckComposer.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("composer") & ";"
						End If
						
						If ckYear.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("year") & ";"
						End If
						
						If ckPublisher.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("publisher") & ";"
						End If
						
						If ckCopyright.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("copyright") & ";"
						End If
						
						If ckISRC.Checked = true Then
							htmlcontent += myquery.ds.Tables("myquery").Rows(i).Item("isrc") & ";"
						End If
						
						htmlcontent += Environment.NewLine
				End Select
			Next
			
			Select Case cbOutFormat.SelectedIndex
				Case 0
					Dim d As String
					' The template's "{tablecontent}" placeholder receives the header and data
					' rows, so the template supplies the surrounding table markup and styles such
					' as head_style.
					d = GetFileContents(Application.StartupPath & "\report templates\ReportTemplate.txt")
					d = d.Replace("{tablecontent}", htmlcontent)
					
					SaveTextToFile(d, Application.StartupPath & "\report templates\report.html")
					webPreview.Url = New Uri(Application.StartupPath & "\report templates\report.html")
					
					d = Nothing
			
				Case 1
					SaveTextToFile(htmlcontent, Application.StartupPath & "\report templates\report.csv")
					webPreview.Url = New Uri(Application.StartupPath & "\report templates\report.csv")
			End Select
			' Save is enabled only after a report with rows has been written, since BSaveClick
			' copies that file.
			bSave.Enabled = True
		Else
			Select Case cbOutFormat.SelectedIndex
				Case 0
					' With no rows, a plain message replaces the report file and Save is disabled.
					SaveTextToFile("No results to display!", Application.StartupPath & "\report templates\report.html")
					webPreview.Url = New Uri(Application.StartupPath & "\report templates\report.html")
				Case 1
					SaveTextToFile("No results to display!", Application.StartupPath & "\report templates\report.csv")
					webPreview.Url = New Uri(Application.StartupPath & "\report templates\report.csv")
			End Select
			bSave.Enabled = False
		End If
		
		Return Result
	End Function
	
	Public Sub CbCategorySelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
		' Choosing a category rebuilds its subcategory list and resets it to "Any Subcategory",
		' which GenerateReport reads as "all subcategories of this category".
		PopulateSubcategory(CInt(cbCategory.SelectedItem.TableId.ToString))
		
		If cbSubcategory.Items.Count > 0 Then
			cbSubcategory.SelectedIndex = 0
		End If
	End Sub
	
	Public Sub BCancelClick(ByVal sender As Object, ByVal e As EventArgs)
		Me.Close
	End Sub
	
	Public Sub BGenerateClick(ByVal sender As Object, ByVal e As EventArgs)
		GenerateReport
	End Sub
	
	''' <summary>
	''' Copies the file last written by GenerateReport, chosen by the current output format; nothing
	''' is regenerated here, so the copy reflects the filters at the last Generate.
	''' </summary>
	Public Sub BSaveClick(ByVal sender As Object, ByVal e As EventArgs)
		Dim Filename As String = Nothing
		Dim SaveFileName As String = Nothing
		
		If dpStart.Checked = True And dpEnd.Checked = True Then
			' The suggested name joins both picker texts; colons are replaced because Windows file
			' names cannot contain them, e.g. "10:30" becomes "10-30". With either date unchecked
			' the name is left empty.
			SaveFileName = dpStart.Text.Replace(":", "-") & " - " & dpEnd.Text.Replace(":", "-")
		Else
			SaveFileName = Nothing
		End If
		
		Select Case cbOutFormat.SelectedIndex
			Case 0
				With saveFileDialog1
					.FileName = SaveFileName
					.InitialDirectory = Application.StartupPath & "\reports"
					.DefaultExt = ".html"
					.Filter = "Hypertext Markup Language (*.html)|*.html"
				End With
				Filename = Application.StartupPath & "\report templates\report.html"
			Case 1
				With saveFileDialog1
					.FileName = SaveFileName
					.InitialDirectory = Application.StartupPath & "\reports"
					.DefaultExt = ".csv"
					.Filter = "Comma Separated Values (*.csv)|*.csv"
				End With
				Filename = Application.StartupPath & "\report templates\report.csv"
		End Select
		
		If saveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			Try
				' If no report exists for the current format, the dialog's result is ignored
				' without a message. An existing target file is overwritten.
				If IO.File.Exists(Filename) = True Then
					IO.File.Copy(Filename, saveFileDialog1.FileName, True)
				End If
			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
		End If
	End Sub
End Class
