' Lets the user list, add, rename and delete rows of the Events table, shown here as categories.
' Every change runs a SQL statement through MysqlClass and then calls Populate_List to reload the
' list box. Selecting an item stores it in Table, and Table's TableID picks the row that rename
' and delete act on.
Imports garraVan

Public Class CategoryForm
    ''' <summary>
    ''' Starts with ID 0 and no name until CategoryList_SelectedIndexChanged replaces it with the
    ''' selected item.
    ''' </summary>
    Dim Table As Utils.TableData = New Utils.TableData(0, Nothing)
    Sub New()
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub
    Private Sub CategoryForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Filling the list selects index 0, which raises SelectedIndexChanged and so sets Table
        ' and RenameTextBox before the captions are set.
        Populate_List()
        Me.Text = Lang.GetString("Edit_Categories", "", "")
        CategoriesGroup.Text = Lang.GetString("settings_Categories", True, "")
        butSave.Text = Lang.GetString("Close", True, "")
    End Sub
    Private Sub Populate_List()
        CategoryList.Items.Clear()
        Dim DS As New DataSet
        Dim Rows As Integer
        Dim Query As String = "SELECT * FROM Events ORDER BY EventName ASC"
        Rows = New MysqlClass().MysqlQuery(Query, DS)
        Dim iX As Integer
        ' With no rows the list stays empty and nothing is selected, so Table keeps its previous
        ' value.
        If Rows > 0 Then
            For iX = 0 To Rows - 1
                ' Each item pairs the EventID, converted with CInt from its string form, with the
                ' EventName text.
                CategoryList.Items.Add(New Utils.TableData(CInt(DS.Tables(0).Rows(iX).Item("EventID").ToString), DS.Tables(0).Rows(iX).Item("EventName").ToString))
            Next
            CategoryList.SelectedIndex = 0
        End If
        DS.Dispose()
        Query = Nothing
        Rows = 0
    End Sub

    Private Sub butRemove_Click(sender As Object, e As EventArgs) Handles butRemove.Click
        If MsgBox(Lang.GetString("Category_Delete_warning", "", ""), MsgBoxStyle.OkCancel, Lang.GetString("confirm", True, "")) = MsgBoxResult.Ok Then
            Dim Query = "DELETE FROM Events WHERE EventID = " & Table.TableID & ";"
            Dim MySQL As New MysqlClass
            MySQL.SQLInsert(Query)
            Query = Nothing
            ' Reloading selects the first item again, so Table moves to that item rather than
            ' staying on the deleted one.
            Populate_List()
            NewNameTextBox.Text = ""
        End If
    End Sub

    Private Sub butRename_Click(sender As Object, e As EventArgs) Handles butRename.Click
        ' An empty rename box does nothing and shows no confirmation.
        If RenameTextBox.Text.Length > 0 Then
            If MsgBox(Lang.GetString("Category_Rename_warning", "", ""), MsgBoxStyle.OkCancel, Lang.GetString("confirm", True, "")) = MsgBoxResult.Ok Then
                Dim Query As String = "UPDATE Events SET EventName = " & Utils.QueryFix(RenameTextBox.Text) & " WHERE (EventID = " & Table.TableID & ")"
                Dim MySQL As New MysqlClass
                MySQL.SQLInsert(Query)
                Query = Nothing
                Populate_List()
                RenameTextBox.Text = ""
            End If
        End If
    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        Me.Close()
    End Sub

    Private Sub ButADD_Click(sender As Object, e As EventArgs) Handles ButADD.Click
        If NewNameTextBox.Text.Length > 0 Then
            Dim Query As String = "INSERT INTO Events (EventName) VALUES(" & Utils.QueryFix(NewNameTextBox.Text) & ")"
            Dim MySQL As New MysqlClass
            MySQL.SQLInsert(Query)
            Query = Nothing

            Populate_List()
            NewNameTextBox.Text = ""
        End If
    End Sub

    Private Sub CategoryList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CategoryList.SelectedIndexChanged
        ' On an empty list this exits, leaving Table and the rename text unchanged.
        If CategoryList.Items.Count > 0 Then Table = CType(CategoryList.SelectedItem, Utils.TableData) Else Exit Sub
        RenameTextBox.Text = CType(CategoryList.SelectedItem, Utils.TableData).TableName
    End Sub
End Class
