' Builds play-history reports from a MySQL database, filtered by category, subcategory, genre,
' song type and date range, either as a chronological list or as play counts grouped by week or
' month. On load the form copies the database settings into Vars, checks the connection and fills
' the filter combos. GenerateReport turns the control state into one SQL query, renders the rows
' as HTML table rows or semicolon-separated lines whose columns follow the checkboxes, and writes
' report.html or report.csv under the startup folder's report templates folder before loading
' report.html into webPreview. BSaveClick only copies that generated file to a user-chosen path,
' so Generate must run first, and bSave is enabled only after a successful write. MakeHeader
' passes its result to GenerateReport through the shared HeaderResult field, and a separate button
' deletes history rows older than a number of months or days.
Option Infer On
Option Explicit On
Option Strict On

Imports System.Text
Imports System.IO
Imports System.Data

Partial Public Class FormReports
        ''' <summary>
        ''' Shared buffer between MakeHeader, which writes it, and GenerateReport, which copies it
        ''' right after the call. It holds an HTML header row or a CSV header line, depending on the
        ''' requested format.
        ''' </summary>
        Dim HeaderResult As String = Nothing
        ''' <summary>
        ''' The IDs from the last report run, set by GenerateReport from the selected combo items. A
        ''' value of 0 comes from an "Any ..." entry and means no filter on that field.
        ''' </summary>
        Dim catID As Integer = 0
        Dim subID As Integer = 0
        Dim genID As Integer = 0
    Public Sub new()
        InitializeComponent()
    End Sub
        ''' <summary>
        ''' Combo item that pairs a database ID with its display name. Every combo filled here
        ''' starts with an entry of ID 0 ("Any ..."), and GenerateReport relies on that 0 to skip
        ''' the matching filter.
        ''' </summary>
        Friend Class TableData
            Public TableID As Integer
            Public TableName As String
            Public Sub New(ByVal newId As Integer, ByVal newTableName As String)
                TableID = newId
                TableName = newTableName
            End Sub
            Public Overrides Function ToString() As String
                ' Reminder: Combo calls Object.ToString() to get DisplayMember text
                Return TableName
            End Function
        End Class
	    ''' <summary>
	    ''' The settings are copied into Vars before MysqlClass is created and checked. If the check
	    ''' fails, the form closes without filling any combo.
	    ''' </summary>
	    Sub FormReportsLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Index 0 of cbDays selects the month-based delete in BClearReportsClick. Any other index
		' selects days.
		cbDays.SelectedIndex = 0
		
	    ' load all settings needed
        Vars.db_Server = garraVan.Settings.Item("settings_database", "DbServer", "")
        Vars.db_Name = garraVan.Settings.Item("settings_database", "DbName", "")
        Vars.db_User = garraVan.Settings.Item("settings_database", "DbUsername", "")
        Vars.db_Pass = garraVan.Settings.Item("settings_database", "DbPass", "")
			
		Dim UpdateTool As New MysqlClass
		If UpdateTool.CheckMYSQL = True
			' populate all the controls
            PopulateCategories
            PopulateGenre
            ' Index 0 is the default for each combo: any song type, HTML output and week grouping.
            ' GenerateReport and MakeHeader read exactly these indexes.
            If cbsType.Items.Count > 0 Then cbsType.SelectedIndex = 0
            If cbOutFormat.Items.Count > 0 Then cbOutFormat.SelectedIndex = 0
            If cbPeriod.Items.Count > 0 Then cbPeriod.SelectedIndex = 0
			UpdateTool = Nothing
		Else
			UpdateTool = Nothing

			MsgBox("The program cannot connect to the MySQL server!" & Environment.NewLine & "Make sure your MySQL server is online." , MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Database Error")
			' Closing from inside Load ends the form before it is shown. This leaves no way to
			' generate a report without a database.
			Me.Close
		End If
	End Sub

    ''' <summary>
    ''' Reads a whole text file into a string. On any error it shows the exception message and
    ''' returns Nothing, and callers test for Nothing to detect the failure.
    ''' </summary>
    Private Function GetFileContents(ByVal FullPath As String, _
           Optional ByRef ErrInfo As String = "") As String

        Dim strContents As String = Nothing
        Dim objReader As StreamReader
        Try

            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
        Return strContents
    End Function

    ''' <summary>
    ''' Writes strData to FullPath with Encoding.Default. File.Create replaces any existing file.
    ''' The function returns True only if every step runs without an exception, and otherwise shows
    ''' the message and returns False.
    ''' </summary>
    Private Function SaveTextToFile(ByVal strData As String, _
           ByVal FullPath As String, _
              Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Try
            Dim objReader As StreamWriter
            Dim fs As FileStream = File.Create (FullPath)
            objReader = New StreamWriter(fs, Encoding.[Default])
            objReader.Write(strData)
            objReader.Close()
            objReader.Dispose()
            fs.Dispose()
            bAns = True
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
        Return bAns
    End Function

    ''' <summary>
    ''' Quotes a value for the semicolon-separated output only when it holds a separator, a quote or
    ''' a line break, and doubles any embedded quotes. For example, Rock;Pop becomes "Rock;Pop" and
    ''' Say "Hi" becomes "Say ""Hi""", while Abba is returned unchanged.
    ''' </summary>
    Private Function CsvField(ByVal value As String) As String
        If value.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    ''' <summary>
    ''' Builds the header row in the same column order that GenerateReport writes its data cells:
    ''' the period and Count (or the play time), then Artist through ISRC in checkbox order. Any
    ''' column added or moved must change in both places.
    ''' </summary>
    Private Sub MakeHeader(csvType As Boolean)
        If csvType = False then
            HeaderResult = ""
            HeaderResult = "<tr>" & Environment.NewLine
            If rdPlays.Checked = True Then
                If cbPeriod.SelectedIndex = 0 then
                    HeaderResult &= "   <td><div align='center' class='head_style'>Week</div></td>" & Environment.NewLine
                Else
                    HeaderResult &= "   <td><div align='center' class='head_style'>Month</div></td>" & Environment.NewLine
                End If
                HeaderResult &= "   <td><div align='center' class='head_style'>Count</div></td>" & Environment.NewLine
            Else
                HeaderResult &= "   <td><div align='center' class='head_style'>Date/Time Played</div></td>" & Environment.NewLine
            End If
            If ckArtist.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Artist</div></td>" & Environment.NewLine
            End If
            If ckTitle.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Title</div></td>" & Environment.NewLine
            End If
            If ckDuration.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Duration</div></td>" & Environment.NewLine
            End If
            If ckAlbum.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Album</div></td>" & Environment.NewLine
            End If
            If ckComposer.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Composer</div></td>" & Environment.NewLine
            End If
            If ckYear.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Year</div></td>" & Environment.NewLine
            End If
            If ckPublisher.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Publisher</div></td>" & Environment.NewLine
            End If
            If ckCopyright.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>Copyright</div></td>" & Environment.NewLine
            End If
            If ckISRC.Checked Then
                HeaderResult &= "   <td><div align='center' class='head_style'>ISRC</div></td>" & Environment.NewLine
            End If
            HeaderResult &= "</tr>" & Environment.NewLine
        Else
            HeaderResult = ""
            If rdPlays.Checked = True Then
                If cbPeriod.SelectedIndex = 0 then
                    HeaderResult = "Week;"
                Else
                    HeaderResult = "Month;"
                End If
                HeaderResult &= "Count;"
            Else
                HeaderResult = "Date/Time Played;"
            End If
            If ckArtist.Checked Then
                HeaderResult &= "Artist;"
            End If
            If ckTitle.Checked Then
                HeaderResult &= "Title;"
            End If
            If ckDuration.Checked Then
                HeaderResult &= "Duration;"
            End If
            If ckAlbum.Checked Then
                HeaderResult &= "Album;"
            End If
            If ckComposer.Checked Then
                HeaderResult &= "Composer;"
            End If
            If ckYear.Checked Then
                HeaderResult &= "Year;"
            End If
            If ckPublisher.Checked Then
                HeaderResult &= "Publisher;"
            End If
            If ckCopyright.Checked Then
                HeaderResult &= "Copyright;"
            End If
            If ckISRC.Checked Then
                HeaderResult &= "ISRC;"
            End If
            HeaderResult &= Environment.NewLine
        End If
    End Sub

    ''' <summary>
    ''' Fills cbCategory with "Any Category" (ID 0) and then every category row ordered by ID. The
    ''' return value of MysqlQuery is used as the number of rows in Tables(0), so a zero or negative
    ''' result leaves only the "Any" entry.
    ''' </summary>
    Private Sub PopulateCategories()
        ' category
        cbCategory.Items.Clear()
        cbCategory.Items.Add(New TableData(0, "Any Category"))
        Dim i As Integer = 0
        Dim dataresult As Integer = 0
        Dim Query As String = Nothing
        Dim UpdateTool As New MysqlClass
        Dim datacount As New DataSet

        Query = "SELECT `ID`, `name` FROM `category` ORDER BY `ID` ASC;"
        dataresult = UpdateTool.MysqlQuery(Query, datacount)
        If dataresult > 0 Then
            For i = 0 To dataresult - 1
                ' The ID column is converted through its string form with CInt, so it must hold an
                ' integer.
                cbCategory.Items.Add(New TableData(CInt(datacount.Tables(0).Rows(i)("ID").ToString), datacount.Tables(0).Rows(i)("name").ToString))
            Next
        End If
        datacount.Dispose
        Query = Nothing
        dataresult = 0
        UpdateTool = Nothing

        ' The count is always at least one because of the "Any" entry. Selecting index 0 fires the
        ' category change handler, which fills the subcategories.
        If cbCategory.Items.Count > 0 Then cbCategory.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The cast assumes that every item in cbCategory is a TableData. The handler reloads the
    ''' subcategories for the chosen category and then resets the selection to "Any Subcategory".
    ''' </summary>
    Private Sub CbCategorySelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        PopulateSubcategory(DirectCast(cbCategory.SelectedItem, TableData).TableID)
        If cbSubcategory.Items.Count > 0 Then cbSubcategory.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds cbSubcategory for one category. With sid 0 it holds only "Any Subcategory" and no
    ''' query runs. Otherwise the children of that category, found by parentid, follow sorted by
    ''' name. The selection is left to the caller.
    ''' </summary>
    Private Sub PopulateSubcategory(sid As Integer)
        If sid = 0 Then
            ' no category selected
            cbSubcategory.Items.Clear()
            cbSubcategory.Items.Add(New TableData(0, "Any Subcategory"))
            Return
        End If
        cbSubcategory.Items.Clear()
        cbSubcategory.Items.Add(New TableData(0, "Any Subcategory"))
        Dim i As Integer = 0
        Dim dataresult As Integer = 0
        Dim Query As String = Nothing
        Dim UpdateTool As New MysqlClass
        Dim datacount As New DataSet

        Query = "SELECT `ID`, `name` FROM `subcategory` WHERE `parentid` = " & sid & " ORDER BY `name` ASC;"
        dataresult = UpdateTool.MysqlQuery(Query, datacount)
        If dataresult > 0 Then
            For i = 0 To dataresult - 1
                cbSubcategory.Items.Add(New TableData(CInt(datacount.Tables(0).Rows(i)("ID").ToString), datacount.Tables(0).Rows(i)("name").ToString))
            Next
        End If
        datacount.Dispose
        Query = Nothing
        dataresult = 0
        UpdateTool = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as PopulateCategories, but the genres are sorted by name rather than by ID,
    ''' after the "Any Genre" entry with ID 0.
    ''' </summary>
    Private Sub PopulateGenre()
        cbGenre.Items.Clear()
        cbGenre.Items.Add(New TableData(0, "Any Genre"))
        Dim i As Integer = 0
        Dim dataresult As Integer = 0
        Dim Query As String = Nothing
        Dim UpdateTool As New MysqlClass
        Dim datacount As New DataSet

        Query = "SELECT `ID`, `name` FROM `genre` ORDER BY `name` ASC;"
        dataresult = UpdateTool.MysqlQuery(Query, datacount)
        If dataresult > 0 Then
            For i = 0 To dataresult - 1
                cbGenre.Items.Add(New TableData(CInt(datacount.Tables(0).Rows(i)("ID").ToString), datacount.Tables(0).Rows(i)("name").ToString))
            Next
        End If

        datacount.Dispose
        Query = Nothing
        dataresult = 0
        UpdateTool = Nothing

        If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
    End Sub

    Private Sub BGenerateClick(sender As Object, e As EventArgs) Handles bGenerate.Click
        GenerateReport
    End Sub

    ''' <summary>
    ''' Offers the last generated file under a name based on the date range and copies it to the
    ''' chosen path. The copy overwrites any existing file there.
    ''' </summary>
    Private Sub BSaveClick(sender As Object, e As EventArgs) Handles bSave.Click
        Dim OutTemplate As String = Nothing

        Dim SaveStr As String = Nothing
        ' date from to

        If (dpStart.Checked And dpEnd.Checked) = True Then
            ' Colons from the picker text are replaced with dashes because Windows file names
            ' cannot contain ':'. For example, 10:30 becomes 10-30.
            SaveStr = dpStart.Text.Replace(":","-")  & " - " & dpEnd.Text.Replace(":","-")
        Else
            SaveStr = DateTime.Now.ToLongDateString
        End If

        ' Index 0 is HTML and index 1 is CSV. OutTemplate is the file GenerateReport last wrote
        ' for that format, not a blank template.
        Select Case cbOutFormat.SelectedIndex
            Case 0
                With saveFileDialog1
                    .FileName = SaveStr
                    .InitialDirectory = Application.StartupPath &"\reports"
                    .DefaultExt = ".html"
                    .Filter = "Hypertext Markup Language (*.html)|*.html"
                End With
                OutTemplate = Application.StartupPath & "\reports\report templates\report.html"
            Case 1
                With saveFileDialog1
                    .FileName = SaveStr
                    .InitialDirectory = Application.StartupPath &"\reports"
                    .DefaultExt = ".csv"
                    .Filter = "Comma Separated Values (*.csv)|*.csv"
                End With
                OutTemplate = Application.StartupPath & "\reports\report templates\report.csv"
        End Select

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' If that format has not been generated yet, the file does not exist, and the path
                ' is shown instead of copying.
                If File.Exists(OutTemplate) Then
                    File.Copy(OutTemplate, saveFileDialog1.FileName, True)
                Else
                    MsgBox(OutTemplate)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub BCancelClick(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds one SQL query from the filter controls, runs it, renders the rows in the chosen
    ''' format, writes the output file and refreshes the preview. Nothing is cached between runs, so
    ''' every click queries the database again.
    ''' </summary>
    Private Sub GenerateReport()
        Dim Query As String = Nothing
        Dim Data As New DataSet
        Dim reportCount As Integer = 0

        ' The casts assume that each combo has a selected TableData item. The population routines
        ' guarantee this by always adding the "Any" entry and selecting it.
        catID = DirectCast(cbCategory.SelectedItem, TableData).TableID
        subID = DirectCast(cbSubcategory.SelectedItem, TableData).TableID
        genID = DirectCast(cbGenre.SelectedItem, TableData).TableID

        ' Every optional filter begins with " AND", so it must follow a WHERE that already has a
        ' condition. That is why the unfiltered queries below use `history`.`ID`<>0 as their
        ' anchor. Appending to Nothing with &= gives the same result as appending to an empty
        ' string.
        Dim QuerySearchStatement As String = Nothing
        If dpStart.Checked then
            ' The picker's displayed text goes into the SQL as-is, so the comparison relies on
            ' that text being in a date format MySQL accepts.
            QuerySearchStatement &= " AND `history`.`date_played` >= '" & dpStart.Text & "'"
        End If
        If dpEnd.Checked then
            QuerySearchStatement &= " AND `history`.`date_played` <= '" & dpEnd.Text & "'"
        End If
        If cbGenre.SelectedIndex > 0 then
            QuerySearchStatement &= " AND `history`.`id_genre`=" & genID
        End If
        If cbsType.SelectedIndex > 0 then
            ' Combo index 0 means any type, so index n filters song_type n-1. For example, index 2
            ' adds song_type = '1'.
            QuerySearchStatement &= " AND `history`.`song_type` = '" & (cbsType.SelectedIndex-1) & "'"
        End If

        ' The chronological branch returns every history row in play order. SELECT * is needed
        ' because the rendering reads date_played by its plain column name.
        If rdChrono.Checked Then ' chronological order
            If catID > 0 Then
                If subID = 0 Then
                    ' play entire category
                    Query = "SELECT * "
                    ' LEFT JOIN to subcategory followed by INNER JOIN to category keeps only
                    ' history rows whose subcategory's parent is catID. In effect this acts as an
                    ' inner join on both tables.
                    Query &= "FROM `history` LEFT JOIN `subcategory` ON `history`.`id_subcat`=`subcategory`.`ID` "
                    Query &= "INNER JOIN `category` ON `subcategory`.`parentid`=`category`.`ID` WHERE `category`.`ID`=" & catID & " "
                    Query &= QuerySearchStatement
                    Query &= " ORDER BY `history`.`date_played` ASC;"
                Else
                    ' play selected subcategory
                    Query = "SELECT * "
                    Query &= "FROM `history` WHERE `history`.`id_subcat`=" & subID & " "
                    Query &= QuerySearchStatement
                    Query &= " ORDER BY `history`.`date_played` ASC;"
                End If
            Else
                Query = "SELECT * "
                Query &= "FROM `history` WHERE `history`.`ID`<>0 " & QuerySearchStatement & " ORDER BY `history`.`date_played` ASC;"
            End If
        Else ' count/most played
            If catID > 0 Then
                If subID = 0 Then
                    ' play entire category
                    If cbPeriod.SelectedIndex = 0 Then
                        Query = "SELECT COUNT(*) Plays, WEEK(`history`.`date_played`), "
                        Query &= "`history`.`artist`, "
                        Query &= "`history`.`title`, "
                        Query &= "`history`.`duration`, "
                        Query &= "`history`.`album`, "
                        Query &= "`history`.`composer`, "
                        Query &= "`history`.`year`, "
                        Query &= "`history`.`publisher`, "
                        Query &= "`history`.`copyright`, "
                        Query &= "`history`.`isrc` "
                        Query &= "FROM `history` LEFT JOIN `subcategory` ON `history`.`id_subcat`=`subcategory`.`ID` "
                        Query &= "INNER JOIN `category` ON `subcategory`.`parentid`=`category`.`ID` WHERE `category`.`ID`=" & catID & " "
                        Query &= QuerySearchStatement
                        Query &= " GROUP BY WEEK(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY WEEK(`history`.`date_played`) ASC;"
                    Else
                        Query = "SELECT COUNT(*) Plays, MONTH(`history`.`date_played`), "
                        Query &= "`history`.`artist`, "
                        Query &= "`history`.`title`, "
                        Query &= "`history`.`duration`, "
                        Query &= "`history`.`album`, "
                        Query &= "`history`.`composer`, "
                        Query &= "`history`.`year`, "
                        Query &= "`history`.`publisher`, "
                        Query &= "`history`.`copyright`, "
                        Query &= "`history`.`isrc` "
                        Query &= "FROM `history` LEFT JOIN `subcategory` ON `history`.`id_subcat`=`subcategory`.`ID` "
                        Query &= "INNER JOIN `category` ON `subcategory`.`parentid`=`category`.`ID` WHERE `category`.`ID`=" & catID & " "
                        Query &= QuerySearchStatement
                        Query &= " GROUP BY MONTH(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY MONTH(`history`.`date_played`) ASC;"
                    End If
                Else
                    ' play selected subcategory
                    If cbPeriod.SelectedIndex = 0 Then
                        Query = "SELECT COUNT(*) Plays, WEEK(`history`.`date_played`), "
                        Query &= "`history`.`artist`, "
                        Query &= "`history`.`title`, "
                        Query &= "`history`.`duration`, "
                        Query &= "`history`.`album`, "
                        Query &= "`history`.`composer`, "
                        Query &= "`history`.`year`, "
                        Query &= "`history`.`publisher`, "
                        Query &= "`history`.`copyright`, "
                        Query &= "`history`.`isrc` "
                        Query &= "FROM `history` WHERE `history`.`id_subcat`=" & subID & " "
                        Query &= QuerySearchStatement
                        Query &= " GROUP BY WEEK(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY WEEK(`history`.`date_played`) ASC;"
                    Else
                        Query = "SELECT COUNT(*) Plays, MONTH(`history`.`date_played`), "
                        Query &= "`history`.`artist`, "
                        Query &= "`history`.`title`, "
                        Query &= "`history`.`duration`, "
                        Query &= "`history`.`album`, "
                        Query &= "`history`.`composer`, "
                        Query &= "`history`.`year`, "
                        Query &= "`history`.`publisher`, "
                        Query &= "`history`.`copyright`, "
                        Query &= "`history`.`isrc` "
                        Query &= "FROM `history` WHERE `history`.`id_subcat`=" & subID & " "
                        Query &= QuerySearchStatement
                        Query &= " GROUP BY MONTH(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY MONTH(`history`.`date_played`) ASC;"
                    End If
                End If
            Else
                If cbPeriod.SelectedIndex = 0 Then
                    Query = "SELECT COUNT(*) Plays, WEEK(`history`.`date_played`), "
                    Query &= "`history`.`artist`, "
                    Query &= "`history`.`title`, "
                    Query &= "`history`.`duration`, "
                    Query &= "`history`.`album`, "
                    Query &= "`history`.`composer`, "
                    Query &= "`history`.`year`, "
                    Query &= "`history`.`publisher`, "
                    Query &= "`history`.`copyright`, "
                    Query &= "`history`.`isrc` "
                    Query &= "FROM `history` WHERE `history`.`ID`<>0 " & QuerySearchStatement & " GROUP BY WEEK(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY WEEK(`history`.`date_played`) ASC;"
                Else
                    Query = "SELECT COUNT(*) Plays, MONTH(`history`.`date_played`), "
                    Query &= "`history`.`artist`, "
                    Query &= "`history`.`title`, "
                    Query &= "`history`.`duration`, "
                    Query &= "`history`.`album`, "
                    Query &= "`history`.`composer`, "
                    Query &= "`history`.`year`, "
                    Query &= "`history`.`publisher`, "
                    Query &= "`history`.`copyright`, "
                    Query &= "`history`.`isrc` "
                    Query &= "FROM `history` WHERE `history`.`ID`<>0 " & QuerySearchStatement & " GROUP BY MONTH(`history`.`date_played`), `history`.`artist`, `history`.`title` ORDER BY MONTH(`history`.`date_played`) ASC;"
                End If
            End If
        End If

        Dim UpdateTool As New MysqlClass
        ' The return value is treated as the row count of Data.Tables(0) and drives the loop
        ' below. A value of zero or less takes the "No Results" path.
        reportCount = UpdateTool.MysqlQuery(Query, Data)

        Dim tempResult As String = Nothing

        If reportCount > 0 Then
            If cbOutFormat.SelectedIndex = 0 Then
                MakeHeader(False)
            Else
                MakeHeader(True)
            End If
            tempresult = HeaderResult
            For i As Integer = 0 To reportCount-1
                Select Case cbOutFormat.SelectedIndex
                    Case 0
                        tempresult &= "<tr>" & Environment.NewLine
                        If rdChrono.Checked = False Then
                            If cbPeriod.SelectedIndex = 0 Then
                                ' The period column has no alias, so MySQL names it after its
                                ' expression text. The cell is read by that exact string, and any
                                ' change to the SELECT expression must be repeated here.
                                tempresult &= "   <td nowrap='nowrap'><div align='center'>" & Data.Tables(0).Rows(i)("WEEK(`history`.`date_played`)").ToString & "</div></td>" & Environment.NewLine
                            Else
                                tempresult &= "   <td nowrap='nowrap'><div align='center'>" & Data.Tables(0).Rows(i)("MONTH(`history`.`date_played`)").ToString & "</div></td>" & Environment.NewLine
                            End If
                        Else
                            ' date_played exists as a plain column only in the SELECT * results of
                            ' the chronological branch.
                            tempresult &= "   <td nowrap='nowrap'><div align='center'>" & Data.Tables(0).Rows(i)("date_played").ToString & "</div></td>" & Environment.NewLine
                        End If
                        ' The Count cell follows the period cell, keeping the HTML row aligned
                        ' with the header MakeHeader built.
                        If rdPlays.Checked = True Then
                            tempresult &= "   <td nowrap='nowrap'><div align='center'>" & Data.Tables(0).Rows(i)("Plays").ToString & "</div></td>" & Environment.NewLine
                        End If
                        If ckArtist.Checked Then
                            If rdChrono.Checked = True Then
                                tempresult &= "   <td nowrap='nowrap'>" & Data.Tables(0).Rows(i)("artist").ToString & "</td>" & Environment.NewLine
                            Else
                                tempresult &= "   <td nowrap='nowrap'>" & Data.Tables(0).Rows(i)("artist").ToString & "</td>" & Environment.NewLine
                            End If
                        End If
                        If ckTitle.Checked Then
                            tempresult &= "   <td nowrap='nowrap'>" & Data.Tables(0).Rows(i)("title").ToString & "</td>" & Environment.NewLine
                        End If
                        If ckDuration.Checked Then
                            ' Duration is read as whole seconds and formatted as hh:mm:ss. For
                            ' example, 245 gives 00:04:05 and 3725 gives 01:02:05. An empty
                            ' duration makes CInt throw.
                            Dim myTime As New TimeSpan(0, 0, CInt(Data.Tables(0).Rows(i)("duration").ToString))
                            tempresult &= "   <td><div align='center'>" & myTime.ToString & "</div></td>" & Environment.NewLine
                        End If
                        If ckAlbum.Checked Then
                            tempresult &= "   <td>" & Data.Tables(0).Rows(i)("album").ToString & "</td>" & Environment.NewLine
                        End If
                        If ckComposer.Checked Then
                            tempresult &= "   <td>" & Data.Tables(0).Rows(i)("composer").ToString & "</td>" & Environment.NewLine
                        End If
                        If ckYear.Checked Then
                            tempresult &= "   <td><div align='center'>" & Data.Tables(0).Rows(i)("year").ToString & "</div></td>" & Environment.NewLine
                        End If
                        If ckPublisher.Checked Then
                            tempresult &= "   <td>" & Data.Tables(0).Rows(i)("publisher").ToString & "</td>" & Environment.NewLine
                        End If
                        If ckCopyright.Checked Then
                            tempresult &= "   <td>" & Data.Tables(0).Rows(i)("copyright").ToString & "</td>" & Environment.NewLine
                        End If
                        If ckISRC.Checked Then
                            tempresult &= "   <td>" & Data.Tables(0).Rows(i)("isrc").ToString & "</td>" & Environment.NewLine
                        End If
                        tempresult &= "</tr>" & Environment.NewLine
                    Case 1
                        ' The CSV row mirrors the HTML row field by field. The period, date, count
                        ' and duration fields are written without CsvField, while the text fields
                        ' are quoted when needed.
                        If rdChrono.Checked = False Then
                            If cbPeriod.SelectedIndex = 0 Then
                                tempresult &= Data.Tables(0).Rows(i)("WEEK(`history`.`date_played`)").ToString & ";"
                            Else
                                tempresult &= Data.Tables(0).Rows(i)("MONTH(`history`.`date_played`)").ToString & ";"
                            End If
                        Else
                            tempresult &= Data.Tables(0).Rows(i)("date_played").ToString & ";"
                        End If

                        If rdPlays.Checked = True Then tempresult &= Data.Tables(0).Rows(i)("Plays").ToString & ";"
                        If ckArtist.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("artist").ToString) & ";"
                        If ckTitle.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("title").ToString) & ";"
                        If ckDuration.Checked Then
                            Dim myTime As New TimeSpan(0, 0, CInt(Data.Tables(0).Rows(i)("duration").ToString))
                            tempresult &= myTime.ToString & ";"
                        End If
                        If ckAlbum.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("album").ToString) & ";"
                        If ckComposer.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("composer").ToString) & ";"
                        If ckYear.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("year").ToString) & ";"
                        If ckPublisher.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("publisher").ToString) & ";"
                        If ckCopyright.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("copyright").ToString) & ";"
                        If ckISRC.Checked Then tempresult &= CsvField(Data.Tables(0).Rows(i)("isrc").ToString) & ";"
                        tempresult &= Environment.NewLine
                End Select
            Next
            ' saved stays False unless the output file is written. It then decides whether bSave
            ' can copy a file.
            Dim saved As Boolean = False
            Select Case cbOutFormat.SelectedIndex
                Case 0
                    ' The HTML page is built from ReportTemplate.txt by replacing the
                    ' {tablecontent} placeholder with the header and rows. If the template cannot
                    ' be read, nothing is written and bSave stays disabled.
                    Dim RTemplate As String = GetFileContents(Application.StartupPath & "\reports\report templates\ReportTemplate.txt","")
                    If RTemplate IsNot Nothing Then
                        RTemplate = RTemplate.Replace("{tablecontent}", tempresult)
                        saved = SaveTextToFile(RTemplate, Application.StartupPath & "\reports\report templates\report.html")
                    End If
                    RTemplate = Nothing
                Case 1
                    ' An extra newline is added after the last CSV row before the file is written.
                    tempResult &= Environment.NewLine
                    saved = SaveTextToFile(tempresult, Application.StartupPath & "\reports\report templates\report.csv")
            End Select
            bSave.Enabled = saved
            webPreview.Refresh
            ' The preview always loads report.html, whichever format was written. Refresh is
            ' called both before and after the Url is set.
            webPreview.Url = new Uri(Application.StartupPath & "\reports\report templates\report.html", UriKind.Absolute)
            webPreview.Refresh
        Else
            bSave.Enabled = False
            ' With no rows, a plain message replaces report.html so the preview shows it. bSave
            ' stays disabled, so the message cannot be saved.
            SaveTextToFile( "No Results to display!", Application.StartupPath & "\reports\report templates\report.html")
            webPreview.Refresh
            webPreview.Url = new Uri(Application.StartupPath & "\reports\report templates\report.html", UriKind.Absolute)
            webPreview.Refresh
        End If
        Query = Nothing
        Data.Dispose
        reportCount=0
        UpdateTool = Nothing
    End Sub

    ''' <summary>
    ''' The period choice applies only to the play-count report, so cbPeriod is enabled only while
    ''' rdPlays is checked.
    ''' </summary>
    Private Sub rdPlays_CheckedChanged(sender As Object, e As EventArgs) Handles rdPlays.CheckedChanged
        If rdPlays.Checked = True Then
            cbPeriod.Enabled = True
        else
            cbPeriod.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes history rows older than the typed number of months or days. The
    ''' success message is shown without checking any result from SQLInsert.
    ''' </summary>
    Public Sub BClearReportsClick(ByVal sender As Object, ByVal e As EventArgs) Handles bClearReports.Click

        Dim answer = MsgBox("Are you sure you want to clear the Reports Data?", MsgBoxStyle.OkCancel, "Clear Reports Data?")

        If answer = vbOK Then
            Dim sql2 As String
            Dim myquery2 As New MysqlClass
            ' Only the digits of the text box are kept. For example, "12 months" becomes "12" and
            ' "a5b" becomes "5".
            Dim deleteNumber As String = New String(txDeleteNumber.Text.Where(AddressOf Char.IsDigit).ToArray())
            If cbDays.SelectedIndex = 0 Then
                ' TIMESTAMPDIFF counts the whole months or days between date_played and now. A row
                ' is deleted once that age reaches the number, so with 3 months a play 3 or more
                ' full months old is removed.
                sql2 = "DELETE FROM history WHERE TIMESTAMPDIFF(MONTH , date_played, NOW( )) >= '" & deleteNumber & "'"
            Else
                sql2 = "DELETE FROM history WHERE TIMESTAMPDIFF(DAY , date_played, NOW( )) >= '" & deleteNumber & "'"
            End If
            myquery2.SQLInsert(sql2)
            MsgBox("Older reports have been deleted!")
            myquery2 = Nothing
            sql2 = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The key's character code is passed as a string to Classes.TrapKey, for example "53" for '5'.
    ''' Setting e.Handled to True keeps the key out of the text box.
    ''' </summary>
    Public Sub TxDeleteNumberKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txDeleteNumber.KeyPress
        e.Handled = Classes.TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
End Class
