' Builds play-history reports from HTML templates kept in the startup folder's templates\reports
' directory. Picking a template loads it into a hidden browser so its META tags can set the query,
' the sort fields, the type map, the date mode and a description. Generating packs the filters
' into a ReportData and passes it to a background worker. The worker fills the template's
' placeholders, runs the query and renders rows as an HTML table, CSV or caret-delimited text into
' the shared wResult field. The completion handler shows that result in the preview, which Save
' and Print then use.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class MainForm
	Private ReadOnly cUtils As New ClassUtils
	''' <summary>
	''' Each template is an .html file in this folder, named by its entry in lsTemplates without the
	''' extension.
	''' </summary>
	Private ReadOnly TemplatesPath As String = Application.StartupPath & "\" & "templates" & "\" & "reports"
	''' <summary>
	''' Set from the selected template's "query" META tag; it may hold %where% and %orderby%
	''' placeholders that DoWork fills.
	''' </summary>
	Private templateQuery As String = ""
	''' <summary>
	''' Written on the worker thread by DoWork and read on the UI thread in RunWorkerCompleted;
	''' Nothing there means DoWork got no argument.
	''' </summary>
	Private wResult As String = Nothing
	''' <summary>
	''' Copied from CKNumberItems before the worker starts; when True every output format gets a
	''' leading running-number column.
	''' </summary>
	Private ItemNumber As Boolean = True

	Private Sub MainForm_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load

		Vars.db_Server = Settings.Item("settings_database", "DbServer", "127.0.0.1")
		Vars.db_Name = Settings.Item("settings_database", "DbName", "dornelio2")
		Vars.db_User = Settings.Item("settings_database", "DbUsername", "root")
		Vars.db_Pass = Settings.Item("settings_database", "DbPass", "")
		' CBool throws if the stored SSL text is not a boolean or numeric string, which would stop
		' the form from loading.
		Vars.SSL = CBool(Settings.Item("settings_database", "SSL", "False"))

		lsTemplates.Items.AddRange(cUtils.GetTemplates(TemplatesPath).ToArray())
		' Selecting the first template raises SelectedIndexChanged, which parses that template's
		' META tags.
		If lsTemplates.Items.Count > 0 Then lsTemplates.SelectedIndex = 0
		cbSortBy.SelectedIndex = 0
		cbSortType.SelectedIndex = 0
		cbReportFormat.SelectedIndex = 0
	End Sub

	Private Sub LSTemplates_SelectedIndexChanged_1(sender As System.Object, e As EventArgs) Handles lsTemplates.SelectedIndexChanged
		' Blanking the hidden browser and writing the file into a fresh document lets the
		' template's META tags be read through the DOM without any navigation.
		wbPreload.Navigate("about:blank")
		wbPreload.Document.OpenNew(False)
		wbPreload.Document.Write(cUtils.ReadFile(TemplatesPath & "\" & lsTemplates.SelectedItem.ToString & ".html"))
		wbPreload.Refresh()

		' Sorting starts with a single "-" entry and stays disabled; "-" later means no ORDER BY
		' clause unless a sortby tag replaces it.
		cbSortBy.Items.Clear()
		cbSortBy.Items.Add(New ClassUtils.DbData("-", "-"))
		cbSortBy.Enabled = False
		cbSortType.Enabled = False

		' Type-map entries from the previous template are cleared so they don't carry over.
		cUtils.TrackTypesList.Clear()
		templateQuery = ""
		Dim templateDesc As String = ""
		If Not wbPreload.Document Is Nothing Then
			Dim Meta As HtmlElementCollection = wbPreload.Document.GetElementsByTagName("META")
			For Each Met As HtmlElement In Meta
				Dim metName As String = Met.GetAttribute("name")
				If Not metName Is Nothing And metName.Length > 0 Then
					' Tag names are matched case-insensitively; tags with other names are ignored.
					Select Case metName.ToLower()
						Case "sortby"
							cbSortBy.Items.Clear()
							' Content is a ';'-separated list of '='-pairs, and line breaks are
							' removed first; "a=b" becomes DbData("b", "a"), so the parts go in
							' swapped order.
							Dim ListItems As String() = Met.GetAttribute("content").Replace(vbNewLine, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
							Dim Itm As Integer = 0
							Do While Itm < ListItems.Length
								Dim pair As String() = ListItems(Itm).Split(New Char() {"="c}, StringSplitOptions.RemoveEmptyEntries)
								Try
									' An entry with no '=' yields a one-element array, so pair(1)
									' throws; the error is shown and only that entry is skipped.
									cbSortBy.Items.Add(New ClassUtils.DbData(pair(1), pair(0)))
								Catch ex As Exception
									MsgBox(ex.Message, MsgBoxStyle.Critical, "Template Error!")
								End Try
								Itm += 1
							Loop
							cbSortBy.Enabled = True
							cbSortType.Enabled = True
						Case "query"
							templateQuery = ""
							templateQuery = Met.GetAttribute("content")
						Case "description"
							templateDesc = Met.GetAttribute("content")
						Case "typemap"
							Dim ListItems As String() = Met.GetAttribute("content").Replace(vbNewLine, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
							For Each Itm As String In ListItems
								' Each ';'-separated entry is stored as-is in
								' cUtils.TrackTypesList.
								cUtils.TrackTypesList.Add(Itm.Replace(vbNewLine, ""))
							Next
						Case "date_selection"
							Dim ListItems As String() = Met.GetAttribute("content").Replace(vbNewLine, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
							For Each Itm As String In ListItems
								' Entries apply in order, so the last one wins; a template without
								' this tag leaves the date pickers as the previous template set
								' them.
								Select Case Itm
									Case "single"
										dpStart.Enabled = True
										dpStart.Value = DateTime.Now
										dpEnd.Enabled = False
										lbFromDate.Text = "Report Date"
									Case "period"
										dpStart.Enabled = True
										dpEnd.Enabled = True
										lbFromDate.Text = "From Date"
										' Period mode preselects a range starting one month before
										' today.
										dpStart.Value = DateTime.Now.AddMonths(-1)
									Case Else
										dpStart.Enabled = False
										dpEnd.Enabled = False
										lbFromDate.Text = "From Date"
								End Select
							Next
					End Select
				End If
			Next

			webPreview.Navigate("about:blank")
			webPreview.Document.OpenNew(False)
			Dim previewHTML As String = "<HTML><BODY><h3 style=""font-family: Verdana, Arial, Helvetica, sans-serif;font-size: 16px;color: #274560;text-align:center;"">DorneLio Reports</h3><br />" &
										"<p style=""border:#C7DCE2 1px solid;padding:5px;font-family: Verdana, Arial, Helvetica, sans-serif;font-size: 12px;color: #000000;text-align:center;"">" & templateDesc &
										"<br /><strong>Please set filters if needed and press generate button to create the report.</strong></p></BODY></HTML>"
			webPreview.Document.Write(previewHTML)
			webPreview.Refresh()
			' The type filter reaches the SQL only through %where%, so a template without it
			' forces "all tracks" and locks the type checkboxes.
			If Not templateQuery.Contains("%where%") Then
				ckAllTracks.Checked = True
				grTypes.Enabled = False
			Else
				grTypes.Enabled = True
			End If
			If cbSortBy.Items.Count > 0 Then cbSortBy.SelectedIndex = 0
			' Print and Save stay off until a report is generated for the newly chosen template.
			butPrint.Enabled = False
			butSave.Enabled = False
		End If

	End Sub


	''' <summary>
	''' Checking "all tracks" clears every specific type, and checking any specific type clears "all
	''' tracks". Unchecking never re-checks anything, so all boxes can end up empty.
	''' </summary>
	Private Sub CKAllTracks_CheckedChanged(sender As Object, e As EventArgs) Handles ckAllTracks.CheckedChanged
		If ckAllTracks.Checked Then
			ckMusic.Checked = False
			ckJingle.Checked = False
			ckSweeper.Checked = False
			ckVT.Checked = False
			ckCommercial.Checked = False
			ckInternetStream.Checked = False
			ckRequests.Checked = False
		End If
	End Sub

	Private Sub CKMusic_CheckedChanged(sender As Object, e As EventArgs) Handles ckMusic.CheckedChanged
		If ckMusic.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKJingle_CheckedChanged(sender As Object, e As EventArgs) Handles ckJingle.CheckedChanged
		If ckJingle.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKSweeper_CheckedChanged(sender As Object, e As EventArgs) Handles ckSweeper.CheckedChanged
		If ckSweeper.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKVT_CheckedChanged(sender As Object, e As EventArgs) Handles ckVT.CheckedChanged
		If ckVT.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKCommercial_CheckedChanged(sender As Object, e As EventArgs) Handles ckCommercial.CheckedChanged
		If ckCommercial.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKInternetStream_CheckedChanged(sender As Object, e As EventArgs) Handles ckInternetStream.CheckedChanged
		If ckInternetStream.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	Private Sub CKRequests_CheckedChanged(sender As Object, e As EventArgs) Handles ckRequests.CheckedChanged
		If ckRequests.Checked Then
			ckAllTracks.Checked = False
		End If
	End Sub

	''' <summary>
	''' Collects the filters on the UI thread, because the worker must not read controls, and then
	''' starts generation.
	''' </summary>
	Private Sub BUTGenerateReport_Click_1(sender As System.Object, e As EventArgs) Handles butGenerateReport.Click
		butPrint.Enabled = True
		butSave.Enabled = True

		ItemNumber = CKNumberItems.Checked
		Dim Types As List(Of Integer) = New List(Of Integer)()
		If ckAllTracks.Checked Then
			' -1 stands for all types; DoWork turns it into the name "ALL" and adds no song_type
			' condition.
			Types.Add(-1)
		Else
			If ckMusic.Checked Then
				Types.Add(Tracks.TrackTypes.Music)
			End If
			If ckJingle.Checked Then
				Types.Add(Tracks.TrackTypes.Jingle)
			End If
			If ckSweeper.Checked Then
				Types.Add(Tracks.TrackTypes.Sweeper)
			End If
			If ckVT.Checked Then
				Types.Add(Tracks.TrackTypes.Voiceover)
			End If
			If ckCommercial.Checked Then
				Types.Add(Tracks.TrackTypes.Commercial)
			End If
			If ckInternetStream.Checked Then
				Types.Add(Tracks.TrackTypes.InternetStream)
			End If
			If ckRequests.Checked Then
				Types.Add(Tracks.TrackTypes.Request)
			End If
		End If
		Dim Data As ReportData = New ReportData With {
				.DateStart = dpStart.Value,
				.DateEnd = dpEnd.Value,
				.trackTypes = Types,
				.TemplateName = TemplatesPath & "\" & lsTemplates.SelectedItem.ToString,
				.Query = templateQuery,
				.OutputFormat = cbReportFormat.SelectedIndex,
				.OrderBy = CType(cbSortBy.SelectedItem, ClassUtils.DbData).field,
				.SortOrder = cbSortType.SelectedIndex
			}

		' 1800 marks a date the template doesn't use; DoWork checks Year = 1800 or Year >= 2000 to
		' pick the date clause.
		Dim NotAvailDate As String = "1/1/1800"
		' Both pickers disabled gives no date clause; only dpStart enabled (single mode) makes
		' DoWork filter on that one day.
		If dpStart.Enabled = False And dpEnd.Enabled = False Then
			Data.DateStart = DateTime.Parse(NotAvailDate, Globalization.CultureInfo.InvariantCulture)
			Data.DateEnd = DateTime.Parse(NotAvailDate, Globalization.CultureInfo.InvariantCulture)
		End If
		If dpStart.Enabled = True And dpEnd.Enabled = False Then
			Data.DateEnd = DateTime.Parse(NotAvailDate, Globalization.CultureInfo.InvariantCulture)
		End If

		' The button is re-enabled in RunWorkerCompleted, so a new run starts only after the
		' current one finishes.
		butGenerateReport.Enabled = False
		webPreview.Navigate("about:blank")
		webPreview.Document.OpenNew(False)
		Dim previewHTML As String = "<HTML><BODY><h3 style=""font-family: Verdana, Arial, Helvetica, sans-serif;font-size: 16px;color: #274560;text-align:center;"">DorneLio Reports</h3><br />" &
									"<p style=""border:#C7DCE2 1px solid;padding:5px;font-family: Verdana, Arial, Helvetica, sans-serif;font-size: 12px;color: #000000;text-align:center;"">" &
									"Please wait while the requested report is generated.</p></BODY></HTML>"
		webPreview.Document.Write(previewHTML)
		webPreview.Refresh()

		If Not BackgroundWorker1.IsBusy Then
			BackgroundWorker1.RunWorkerAsync(Data)
		End If
	End Sub

	''' <summary>
	''' Saves whatever the preview holds. CSV and text output use "&lt;br /&gt;" only to show line
	''' breaks in the preview, and each is already followed by a real newline, so stripping it gives
	''' a plain file.
	''' </summary>
	Private Sub BUTSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
		Dim SavedReport As String = webPreview.DocumentText
		With SaveFileDialog1
			Select Case cbReportFormat.SelectedIndex
				Case 0
					.Filter = "HTML File|*.html"
				Case 1
					.Filter = "Comma Separated Values|*.csv"
					SavedReport = SavedReport.Replace("<br />", "")
				Case Else
					.Filter = "Text File|*.txt"
					SavedReport = SavedReport.Replace("<br />", "")
			End Select
			.Title = "Save The Report"
			' The default name is the current time in yyyy-MM-dd HHmm form followed by the
			' template name; the filter supplies the extension.
			.FileName = DateTime.Now.ToString("yyyy-MM-dd HHmm") & " " & lsTemplates.SelectedItem.ToString
			.RestoreDirectory = True
		End With
		If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
			If SaveFileDialog1.FileName <> "" Then
				Try
					File.WriteAllText(SaveFileDialog1.FileName, SavedReport, Encoding.UTF8)
				Catch ex As Exception
					MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
				End Try
			End If
		End If

	End Sub

	Private Sub BUTPrint_Click(sender As Object, e As EventArgs) Handles butPrint.Click
		webPreview.ShowPrintPreviewDialog()
	End Sub

	''' <summary>
	''' Snapshot of the form's filters passed as the worker's argument. OutputFormat follows
	''' cbReportFormat (0 HTML, 1 CSV, anything else caret text), and SortOrder 0 means ascending.
	''' </summary>
	Friend Class ReportData
		Public DateStart, DateEnd As DateTime
		Public trackTypes As List(Of Integer)
		Public TemplateData As String
		Public TemplateName As String
		Public OrderBy As String
		Public SortOrder As Integer
		Public Query As String
		Public OutputFormat As Integer
	End Class

	Friend Class ReportProgress
		Public MaxValue As Integer = 0
		Public Value As Integer = 0
	End Class

	''' <summary>
	''' Runs on the worker thread. It builds everything in local strings and sets wResult only at
	''' the end, so an exception leaves it Nothing and reaches RunWorkerCompleted as e.Error.
	''' </summary>
	Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
		wResult = Nothing
		If Not e.Argument Is Nothing Then
			Dim rData As ReportData = CType(e.Argument, ReportData)
			Dim templateData As String = cUtils.ReadFile(rData.TemplateName & ".html")
			Dim SongTypes As String = ""
			Dim SongTypesWhere As String = ""
			' SongTypes collects quoted type names, and SongTypesWhere builds an OR group. For
			' types {3, 5}: i=0 gives "(`song_type`='3' OR ", then the last item adds
			' "song_type='5')". A lone {3} gives "(song_type='3')", and {-1} or an empty list
			' gives "".
			For i As Integer = 0 To rData.trackTypes.Count - 1
				Dim selectedType As Integer = rData.trackTypes(i)
				Dim typename As String
				If selectedType = -1 Then
					typename = "ALL"
				Else
					typename = cUtils.GetTypeName(selectedType)
				End If
				If Not i = rData.trackTypes.Count - 1 Then
					SongTypes &= "'" & typename & "',"
					If rData.trackTypes.Count > 1 Then
						If i = 0 Then
							SongTypesWhere &= "(`song_type`='" & rData.trackTypes(i) & "' OR "
						Else
							SongTypesWhere &= "`song_type`='" & rData.trackTypes(i) & "' OR "
						End If
					End If
				Else
					SongTypes &= "'" & typename & "'"
					If rData.trackTypes.Count > 1 Then
						SongTypesWhere &= "song_type='" & rData.trackTypes(i) & "')"
					Else
						If rData.trackTypes(i) > -1 Then SongTypesWhere &= "(song_type='" & rData.trackTypes(i) & "')"
					End If
				End If
			Next
			' The template also receives the count after a colon: all tracks gives ":1", and no
			' boxes checked gives ":0".
			templateData = templateData.Replace("%QuerySongTypes%", SongTypesWhere & ":" & rData.trackTypes.Count)
			templateData = templateData.Replace("%SongTypes%", SongTypes)
			templateData = templateData.Replace("%GeneratedOn%", DateTime.Now.ToString)
			' The period shows sentinel dates as they are, so a report without dates shows 1800
			' here.
			templateData = templateData.Replace("%ReportPeriod%", rData.DateStart.ToShortDateString & " - " & rData.DateEnd.ToShortDateString)
			templateData = templateData.Replace("%SongTypes%", SongTypes)
			templateData = templateData.Replace("%SongTypesNames%", SongTypes)
			templateData = templateData.Replace("%DateStart%", rData.DateStart.ToShortDateString)
			templateData = templateData.Replace("%DateEnd%", rData.DateEnd.ToShortDateString)

			Dim MysqlConn As New MysqlClass()
			Dim dsOutput As New DataSet
			Dim ReportItemMarkup As String = ""
			If rData.Query <> "" Then
				Dim whReport As String = ""
				' A period gives a BETWEEN on the day part of date_played. A start or end before
				' 2000 in period mode gives no date clause at all.
				If rData.DateStart.Year >= 2000 And rData.DateEnd.Year >= 2000 Then
					whReport = "WHERE date(`date_played`) BETWEEN '" & rData.DateStart.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "' AND '" & rData.DateEnd.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "'"
				End If
				If rData.DateStart.Year >= 2000 And rData.DateEnd.Year = 1800 Then
					whReport = "WHERE date(`date_played`)='" & rData.DateStart.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "'"
				End If
				' The type group joins any date clause with AND, for example "WHERE
				' date(`date_played`)='…' AND (`song_type`='3' OR song_type='5')".
				If SongTypesWhere <> "" Then
					If String.IsNullOrEmpty(whReport) Then
						whReport &= "WHERE " & SongTypesWhere
					Else
						whReport &= " AND " & SongTypesWhere
					End If
				End If
				rData.Query = rData.Query.Replace("%where%", whReport)

				Dim orderByvar As String = ""
				If Not rData.OrderBy = "-" Then
					If rData.SortOrder = 0 Then
						orderByvar = "ORDER BY `" & rData.OrderBy & "` ASC"
					Else
						orderByvar = "ORDER BY `" & rData.OrderBy & "` DESC"
					End If
				End If
				rData.Query = rData.Query.Replace("%orderby%", orderByvar)

				' The return value is used as the row count: rows 0 to rNumber-1 of the first
				' table are read. Reporting 0 with that count as the state sets the progress bar
				' maximum.
				Dim rNumber = MysqlConn.MysqlQuery(rData.Query, dsOutput)
				BackgroundWorker1.ReportProgress(0, rNumber)
				If rNumber > 0 Then
					For i As Integer = 0 To rNumber - 1
						If rNumber > 0 Then
							' The header is written once, before the first row: HTML column
							' headings, or for CSV and text a block with the title, generation
							' time, period, count and types, followed by the column names.
							If i = 0 Then
								Select Case rData.OutputFormat
									Case 0
										ReportItemMarkup &= " <table id=""main_table"" width=""99%"">" & Environment.NewLine
										ReportItemMarkup &= " <thead>" & Environment.NewLine
										ReportItemMarkup &= " <tr>" & Environment.NewLine
										If ItemNumber Then
											ReportItemMarkup &= " <th class=""no""><h3>#</h3></th>" & Environment.NewLine
										End If
										For j As Integer = 0 To dsOutput.Tables(0).Columns.Count - 1
											ReportItemMarkup &= " <th class=""" & dsOutput.Tables(0).Columns(j).ColumnName & """><h3>" & dsOutput.Tables(0).Columns(j).ColumnName & "</h3></th>" & Environment.NewLine
										Next
										ReportItemMarkup &= " </tr>" & Environment.NewLine
										ReportItemMarkup &= " </thead>" & Environment.NewLine
										ReportItemMarkup &= " <tbody>" & Environment.NewLine
									Case 1
										If ItemNumber Then
											' The title comes from the template's <title> element;
											' in CSV it is prefixed with "# " when rows are
											' numbered.
											ReportItemMarkup &= """# " & Regex.Match(templateData, "\<title\b[^>]*\>\s*(?<Title>[\s\S]*?)\</title\>", RegexOptions.IgnoreCase).Groups("Title").Value & """,<br />" & Environment.NewLine
										Else
											ReportItemMarkup &= """ " & Regex.Match(templateData, "\<title\b[^>]*\>\s*(?<Title>[\s\S]*?)\</title\>", RegexOptions.IgnoreCase).Groups("Title").Value & """,<br />" & Environment.NewLine
										End If
										ReportItemMarkup &= """Report Generated On: " & DateTime.Now.ToString & """,<br />" & Environment.NewLine
										ReportItemMarkup &= """Report Period: " & rData.DateStart.ToString & "-" & rData.DateEnd.ToString & """,<br />" & Environment.NewLine
										ReportItemMarkup &= """Report Items Count: " & rNumber & """,<br />" & Environment.NewLine
										ReportItemMarkup &= """Types " & SongTypes & """,<br />" & Environment.NewLine
										If ItemNumber Then
											ReportItemMarkup &= """#"","
										End If
										For j As Integer = 0 To dsOutput.Tables(0).Columns.Count - 1
											ReportItemMarkup &= """" & dsOutput.Tables(0).Columns(j).ColumnName & ""","
										Next
									Case Else
										' The text format uses '^' as the quote character and '|'
										' after each field.
										ReportItemMarkup &= "^" & Regex.Match(templateData, "\<title\b[^>]*\>\s*(?<Title>[\s\S]*?)\</title\>", RegexOptions.IgnoreCase).Groups("Title").Value & "^<br />" & Environment.NewLine
										ReportItemMarkup &= "^Report Generated On: " & DateTime.Now.ToString & "^<br />" & Environment.NewLine
										ReportItemMarkup &= "^Report Period: " & rData.DateStart.ToString & "-" & rData.DateEnd.ToString & "^<br />" & Environment.NewLine
										ReportItemMarkup &= "^Report Items Count: " & rNumber & "^<br />" & Environment.NewLine
										ReportItemMarkup &= "^Types " & SongTypes & "^<br />" & Environment.NewLine
										For j As Integer = 0 To dsOutput.Tables(0).Columns.Count - 1
											ReportItemMarkup &= "^" & dsOutput.Tables(0).Columns(j).ColumnName & "^|"
										Next
								End Select
							End If

							Select Case rData.OutputFormat
								Case 0
									ReportItemMarkup &= " <tr>" & Environment.NewLine
								Case 1
									ReportItemMarkup &= "<br />" & Environment.NewLine
								Case Else
									ReportItemMarkup &= "<br />" & Environment.NewLine
							End Select
						End If

						For j As Integer = 0 To dsOutput.Tables(0).Columns.Count - 1
							' When the query has no WHERE and returns exactly one row, the values
							' fill %ColumnName% placeholders in the template instead of becoming
							' table cells; for example, a column "total" replaces "%total%".
							If dsOutput.Tables(0).Rows.Count = 1 And String.IsNullOrEmpty(whReport) Then
								templateData = templateData.Replace("%" & dsOutput.Tables(0).Columns(j).ColumnName & "%", dsOutput.Tables(0).Rows(i).Item(j).ToString)
							Else
								' The running number is written before the first column of each
								' row and starts at 1.
								If j = 0 Then
									If ItemNumber Then
										Select Case rData.OutputFormat
											Case 0
												ReportItemMarkup &= " <td class=""no"">" & i + 1 & "</td>" & Environment.NewLine
											Case 1
												ReportItemMarkup &= """" & i + 1 & ""","
											Case Else
												ReportItemMarkup &= "^" & i + 1 & "^|"
										End Select
									End If
								End If
								Select Case rData.OutputFormat
									Case 0
										Select Case dsOutput.Tables(0).Columns(j).ColumnName.ToLower
											' Type columns, named "type" or "track type" in any
											' case, show names from GetTypeName when the value is
											' numeric and the raw text otherwise.
											Case "type", "track type"
												If IsNumeric(dsOutput.Tables(0).Rows(i).Item(j).ToString) Then
													ReportItemMarkup &= " <td class=""" & dsOutput.Tables(0).Columns(j).ColumnName & """>" & cUtils.GetTypeName(CInt(dsOutput.Tables(0).Rows(i).Item(j).ToString)) & "</td>" & Environment.NewLine
												Else
													ReportItemMarkup &= " <td class=""" & dsOutput.Tables(0).Columns(j).ColumnName & """>" & dsOutput.Tables(0).Rows(i).Item(j).ToString & "</td>" & Environment.NewLine
												End If
											Case Else
												ReportItemMarkup &= " <td class=""" & dsOutput.Tables(0).Columns(j).ColumnName & """>" & dsOutput.Tables(0).Rows(i).Item(j).ToString & "</td>" & Environment.NewLine
										End Select
									Case 1
										Select Case dsOutput.Tables(0).Columns(j).ColumnName.ToLower
											Case "type", "track type"
												If IsNumeric(dsOutput.Tables(0).Rows(i).Item(j).ToString) Then
													ReportItemMarkup &= """" & cUtils.GetTypeName(CInt(dsOutput.Tables(0).Rows(i).Item(j).ToString)) & ""","
												Else
													ReportItemMarkup &= """" & dsOutput.Tables(0).Rows(i).Item(j).ToString & ""","
												End If
											Case Else
												ReportItemMarkup &= """" & dsOutput.Tables(0).Rows(i).Item(j).ToString & ""","
										End Select
									Case Else
										Select Case dsOutput.Tables(0).Columns(j).ColumnName.ToLower
											Case "type", "track type"
												If IsNumeric(dsOutput.Tables(0).Rows(i).Item(j).ToString) Then
													ReportItemMarkup &= "^" & cUtils.GetTypeName(CInt(dsOutput.Tables(0).Rows(i).Item(j).ToString)) & "^|"
												Else
													ReportItemMarkup &= "^" & dsOutput.Tables(0).Rows(i).Item(j).ToString & "^|"
												End If
											Case Else
												ReportItemMarkup &= "^" & dsOutput.Tables(0).Rows(i).Item(j).ToString & "^|"
										End Select
								End Select
							End If
						Next
						Select Case rData.OutputFormat
							Case 0
								ReportItemMarkup &= " </tr>" & Environment.NewLine
							Case 1
							Case Else
						End Select
						' Progress is reported as rows done against the total, for example 3 of 10
						' after the third row.
						BackgroundWorker1.ReportProgress(i + 1, rNumber)
					Next
				End If
				If rNumber > 0 Then
					Select Case rData.OutputFormat
						Case 0
							ReportItemMarkup &= " </tbody>" & Environment.NewLine
							ReportItemMarkup &= " </table>" & Environment.NewLine
						Case Else
					End Select
				End If
				' HTML output goes into the template at %results_table%, with a "No results"
				' message when nothing was built. CSV and text replace the whole template, so zero
				' rows gives an empty document.
				Select Case rData.OutputFormat
					Case 0
						If ReportItemMarkup = "" Then ReportItemMarkup = "<p><strong>No results</strong> for the selected filters!</p>"
					Case 1
						templateData = ReportItemMarkup
					Case Else
						templateData = ReportItemMarkup
				End Select
				templateData = templateData.Replace("%results_table%", ReportItemMarkup)
			End If
			' With an empty query the template is returned with only its placeholders filled.
			wResult = templateData
		End If
	End Sub

	Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
		' The total arrives as UserState on every report, so the maximum is set before each value;
		' the check keeps Value from going past Maximum.
		If Not e.UserState Is Nothing AndAlso IsNumeric(e.UserState) Then
			pBar.Maximum = CInt(e.UserState)
			If e.ProgressPercentage <= pBar.Maximum Then
				pBar.Value = e.ProgressPercentage
			End If
		End If
	End Sub
	Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
		' Errors come first, then the result; the last branch is reached only when DoWork got no
		' argument.
		If Not e.Error Is Nothing Then
			MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error")
		ElseIf Not wResult Is Nothing Then
			webPreview.Navigate("about:blank")
			webPreview.Document.OpenNew(False)
			webPreview.Document.Write(wResult)
			webPreview.Refresh()
		Else
			MsgBox("The database didn't returned any results!", MsgBoxStyle.Critical, "Error")
		End If
		' The progress bar is reset and the button re-enabled whether the run succeeded or not.
		pBar.Value = 0
		butGenerateReport.Enabled = True
	End Sub
End Class
