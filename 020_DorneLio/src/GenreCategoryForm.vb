Imports garraVan
Imports garraVan.Vars

Public Class GenreCategoryForm
    ''' <summary>
    ''' Section name passed to every Lang.GetString call in Load_Language; only the captions set
    ''' there are localized, and all message box texts stay fixed English.
    ''' </summary>
    Dim langSection As String = "Music_Tools/ManageGenres"
    ''' <summary>
    ''' Kept only so Form_Closing can flag the opening form to reload its genres; stays Nothing when
    ''' no caller is given.
    ''' </summary>
    Dim callerForm As Form = Nothing

    Sub New(Optional ByVal caller As Form = Nothing)
        If caller IsNot Nothing Then
            callerForm = caller
        End If
        InitializeComponent()
        ' Runs after InitializeComponent so the window's TopMost follows the shared AlwaysOnTop
        ' setting.
        Me.TopMost = AlwaysOnTop
    End Sub

    Private Sub Load_Form(sender As Object, e As EventArgs) Handles Me.Load
        ' Order matters: Load_Subcategories reads cbCategory.SelectedItem for its category ID, so
        ' categories must be loaded and the first one selected before it runs.
        Load_Categories()
        Load_Subcategories()
        Load_GenreList()
        Load_Language()
    End Sub

    Private Sub Load_Language()
        Label1.Text = Lang.GetString(langSection, "bToolsGenres", "")
        GroupBox1.Text = Lang.GetString(langSection, "bGenres", "")
        GroupBox2.Text = Lang.GetString(langSection, "bSubcategories", "")
        GroupBox3.Text = Lang.GetString(langSection, "bExtras", "")
        bSaveCategory.Text = Lang.GetString(langSection, "bSaveCategory", "")
        bSaveSubcategory.Text = Lang.GetString(langSection, "bSaveSubcategory", "")
        bSaveGenre.Text = Lang.GetString(langSection, "bSaveGenre", "")
        bOk.Text = Lang.GetString(langSection, "bOk", "")
    End Sub

#Region "Categories"

    ''' <summary>
    ''' Fills cbCategory from music_categories sorted by name, storing each row as a TableData of
    ''' category_id and category_name; it always returns False and callers ignore the result.
    ''' </summary>
    Private Function Load_Categories() As Boolean
        cbCategory.Items.Clear()

        Dim Db As New MysqlClass
        Dim Data As New DataSet
        Dim query As String = "SELECT * FROM music_categories ORDER BY category_name ASC"
        ' MysqlQuery fills Data and returns the row count, which drives the loop over Tables(0).
        Dim num As Integer = Db.MysqlQuery(query, Data)

        If num > 0 Then
            For i As Integer = 0 To num - 1
                cbCategory.Items.Add(New Utils.TableData(CInt(Data.Tables(0).Rows(i).Item("category_id")), CStr(Data.Tables(0).Rows(i).Item("category_name"))))
            Next
        End If

        query = Nothing
        Data.Dispose()
        num = 0

        If cbCategory.Items.Count > 0 Then
            ' Selecting index 0 raises SelectedIndexChanged, which sets the button states, reloads
            ' subcategories and fills txtCategory, so callers see a consistent form after every
            ' reload.
            cbCategory.SelectedIndex = 0
        End If

        Return False
    End Function

    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Categories with an ID of 11 or lower are locked: ID 12 enables Delete and Save, ID 11
        ' disables both.
        If DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID > 11 Then
            bDeleteCategory.Enabled = True
            bSaveCategory.Enabled = True
        Else
            bDeleteCategory.Enabled = False
            bSaveCategory.Enabled = False
        End If
        Load_Subcategories()
        txtCategory.Text = DirectCast(cbCategory.SelectedItem, Utils.TableData).TableName
    End Sub

    Private Sub AddCategory()
        ' Only an empty box is rejected; a name of just spaces passes through.
        If String.IsNullOrEmpty(txtNewCategory.Text) Then
            MsgBox("Please enter a category name!")
        Else
            ' Called with ID 0 when adding; SaveCategory makes the same call with the selected
            ' category's ID to rename it.
            DatabaseHelper.InsertRecord(txtNewCategory.Text, 0)
            txtNewCategory.Clear()
            Load_Categories()
            Load_Subcategories()
        End If
    End Sub

    Private Sub SaveCategory()
        ' The confirmation shows the current name and the new text from txtCategory; on Cancel
        ' nothing is sent.
        If MsgBox("Rename category """ & DirectCast(cbCategory.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtCategory.Text & "?", MsgBoxStyle.OkCancel, "Rename Category") = MsgBoxResult.Ok Then
            DatabaseHelper.InsertRecord(txtCategory.Text, DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID)
            ' Reloading resets the selection to the first category, not the renamed one.
            Load_Categories()
            Load_Subcategories()
        End If
    End Sub

    Private Sub DeleteCategory()
        ' Checks the lock again here because this routine does not rely on the Delete button's
        ' enabled state.
        If DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID > 11 Then
            If MsgBox("Are you sure you want to delete """ & DirectCast(cbCategory.SelectedItem, Utils.TableData).TableName & """?", MsgBoxStyle.OkCancel, "Delete Category") = MsgBoxResult.Ok Then
                ' A True result reloads both lists; False keeps the lists as they are and warns
                ' that the category may still be in use.
                If DatabaseHelper.EnsureRecordExists(DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID) Then
                    Load_Categories()
                    Load_Subcategories()
                Else
                    MsgBox("The category could not be deleted." & Environment.NewLine & "Make sure it is not in use.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
        Else
            MsgBox("This category is locked and cannot be deleted.", MsgBoxStyle.Exclamation, "Error")
        End If
    End Sub

    Private Sub bAddCategory_Click(sender As Object, e As EventArgs) Handles bAddCategory.Click
        AddCategory()
    End Sub

    Private Sub bSaveCategory_Click(sender As Object, e As EventArgs) Handles bSaveCategory.Click
        SaveCategory()
    End Sub

    Private Sub bDeleteCategory_Click(sender As Object, e As EventArgs) Handles bDeleteCategory.Click
        DeleteCategory()
    End Sub

#End Region

#Region "Subcategories"

    ''' <summary>
    ''' Lists the subcategories of the selected category only, matching music_sub.cat_id against its
    ''' TableID, sorted by sub_name.
    ''' </summary>
    Private Function Load_Subcategories() As Boolean
        cbEditSubcategory.Items.Clear()

        Dim Db As New MysqlClass
        Dim Data As New DataSet
        Dim query As String = "SELECT * FROM music_sub WHERE cat_id = " & DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID & " ORDER BY sub_name ASC"
        Dim num As Integer = Db.MysqlQuery(query, Data)

        If num > 0 Then
            For i As Integer = 0 To num - 1
                cbEditSubcategory.Items.Add(New Utils.TableData(CInt(Data.Tables(0).Rows(i).Item("sub_id")), CStr(Data.Tables(0).Rows(i).Item("sub_name"))))
            Next
        End If

        query = Nothing
        Data.Dispose()
        num = 0

        ' The edit box and the Save and Delete buttons are usable only while the category has
        ' subcategories; the add box and button are never disabled here.
        If cbEditSubcategory.Items.Count > 0 Then
            cbEditSubcategory.SelectedIndex = 0
            bDeleteSubcategory.Enabled = True
            bSaveSubcategory.Enabled = True
            txtSubcategory.Enabled = True
        Else
            bDeleteSubcategory.Enabled = False
            bSaveSubcategory.Enabled = False
            txtSubcategory.Enabled = False
            ' Clearing matters because an empty list raises no selection event that would
            ' overwrite the old name.
            txtSubcategory.Clear()
        End If

        Return False
    End Function

    Private Sub cbEditSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEditSubcategory.SelectedIndexChanged
        ' SelectedIndex is -1 while the list is cleared during a reload, so the cast is skipped
        ' then.
        If cbEditSubcategory.SelectedIndex >= 0 Then
            txtSubcategory.Text = DirectCast(cbEditSubcategory.SelectedItem, Utils.TableData).TableName
        End If
    End Sub

    Private Sub AddSubcategory()
        ' A Nothing or empty text both compare equal to "" in Visual Basic; whitespace-only names
        ' are accepted.
        If txtNewSubcategory.Text = "" Then
            MsgBox("Please enter a subcategory name!", MsgBoxStyle.Critical, "Error")
        Else
            ' The argument order carries the intent: for category 14, adding "Ballads" sends
            ' ("Ballads", 14, 0), while renaming subcategory 7 in SaveSubcategory sends (text, 0,
            ' 7).
            DatabaseHelper.UpdateRecord(txtNewSubcategory.Text, DirectCast(cbCategory.SelectedItem, Utils.TableData).TableID, 0)
            txtNewSubcategory.Clear()
            Load_Subcategories()
        End If
    End Sub

    Private Sub SaveSubcategory()
        If MsgBox("Rename subcategory """ & DirectCast(cbEditSubcategory.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtSubcategory.Text & "?", MsgBoxStyle.OkCancel, "Rename Subcategory") = MsgBoxResult.Ok Then
            DatabaseHelper.UpdateRecord(txtSubcategory.Text, 0, DirectCast(cbEditSubcategory.SelectedItem, Utils.TableData).TableID)
            txtSubcategory.Clear()
            Load_Subcategories()
        End If
    End Sub

    Private Sub DeleteSubcategory()
        If MsgBox("Are you sure you want to delete """ & DirectCast(cbEditSubcategory.SelectedItem, Utils.TableData).TableName & """ and remove it from all tracks?", MsgBoxStyle.OkCancel, "Delete Subcategory") = MsgBoxResult.Ok Then
            ' Deletion is reported as failed when SyncRecords returns False, and the list then
            ' stays as it is.
            If DatabaseHelper.SyncRecords(DirectCast(cbEditSubcategory.SelectedItem, Utils.TableData).TableID) Then
                Load_Subcategories()
            Else
                MsgBox("The subcategory could not be deleted.", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub

    Private Sub bAddSubcategory_Click(sender As Object, e As EventArgs) Handles bAddSubcategory.Click
        AddSubcategory()
    End Sub

    Private Sub bSaveSubcategory_Click(sender As Object, e As EventArgs) Handles bSaveSubcategory.Click
        SaveSubcategory()
    End Sub

    Private Sub bDeleteSubcategory_Click(sender As Object, e As EventArgs) Handles bDeleteSubcategory.Click
        DeleteSubcategory()
    End Sub

#End Region

#Region "Genres"

    ''' <summary>
    ''' Genres are global rather than tied to a category, so this list is loaded once at start and
    ''' after each genre change, never on category selection.
    ''' </summary>
    Private Function Load_GenreList() As Boolean
        lsGenre.Items.Clear()

        Dim Db As New MysqlClass
        Dim Data As New DataSet
        Dim query As String = "SELECT * FROM music_genres ORDER BY genre_name ASC"
        Dim num As Integer = Db.MysqlQuery(query, Data)

        If num > 0 Then
            For i As Integer = 0 To num - 1
                lsGenre.Items.Add(New Utils.TableData(CInt(Data.Tables(0).Rows(i).Item("genre_id")), CStr(Data.Tables(0).Rows(i).Item("genre_name"))))
            Next
        End If

        query = Nothing
        Data.Dispose()
        num = 0

        If lsGenre.Items.Count > 0 Then
            ' lsGenre allows multiple selection; setting index 0 selects the first genre so
            ' txtGenre gets filled through its selection handler.
            lsGenre.SelectedIndex = 0
            bSaveGenre.Enabled = True
            txtGenre.Enabled = True
            bDeleteGenre.Enabled = True
        Else
            bSaveGenre.Enabled = False
            txtGenre.Enabled = False
            bDeleteGenre.Enabled = False
        End If

        Return False
    End Function

    Private Sub lsGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsGenre.SelectedIndexChanged
        If lsGenre.SelectedIndex >= 0 Then
            ' With several genres selected, SelectedItem is the first of them, so SaveGenre
            ' renames only that one.
            txtGenre.Text = DirectCast(lsGenre.SelectedItem, Utils.TableData).TableName
        End If
    End Sub

    Private Sub AddGenre()
        If txtNewGenre.Text = "" Then
            MsgBox("Please enter a genre name!", MsgBoxStyle.Critical, "Error")
            Return
        Else
            ' Called with ID 0 to add; SaveGenre makes the same call with the selected genre's ID
            ' to rename.
            DatabaseHelper.DeleteRecord(txtNewGenre.Text, 0)
            txtNewGenre.Clear()
            Load_GenreList()
        End If
    End Sub

    Private Sub SaveGenre()
        If MsgBox("Rename genre """ & DirectCast(lsGenre.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtGenre.Text & "?", MsgBoxStyle.OkCancel, "Rename Genre") = MsgBoxResult.Ok Then
            DatabaseHelper.DeleteRecord(txtGenre.Text, DirectCast(lsGenre.SelectedItem, Utils.TableData).TableID)
            txtGenre.Clear()
            Load_GenreList()
        End If
    End Sub

    Private Sub DeleteGenres()
        If MsgBox("Are you sure you want to delete the selected genres?", MsgBoxStyle.OkCancel, "Delete Genres") = MsgBoxResult.Ok Then
            ' One call per selected genre ID and no result is checked, so a failure for one genre
            ' does not stop the others.
            For Each item As Utils.TableData In lsGenre.SelectedItems
                DatabaseHelper.WriteLogEntry(item.TableID)
            Next
            ' The reload comes after the loop because clearing lsGenre inside it would change
            ' SelectedItems while they are being enumerated.
            Load_GenreList()
        End If
    End Sub

    Private Sub bAddGenre_Click(sender As Object, e As EventArgs) Handles bAddGenre.Click
        AddGenre()
    End Sub

    Private Sub bSaveGenre_Click(sender As Object, e As EventArgs) Handles bSaveGenre.Click
        SaveGenre()
    End Sub

    Private Sub bDeleteGenre_Click(sender As Object, e As EventArgs) Handles bDeleteGenre.Click
        DeleteGenres()
    End Sub

#End Region

#Region "Close"

    ''' <summary>
    ''' Only OK calls ghx before closing; the Cancel button closes without it.
    ''' </summary>
    Private Sub bOk_Click(sender As Object, e As EventArgs) Handles bOk.Click
        MyServices.Forms.PlaybackEngine.ghx()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every add, rename and delete has already been sent through DatabaseHelper when it was
    ''' confirmed, so Cancel only closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, OK, Cancel or the window's close box, so the caller is flagged
    ''' even when the form is cancelled.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If callerForm IsNot Nothing Then
            ' The caller is recognized by its Name string and then cast to TrackImportForm; any
            ' other caller is left untouched.
            If callerForm.Name = "Music_Tools/ConfigGenres" Then
                CType(callerForm, TrackImportForm).ReloadGenres = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form gets keys before the focused control because KeyPreview is on, so Enter runs the
    ''' add or rename action that belongs to the focused text box; with no matching box focused,
    ''' nothing happens.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyValue)
            Case Keys.Enter
                If txtNewCategory.Focused Then
                    AddCategory()
                ElseIf txtCategory.Focused AndAlso bSaveCategory.Enabled Then
                    SaveCategory()
                ElseIf txtNewSubcategory.Focused Then
                    AddSubcategory()
                ElseIf txtSubcategory.Focused Then
                    SaveSubcategory()
                ElseIf txtNewGenre.Focused Then
                    AddGenre()
                ElseIf txtGenre.Focused Then
                    SaveGenre()
                End If
                Exit Select
        End Select
    End Sub

#End Region
End Class
