' Lets the user add, rename and delete categories, their subcategories and genres, each shown from
' a MySQL query as Utils.TableData items carrying an ID and a name. Every change goes through
' DatabaseHelper and is followed by reloading the affected list, so the controls always reflect
' the database rather than being edited in place. The subcategory list depends on the selected
' category, so categories must be loaded first. Closing the form can signal an owning ImportForm
' to refresh its lists, and the OK button also refreshes the session's categories.
Imports garraVan

Partial Public Class CategoryManagerForm
    ''' <summary>
    ''' Path of config.ini next to the executable, passed to Lang.GetString for every caption.
    ''' </summary>
    Dim strConfigFile As String = Application.StartupPath + "\" + "config.ini"
    ''' <summary>
    ''' Optional caller form, kept so FormClosing can tell an ImportForm to refresh; stays Nothing
    ''' when none is passed.
    ''' </summary>
    Dim objForm As Form = Nothing

    ''' <summary>
    ''' The caller form is stored before InitializeComponent, and TopMost follows the global
    ''' Vars.AlwaysOnTop setting.
    ''' </summary>
    Sub New(Optional ByVal objInForm As Form = Nothing)
        If objInForm IsNot Nothing Then
            objForm = objInForm
        End If
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub GenresForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order matters: LoadSubcategories reads cbCategory.SelectedItem, so categories must be
        ' filled and selected first.
        LoadCategories()
        LoadSubcategories()
        LoadGenres()
        Translate()
    End Sub

#Region "Translate"
    Private Sub Translate()
        Me.lsTitle.Text = Lang.GetString(strConfigFile, "gen_genres", "")
        Me.gbEditCategories.Text = Lang.GetString(strConfigFile, "edit_categories", "")
        Me.gbEditSubcategory.Text = Lang.GetString(strConfigFile, "edit_subcat", "")
        Me.gbEditGenres.Text = Lang.GetString(strConfigFile, "edit_genres", "")
        Me.bSaveCategory.Text = Lang.GetString(strConfigFile, "save", "")
        Me.bSaveSubcategory.Text = Lang.GetString(strConfigFile, "save", "")
        Me.bSaveGenre.Text = Lang.GetString(strConfigFile, "save", "")
        Me.bOk.Text = Lang.GetString(strConfigFile, "ok", "")
    End Sub
#End Region

#Region "Load Data"
    ''' <summary>
    ''' Rebuilds cbCategory from the categories table sorted by name and selects the first entry,
    ''' which raises cbCategory_SelectedIndexChanged and so also refreshes the subcategory list and
    ''' button states.
    ''' </summary>
    Private Function LoadCategories() As Boolean
        cbCategory.Items.Clear()
        Dim dbc As New MysqlClass
        Dim ds As New DataSet
        Dim sql As String = "SELECT * FROM categories ORDER BY name ASC"
        Dim count As Integer = dbc.MysqlQuery(sql, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                cbCategory.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("num")), CStr(ds.Tables(0).Rows(i).Item("name"))))
            Next
        End If
        sql = Nothing
        ds.Dispose()
        count = 0
        If cbCategory.Items.Count > 0 Then
            cbCategory.SelectedIndex = 0
        End If
    End Function

    ''' <summary>
    ''' Needs a selected category, because the query filters subcategories by that category's
    ''' TableID. When none match, the edit controls are disabled and the edit box is cleared, so
    ''' Enter on it cannot reach SaveSubcategory.
    ''' </summary>
    Private Function LoadSubcategories() As Boolean
        cbEditSubcategory.Items.Clear()
        Dim dbc As New MysqlClass
        Dim ds As New DataSet
        Dim sql As String = "SELECT * FROM subcategories WHERE cat_id = '" & CStr(CType(cbCategory.SelectedItem, Utils.TableData).TableID) & "' ORDER BY name ASC"
        Dim count As Integer = dbc.MysqlQuery(sql, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                cbEditSubcategory.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("num")), CStr(ds.Tables(0).Rows(i).Item("name"))))
            Next
        End If
        sql = Nothing
        ds.Dispose()
        count = 0
        If cbEditSubcategory.Items.Count > 0 Then
            cbEditSubcategory.SelectedIndex = 0
            bDeleteSubcategory.Enabled = True
            bSaveSubcategory.Enabled = True
            txtEditSubcategory.Enabled = True
        Else
            bDeleteSubcategory.Enabled = False
            bSaveSubcategory.Enabled = False
            txtEditSubcategory.Clear()
            txtEditSubcategory.Enabled = False
        End If
    End Function

    ''' <summary>
    ''' Genres come from the "genre" column, not "name". As with subcategories, an empty list
    ''' disables delete, save and the edit box.
    ''' </summary>
    Private Function LoadGenres() As Boolean
        lsGenre.Items.Clear()
        Dim dbc As New MysqlClass
        Dim ds As New DataSet
        Dim sql As String = "SELECT * FROM genres ORDER BY genre ASC"
        Dim count As Integer = dbc.MysqlQuery(sql, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                lsGenre.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("num")), CStr(ds.Tables(0).Rows(i).Item("genre"))))
            Next
        End If
        sql = Nothing
        ds.Dispose()
        count = 0
        If lsGenre.Items.Count > 0 Then
            lsGenre.SelectedIndex = 0
            bDeleteGenre.Enabled = True
            bSaveGenre.Enabled = True
            txtEditGenre.Enabled = True
        Else
            bDeleteGenre.Enabled = False
            bSaveGenre.Enabled = False
            txtEditGenre.Enabled = False
        End If
    End Function
#End Region

#Region "CATEGORIES"

    ''' <summary>
    ''' Whitespace-only text passes IsNullOrEmpty. After reloading, the first category
    ''' alphabetically is selected, not the new one; adding "Zebra" to a list starting with "Action"
    ''' leaves "Action" selected.
    ''' </summary>
    Private Sub AddCategory()
        If Not String.IsNullOrEmpty(txtCategory.Text) Then
            ' An ID of 0 is passed when adding; SaveCategory passes the selected category's ID for
            ' a rename.
            DatabaseHelper.InsertEntry(txtCategory.Text, 0)
            txtCategory.Clear()
            LoadCategories()
            LoadSubcategories()
            Exit Sub
        End If
        MsgBox("Please enter a category name.")
    End Sub

    Private Sub SaveCategory()
        ' Renames the selected category to the text in txtEditCategory after confirmation; Cancel
        ' leaves everything unchanged.
        If MsgBox("Rename category """ & CType(cbCategory.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtEditCategory.Text & "?", MsgBoxStyle.OkCancel, "Rename Category") = MsgBoxResult.Ok Then
            DatabaseHelper.InsertEntry(txtEditCategory.Text, CType(cbCategory.SelectedItem, Utils.TableData).TableID)
            LoadCategories()
            LoadSubcategories()
        End If
    End Sub

    Private Sub DeleteCategory()
        ' IDs 11 and below are treated as protected and cannot be deleted; the same threshold
        ' disables the save and delete buttons in cbCategory_SelectedIndexChanged.
        If CType(cbCategory.SelectedItem, Utils.TableData).TableID > 11 Then
            If MsgBox("Delete category """ & CType(cbCategory.SelectedItem, Utils.TableData).TableName & """?", MsgBoxStyle.OkCancel, "Delete Category") = MsgBoxResult.Ok Then
                ' Reloads only when the helper reports success; on False the lists keep their
                ' current state and an error is shown.
                If DatabaseHelper.SyncRecord(CType(cbCategory.SelectedItem, Utils.TableData).TableID) Then
                    LoadCategories()
                    LoadSubcategories()
                Else
                    MsgBox("The category could not be deleted." & Environment.NewLine & "Please try again.", MsgBoxStyle.Exclamation, "Error")
                End If
            End If
        Else
            MsgBox("This category is protected and cannot be deleted.", MsgBoxStyle.Exclamation, "Protected")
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

    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Assumes an item is selected, since TableID is read from SelectedItem directly.
        If CType(cbCategory.SelectedItem, Utils.TableData).TableID > 11 Then
            bDeleteCategory.Enabled = True
            bSaveCategory.Enabled = True
        Else
            bDeleteCategory.Enabled = False
            bSaveCategory.Enabled = False
        End If
        ' Refreshes subcategories for the newly chosen category before copying its name into the
        ' edit box.
        LoadSubcategories()
        txtEditCategory.Text = CType(cbCategory.SelectedItem, Utils.TableData).TableName
    End Sub

#End Region

#Region "SUBCATEGORIES"

    Private Sub AddSubcategory()
        ' Only an exactly empty string is rejected here; spaces are accepted.
        If txtSubcategory.Text = "" Then
            MsgBox("Please enter a subcategory name.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' Adding passes the parent category's ID and 0 as the last argument; SaveSubcategory
        ' passes 0 and the subcategory's own ID instead.
        DatabaseHelper.InsertLogEntry(txtSubcategory.Text, CType(cbCategory.SelectedItem, Utils.TableData).TableID, 0)
        txtSubcategory.Clear()
        LoadSubcategories()
    End Sub

    Private Sub SaveSubcategory()
        If MsgBox("Rename """ & CType(cbEditSubcategory.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtEditSubcategory.Text & "?", MsgBoxStyle.OkCancel, "Rename Subcategory") = MsgBoxResult.Ok Then
            ' Renames by the subcategory's own ID, with 0 for the category argument.
            DatabaseHelper.InsertLogEntry(txtEditSubcategory.Text, 0, CType(cbEditSubcategory.SelectedItem, Utils.TableData).TableID)
            txtEditSubcategory.Clear()
            LoadSubcategories()
        End If
    End Sub

    Private Sub DeleteSubcategory()
        If MsgBox("Delete subcategory """ & CType(cbEditSubcategory.SelectedItem, Utils.TableData).TableName & """?", MsgBoxStyle.OkCancel, "Delete Subcategory") = MsgBoxResult.Ok Then
            ' The list is reloaded only when the helper returns True; otherwise the entry stays
            ' and an error is shown.
            If DatabaseHelper.CheckAndRecord(CType(cbEditSubcategory.SelectedItem, Utils.TableData).TableID) Then
                LoadSubcategories()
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

    Private Sub cbEditSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEditSubcategory.SelectedIndexChanged
        ' Skips the update while nothing is selected, for example right after the list is cleared.
        If cbEditSubcategory.SelectedIndex >= 0 Then
            txtEditSubcategory.Text = CType(cbEditSubcategory.SelectedItem, Utils.TableData).TableName
        End If
    End Sub

#End Region

#Region "GENRES"

    Private Sub AddGenre()
        If txtAddGenre.Text = "" Then
            MsgBox("Please enter a genre name.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' Genres follow the same add/rename pattern: 0 for a new entry, the selected TableID for a
        ' rename.
        DatabaseHelper.InsertStatus(txtAddGenre.Text, 0)
        txtAddGenre.Clear()
        LoadGenres()
    End Sub

    Private Sub SaveGenre()
        If MsgBox("Rename """ & CType(lsGenre.SelectedItem, Utils.TableData).TableName & """ to:" & Environment.NewLine & txtEditGenre.Text & "?", MsgBoxStyle.OkCancel, "Rename Genre") = MsgBoxResult.Ok Then
            DatabaseHelper.InsertStatus(txtEditGenre.Text, CType(lsGenre.SelectedItem, Utils.TableData).TableID)
            txtEditGenre.Clear()
            LoadGenres()
        End If
    End Sub

    ''' <summary>
    ''' lsGenre allows several selected items, and each selected ID is passed to the helper in turn.
    ''' </summary>
    Private Sub DeleteGenres()
        If MsgBox("Delete the selected genres?", MsgBoxStyle.OkCancel, "Delete Genres") = MsgBoxResult.Ok Then
            For Each item As Object In lsGenre.SelectedItems
                DatabaseHelper.InsertCount(CType(item, Utils.TableData).TableID)
            Next
            ' Reloading only after the loop keeps SelectedItems intact while it is being
            ' enumerated; clearing the list inside the loop would change the collection
            ' mid-iteration.
            LoadGenres()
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

    Private Sub lsGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsGenre.SelectedIndexChanged
        ' Copies the first selected genre's name into the edit box, so with a multi-selection a
        ' rename applies to that item only.
        If lsGenre.SelectedIndex >= 0 Then
            txtEditGenre.Text = CType(lsGenre.SelectedItem, Utils.TableData).TableName
        End If
    End Sub

#End Region

#Region "CANCEL"
    Private Sub GenresForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter triggers the action for whichever text box has focus: the add boxes add, the edit
        ' boxes rename.
        Select Case e.KeyValue
            Case 13 ' ENTER KEY.
                If txtCategory.Focused Then
                    AddCategory()
                ElseIf txtSubcategory.Focused Then
                    AddSubcategory()
                ElseIf txtAddGenre.Focused Then
                    AddGenre()
                ElseIf txtEditCategory.Focused AndAlso bSaveCategory.Enabled Then
                    SaveCategory()
                ElseIf txtEditSubcategory.Focused Then
                    SaveSubcategory()
                ElseIf txtEditGenre.Focused Then
                    SaveGenre()
                End If
        End Select
    End Sub
#End Region

    Private Sub bOk_Click(sender As Object, e As EventArgs) Handles bOk.Click
        ' Refreshes the session's categories before closing, so other parts of the application see
        ' the changes; Button1 closes without doing this.
        App.Core.AppSession.RefreshCategories()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every way of closing, including OK and Button1.
    ''' </summary>
    Private Sub GenresForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not objForm Is Nothing Then
            ' Matches the caller by its Name property before casting, so any other caller form is
            ' left untouched.
            If objForm.Name = "ImportForm" Then
                DirectCast(objForm, ImportForm).RefreshLists = True
            End If
        End If
    End Sub

End Class
