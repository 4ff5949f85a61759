' Lets the user add, rename and remove rows of tblCatEvents through a list box. LoadData fills the
' list with TableData items built from each row's ID and CategoryName. Selecting an item stores it
' in UTable and puts its name in RenameBox. Each add, rename or delete runs its statement at once,
' then calls LoadData to refresh the list.
Imports garraVan

Public Class CategoryManagerForm

    ''' <summary>
    ''' Holds the selected category, whose ID is used by remove and rename. Until an item is
    ''' selected, its ID is 0.
    ''' </summary>
    Dim UTable As New Utils.TableData(0, Nothing)

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub CategoryManagerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
        ' Set Labels 
        Me.Text = Lang.GetString("categories_text", "window_title", "")
        CategoriesGroup.Text = Lang.GetString("categories_text", "grCategories", "")
        butSave.Text = Lang.GetString("categories_text", "butSave", "")
    End Sub

    Private Sub LoadData()
        CategoryList.Items.Clear()
        Dim Re As New DataSet
        Dim count, icount As Integer
        Dim QUERY As String
        Dim SQL As New MysqlClass
        QUERY = "SELECT * FROM " & "tblCatEvents" & ""
        ' The returned count is used as the number of rows in Re.Tables(0), so the loop reads rows
        ' 0 to count - 1.
        count = SQL.MysqlQuery(QUERY, Re)

        If count > 0 Then
            For icount = 0 To count - 1
                CategoryList.Items.Add(New Utils.TableData(CInt(Re.Tables(0).Rows(icount)("ID").ToString), Re.Tables(0).Rows(icount)("CategoryName").ToString))
            Next
            ' Selecting the first item raises SelectedIndexChanged, which sets UTable and
            ' RenameBox. With no rows, UTable keeps its earlier value.
            CategoryList.SelectedIndex = 0
        End If
        Re.Dispose()
        QUERY = Nothing
        count = 0
    End Sub
    Private Sub ADD_Click(sender As System.Object, e As System.EventArgs) Handles ButADD.Click
        ' Empty text is ignored, so no blank name is inserted.
        If NewCategoryBox.Text.Length > 0 Then
            Dim QUERY As String
            QUERY = ("INSERT INTO tblCatEvents (CategoryName) VALUES ('" + Utils.QueryFix(NewCategoryBox.Text) + "')")
            Dim SQL As New MysqlClass
            SQL.SQLInsert(QUERY)
            QUERY = Nothing
            LoadData()
            NewCategoryBox.Text = ""
        End If
    End Sub

    Private Sub butRemove_Click(sender As System.Object, e As System.EventArgs) Handles butRemove.Click
        'REMOVE SELECTED
        If MsgBox(Lang.GetString("common", "confirm", ""), MsgBoxStyle.OkCancel, Lang.GetString("dialogs", "continue", "")) = MsgBoxResult.Ok Then
            Dim QUERY As String
            QUERY = "DELETE FROM tblCatEvents WHERE ID = " & CType(UTable.TableID, String) & ""
            Dim SQL As New MysqlClass
            ' SQLInsert runs every write statement in this form, including this delete.
            SQL.SQLInsert(QUERY)
            QUERY = Nothing
            LoadData()
            NewCategoryBox.Text = ""
        End If
    End Sub

    Private Sub Rename_Click(sender As System.Object, e As System.EventArgs) Handles butRename.Click
        If RenameBox.Text.Length > 0 Then
            If MsgBox(Lang.GetString("dialogs", "confirm_rename", ""), MsgBoxStyle.OkCancel, Lang.GetString("dialogs", "rename", "")) = MsgBoxResult.Ok Then
                Dim QUERY As String
                QUERY = "UPDATE tblCatEvents set CategoryName = '" + Utils.QueryFix(RenameBox.Text) + "' WHERE ID = " & CType(UTable.TableID, String) & ""
                Dim SQL As New MysqlClass
                SQL.SQLInsert(QUERY)
                QUERY = Nothing
                LoadData()
                RenameBox.Text = ""
            End If
        End If
    End Sub

    Private Sub Save_Click(sender As System.Object, e As System.EventArgs) Handles butSave.Click
        ' Each button has already written its change, so closing is enough.
        Me.Close()

    End Sub

    Private Sub CategoryList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CategoryList.SelectedIndexChanged
        ' Clearing the list in LoadData can raise this event with no items, and this check skips
        ' that case.
        If CategoryList.Items.Count > 0 Then
            UTable = CType(CategoryList.SelectedItem, Utils.TableData)
            RenameBox.Text = CType(CategoryList.SelectedItem, Utils.TableData).TableName
        End If
    End Sub

End Class
