''' <summary>
''' Lets the user add, rename and delete categories, subcategories and genres held in a MySQL
''' database, using a category combo box, a subcategory combo box and a genre list box. On load,
''' each list is filled from its table, and the subcategory list is always filtered by whichever
''' category is selected, so it must be refilled whenever that selection changes. Every add, rename
''' or delete goes through MyDatabase and is followed by a refill of the affected lists, so the
''' controls always show what the tables now hold. The Edit and Delete controls are switched on or
''' off by each Populate routine and by the category selection handler. On closing, the form
''' notifies the main form or the owning mass-import form.
''' </summary>
Public Class FormCategories
    ''' <summary>
    ''' Name of the language file used in every lookup in LoadLanguage.
    ''' </summary>
    Private newFile As String = "Categories.xml"

    '
    ' Description: Create instance of form and handle input.
    '
    ' Arguments: owner - form that opened this window.
    '
    ' Returns: None
    '
    Dim xOwner As Form = Nothing
    Sub New(Optional ByVal owner As Form = Nothing)
        If owner IsNot Nothing Then
            ' When no owner is given, xOwner stays Nothing, and the closing handler then skips the
            ' owner notification.
            xOwner = owner
        End If
        ' Let Windows set up everything.
        InitializeComponent()
    End Sub

    '
    ' Description: Load options from sql database.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub FormCategoriesLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PopulateSubcategory reads the selected category, so it has to run after
        ' PopulateCategories has filled the category list and selected its first item.
        PopulateCategories()
        PopulateSubcategory()
        PopulateGenre()
        ' Keeps this window above others when the shared AlwaysOnTop setting is on.
        TopMost = garraVan.Vars.AlwaysOnTop
        LoadLanguage()
    End Sub

    '
    ' Description: Load language strings from XML file.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub LoadLanguage()
        topLabel.Text = garraVan.Lang.GetString(newFile, "MainTitle.Text", "")
        grCategory.Text = garraVan.Lang.GetString(newFile, "Group.Category.Text", "")
        grSubcategory.Text = garraVan.Lang.GetString(newFile, "Group.Subcategory.Text", "")
        grGenre.Text = garraVan.Lang.GetString(newFile, "Group.Genre.Text", "")

        ' All three rename buttons share the same "Button.Rename.Text" key, so they always show
        ' the same caption.
        bSaveCategory.Text = garraVan.Lang.GetString(newFile, "Button.Rename.Text", "")
        bSaveSubcategory.Text = garraVan.Lang.GetString(newFile, "Button.Rename.Text", "")
        bSaveGenre.Text = garraVan.Lang.GetString(newFile, "Button.Rename.Text", "")
        bOk.Text = garraVan.Lang.GetString(newFile, "Button.Ok.Text", "")
    End Sub

    '
    ' Description: Load categories from sql database.
    '
    ' Arguments: None
    '
    ' Returns: Boolean - always false.
    '
    Private Function PopulateCategories() As Boolean
        ' Empty the list first. 
        cbCategory.Items.Clear()

        Dim status As Integer
        Dim i As Integer
        Dim sqlSelect As String
        Dim mysql As New garraVan.MysqlClass
        Dim ds As New DataSet
        sqlSelect = "SELECT ID, name FROM category ORDER BY ID ASC"
        ' The returned value is used as the number of rows read into the first table of ds; zero
        ' or less leaves the combo box empty.
        status = mysql.MysqlQuery(sqlSelect, ds)
        If status > 0 Then
            For i = 0 To (status - 1)
                ' Each item pairs the row's ID with its name, so later handlers can cast
                ' SelectedItem back to TableData. For example, status 3 reads rows 0, 1 and 2.
                cbCategory.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(i)("ID")), CStr(ds.Tables(0).Rows(i)("name"))))
            Next i
        End If
        sqlSelect = Nothing
        ds.Dispose()
        mysql = Nothing
        status = Nothing
        If cbCategory.Items.Count > 0 Then
            ' Picking the first entry gives PopulateSubcategory and the rename and delete handlers
            ' a category to work on; with no rows, nothing is selected.
            cbCategory.SelectedIndex = 0
        End If
        Return False
    End Function

    '
    ' Description: Load subcategories from sql database.
    '
    ' Arguments: None
    '
    ' Returns: Boolean - always false.
    '
    Private Function PopulateSubcategory() As Boolean
        ' Empty the list first. 
        cbEditSubcategory.Items.Clear()

        Dim status As Integer
        Dim i As Integer
        Dim sqlSelect As String
        Dim mysql As New garraVan.MysqlClass
        Dim Ds As New DataSet
        Dim catData As garraVan.Utils.TableData
        ' Needs a selected category: if cbCategory holds nothing, catData is Nothing and the next
        ' line cannot read TableID.
        catData = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData)
        ' Lists only the subcategories whose parentid matches the selected category, sorted by
        ' name; for example, category ID 12 gives "WHERE parentid=12".
        sqlSelect = "SELECT ID, name FROM subcategory WHERE parentid=" & catData.TableID & " ORDER BY name ASC"
        status = mysql.MysqlQuery(sqlSelect, Ds)
        If status > 0 Then
            Dim final As Integer = status - 1
            For i = 0 To final
                cbEditSubcategory.Items.Add(New garraVan.Utils.TableData(CInt(Ds.Tables(0).Rows(i)("ID")), CStr(Ds.Tables(0).Rows(i)("name"))))
            Next
        End If
        mysql = Nothing
        sqlSelect = Nothing
        Ds.Dispose()
        status = Nothing
        ' Edit controls are usable only when there is a subcategory to act on. When the list is
        ' empty, the edit box is cleared so it does not keep the previous category's subcategory
        ' name.
        If cbEditSubcategory.Items.Count > 0 Then
            cbEditSubcategory.SelectedIndex = 0
            bDeleteSubcategory.Enabled = True
            bSaveSubcategory.Enabled = True
            tEditSubcategory.Enabled = True
        Else
            bDeleteSubcategory.Enabled = False
            bSaveSubcategory.Enabled = False
            tEditSubcategory.Clear()
            tEditSubcategory.Enabled = False
        End If
        Return False
    End Function

    '
    ' Description: Load genres from sql database.
    '
    ' Arguments: None
    '
    ' Returns: Boolean - always false.
    '
    Private Function PopulateGenre() As Boolean
        lsGenre.Items.Clear()

        Dim status As Integer
        Dim i As Integer
        Dim sqlSelect As String
        Dim mysql As New garraVan.MysqlClass
        Dim Ds As New DataSet
        sqlSelect = "SELECT ID, name FROM genre ORDER BY name ASC"
        status = mysql.MysqlQuery(sqlSelect, Ds)
        If status > 0 Then
            Dim final As Integer = status - 1
            For i = 0 To final
                ' Genres go into a list box rather than a combo box, so DeleteGenre can act on
                ' several selected items at once.
                lsGenre.Items.Add(New garraVan.Utils.TableData(CInt(Ds.Tables(0).Rows(i)("ID")), CStr(Ds.Tables(0).Rows(i)("name"))))
            Next
        End If
        mysql = Nothing
        sqlSelect = Nothing
        Ds.Dispose()
        status = Nothing
        ' Same enable rule as for subcategories: with no genres, delete, rename and the edit box
        ' are turned off.
        If lsGenre.Items.Count > 0 Then
            lsGenre.SelectedIndex = 0
            bDeleteGenre.Enabled = True
            bSaveGenre.Enabled = True
            tEditGenre.Enabled = True
        Else
            bDeleteGenre.Enabled = False
            bSaveGenre.Enabled = False
            tEditGenre.Enabled = False
        End If
        Return False
    End Function

    '
    ' Description: Add a new category to the sql database and reload the category list.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub AddCategory()
        Dim CategoryToAdd As String = tCategory.Text
        ' Only an empty box is rejected; text made only of spaces is passed on as a name.
        If Not String.IsNullOrEmpty(CategoryToAdd) Then
            ' Called with 0 as the second argument for a new category, whereas SaveCategory passes
            ' the selected ID.
            MyDatabase.AddCategory(CategoryToAdd, 0)
            tCategory.Clear()
            PopulateCategories()
            ' Refreshes the subcategory list for whichever category PopulateCategories now has
            ' selected.
            PopulateSubcategory()
        Else
            MsgBox("Please enter a category name!")
        End If
    End Sub

    '
    ' Description: Add a new subcategory to the sql database and reload the subcategory list.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub AddSubcategory()
        If tSubcategory.Text = "" Then
            MsgBox("Please enter a subcategory name!", vbCritical, "Required Info")
            Return
        End If
        ' If we get here then add item to list and update
        Dim CategoryToAdd As String = tSubcategory.Text
        ' The new subcategory is attached to the category currently shown in cbCategory.
        Dim catData As garraVan.Utils.TableData = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData)
        ' Passes the parent category ID and 0 as the third argument for a new entry;
        ' SaveSubcategory instead passes 0 and the existing ID.
        MyDatabase.AddSubcategory(CategoryToAdd, catData.TableID, 0)
        tSubcategory.Clear()
        PopulateSubcategory()
    End Sub

    '
    ' Description: Add a new genre to the sql database and reload the genre list box.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub AddGenre()
        If tAddGenre.Text = "" Then
            MsgBox("Please enter a Genre category!", vbCritical, "Required Info")
            Return
        End If
        ' If we get here then add item to list and update
        MyDatabase.AddGenre(tAddGenre.Text, 0)
        tAddGenre.Clear()
        PopulateGenre()
    End Sub

    '
    ' Description: Rename the currently selected category.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub SaveCategory()
        Dim catData As garraVan.Utils.TableData = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData)
        Dim msg As String = "Are you sure you want to rename " & catData.TableName & " category to" & _
                            Environment.NewLine & tEditCategory.Text & "?"
        If MsgBox(msg, vbOKCancel, "Rename Category") = vbOK Then
            ' The same AddCategory call as in adding, but given the selected ID, so the existing
            ' row is targeted instead of a new one.
            MyDatabase.AddCategory(tEditCategory.Text, catData.TableID)
            PopulateCategories()
            PopulateSubcategory()
        End If
    End Sub

    '
    ' Description: Rename the currently selected subcategory.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub SaveSubcategory()
        Dim catData As garraVan.Utils.TableData = DirectCast(cbEditSubcategory.SelectedItem, garraVan.Utils.TableData)
        Dim msg As String = "Are you sure you want to rename " & catData.TableName & " subcategory to" & _
                            Environment.NewLine & tEditSubcategory.Text & "?"
        If MsgBox(msg, vbOKCancel, "Rename Subcategory") = vbOK Then
            ' Argument order differs from AddSubcategory: the parent is 0 here and the selected
            ' subcategory's ID is the third argument.
            MyDatabase.AddSubcategory(tEditSubcategory.Text, 0, catData.TableID)
            tEditSubcategory.Clear()
            PopulateSubcategory()
        End If
    End Sub

    '
    ' Description: Rename the currently selected genre from the genre list box.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub SaveGenre()
        Dim catData As garraVan.Utils.TableData = DirectCast(lsGenre.SelectedItem, garraVan.Utils.TableData)
        Dim msg As String = "Are you sure you want to rename " & catData.TableName & " genre to" & _
                            Environment.NewLine & tEditGenre.Text & "?"
        If MsgBox(msg, vbOKCancel, "Rename Genre") = vbOK Then
            MyDatabase.AddGenre(tEditGenre.Text, catData.TableID)
            tEditGenre.Clear()
            PopulateGenre()
        End If
    End Sub

    '
    ' Description: Delete the currently selected category from the sql database.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub DeleteCategory()
        Dim CatData As garraVan.Utils.TableData = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData)
        ' IDs 11 and below are refused as default categories. This repeats the check in
        ' CbCategorySelectedIndexChanged, which already disables the delete button for them: ID 11
        ' is refused, ID 12 may be deleted.
        If CatData.TableID <= 11 Then
            MsgBox("You cannot delete a default category!", MsgBoxStyle.Exclamation, "Warning")
        ElseIf MsgBox("Are you sure you want to delete " & CatData.TableName & " category?", vbOKCancel, "Delete Category") = vbOK Then
            ' A False result means the delete did not happen; the message then points the user to
            ' the category's subcategories, and the lists are left as they were.
            If Not MyDatabase.DeleteCategory(CatData.TableID) Then
                MsgBox("You cannot delete this categoy!" & Environment.NewLine & "Please delete its subcategories first.", MsgBoxStyle.Exclamation, "Warning")
            Else
                PopulateCategories()
                PopulateSubcategory()
            End If
        End If
    End Sub

    '
    ' Description: Delete the currently selected subcategory from the sql database.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub DeleteSubcategory()
        Dim CatData As garraVan.Utils.TableData = DirectCast(cbEditSubcategory.SelectedItem, garraVan.Utils.TableData)
        If MsgBox("Are you sure you want to delete " & CatData.TableName & " subcategory?", vbOKCancel, "Delete Subcategory") = vbOK Then
            If Not MyDatabase.DeleteSubcategory(CatData.TableID) Then
                MsgBox("You cannot delete subcategory because some songs are assigned to this subcategory!", vbCritical, "Warning")
            End If
            ' Refills the list whether or not the delete succeeded, which also resets the
            ' selection to the first entry.
            PopulateSubcategory()
        End If
    End Sub

    '
    ' Description: Delete the selected genres from the sql database.
    '
    ' Arguments: None
    '
    ' Returns: None
    '
    Private Sub DeleteGenre()
        If MsgBox("Are you sure you want to delete all selected genres?", vbOKCancel, "Delete Genre") = vbOK Then
            ' Removes every selected genre, not just the focused one. The list is refilled only
            ' after the loop, so the collection being enumerated is not changed midway.
            For Each cat As garraVan.Utils.TableData In lsGenre.SelectedItems
                MyDatabase.DeleteGenre(cat.TableID)
            Next cat
            PopulateGenre()
        End If
    End Sub

    Private Sub BAddCategoryClick(sender As Object, e As EventArgs) Handles bAddCategory.Click
        AddCategory()
    End Sub

    Private Sub BAddSubcategoryClick(sender As Object, e As EventArgs) Handles bAddSubcategory.Click
        AddSubcategory()
    End Sub

    Private Sub BSaveCategoryClick(sender As Object, e As EventArgs) Handles bSaveCategory.Click
        SaveCategory()
    End Sub

    Private Sub BDeleteCategoryClick(sender As Object, e As EventArgs) Handles bDeleteCategory.Click
        DeleteCategory()
    End Sub

    Private Sub BSaveSubcategoryClick(sender As Object, e As EventArgs) Handles bSaveSubcategory.Click
        SaveSubcategory()
    End Sub

    Private Sub BDeleteSubcategoryClick(sender As Object, e As EventArgs) Handles bDeleteSubcategory.Click
        DeleteSubcategory()
    End Sub

    Private Sub CbCategorySelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        Dim CatData As garraVan.Utils.TableData = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData)
        ' Default categories (ID 11 or below) cannot be renamed or deleted, so both buttons are
        ' disabled while one is selected.
        If CatData.TableID <= 11 Then
            bDeleteCategory.Enabled = False
            bSaveCategory.Enabled = False
        Else
            bDeleteCategory.Enabled = True
            bSaveCategory.Enabled = True
        End If
        ' The subcategory list is refilled whenever the category changes, so it never shows
        ' entries belonging to the previous category.
        PopulateSubcategory()
        tEditCategory.Text = CatData.TableName
    End Sub

    Private Sub CbEditSubcategorySelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEditSubcategory.SelectedIndexChanged
        ' Do we have a selection in the list? 
        If cbEditSubcategory.SelectedIndex >= 0 Then
            ' Put the selected name into the edit box
            tEditSubcategory.Text = DirectCast(cbEditSubcategory.SelectedItem, garraVan.Utils.TableData).TableName
        End If
    End Sub

    Private Sub BOkClick(sender As Object, e As EventArgs) Handles bOk.Click
        ' Asks the default MainForm instance to refresh its lists before this window closes.
        My.Forms.MainForm.PopulateSweepers()
        Me.Close()
    End Sub

    Private Sub BAddMoodClick(sender As Object, e As EventArgs) Handles bAddGenre.Click
        AddGenre()
    End Sub

    Private Sub BSaveMoodClick(sender As Object, e As EventArgs) Handles bSaveGenre.Click
        SaveGenre()
    End Sub

    Private Sub BDeleteMoodClick(sender As Object, e As EventArgs) Handles bDeleteGenre.Click
        DeleteGenre()
    End Sub

    Private Sub LsMoodsSelectedIndexChanged(sender As Object, e As EventArgs) Handles lsGenre.SelectedIndexChanged
        ' Do we have a selection in the list? 
        If lsGenre.SelectedIndex >= 0 Then
            ' Put the selected name into the edit box
            tEditGenre.Text = DirectCast(lsGenre.SelectedItem, garraVan.Utils.TableData).TableName
        End If
    End Sub

    Private Sub FormCategoriesFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The Name check comes before the DirectCast, so the cast only runs on a FormMassImport,
        ' and AndAlso keeps a missing owner from being read.
        If xOwner IsNot Nothing AndAlso xOwner.Name = "FormMassImport" Then
            ' Sets the owner's ReloadCategories flag after edits made here.
            DirectCast(xOwner, FormMassImport).ReloadCategories = True
        End If
    End Sub

    Private Sub FormCategories_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim KeysPressed As Integer = e.KeyValue
        ' KeyValue 13 is the Enter key, which runs the add or rename action of whichever text box
        ' has focus. Only one control can hold focus, so at most one branch runs.
        If KeysPressed = 13 Then
            If tCategory.Focused Then
                AddCategory()
            End If
            If tSubcategory.Focused Then
                AddSubcategory()
            End If
            If tAddGenre.Focused Then
                AddGenre()
            End If
            ' Checking the button's Enabled state keeps Enter from renaming a default category,
            ' which the button alone already prevents.
            If tEditCategory.Focused AndAlso bSaveCategory.Enabled Then
                SaveCategory()
            End If
            ' No extra check is needed here, because PopulateSubcategory disables this box when
            ' the list is empty, and a disabled box cannot have focus.
            If tEditSubcategory.Focused Then
                SaveSubcategory()
            End If
            If tEditGenre.Focused Then
                SaveGenre()
            End If
        End If
    End Sub

End Class
