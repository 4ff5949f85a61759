' Lets the user list, add, rename and delete rows of the events_categories table through a combo
' box and two text boxes. LoadEventCategories refills the combo box from the database, and each
' add, rename or delete writes through MysqlClass.SQLInsert and then reloads the list.
' SelectedItem holds the TableData of the current combo entry and supplies the ID used by rename
' and delete, so it has to stay in step with the combo box after every reload.
Option Explicit On
Imports System.Windows.Forms
Imports garraVan
Imports garraVan.Utils

Public Class FormEventCategories
    ''' <summary>
    ''' Starts as ID 0 with no name and goes back to that when the table is empty, so rename and
    ''' delete then address ID 0.
    ''' </summary>
    Dim SelectedItem As New TableData(0, Nothing)

    Private Sub FormEventCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = Vars.AlwaysOnTop
        LoadEventCategories()
        Me.Text = Lang.GetString("Event List.xml", "txEventsCategories", "")
        grCategories.Text = Lang.GetString("Event List.xml", "txEventsCategories", "")
        butSave.Text = Lang.GetString("Event List.xml", "txCategoriesClose", "")
    End Sub

    Private Sub LoadEventCategories()
        cbEventCategory.Items.Clear()
        Dim q As String, QueryResult As Integer
        Dim ds As New DataSet
        Dim db As New MysqlClass

        q = "SELECT `ID`, `name` FROM `events_categories` ORDER BY `name` ASC;"

        Dim i As Integer
        QueryResult = db.MysqlQuery(q, ds)
        ' QueryResult is used as the row count: every row from 0 to QueryResult - 1 is read from
        ' the first table of the DataSet.
        If QueryResult > 0 Then
            For i = 0 To QueryResult - 1
                cbEventCategory.Items.Add(New TableData(CInt(ds.Tables(0).Rows(i).Item("ID").ToString), ds.Tables(0).Rows(i).Item("name").ToString))
            Next
            ' Clear left the index at -1, so choosing the first entry raises SelectedIndexChanged,
            ' which refreshes SelectedItem and txRename with the first category in name order.
            cbEventCategory.SelectedIndex = 0
        Else
            SelectedItem = New TableData(0, Nothing)
            txRename.Text = ""
        End If

        ds.Dispose()
        db = Nothing
        q = Nothing
        QueryResult = Nothing
    End Sub

    Private Sub ButADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButADD.Click
        If txNew.Text.Length > 0 Then
            Dim q As String = "INSERT INTO `events_categories` SET `name`='" & QueryFix(txNew.Text) & "';"
            Dim db As New MysqlClass
            db.SQLInsert(q)
            q = Nothing
            db = Nothing
            LoadEventCategories()
            txNew.Text = ""
        End If
    End Sub

    Private Sub butRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemove.Click
        If MsgBox(Lang.GetString("Event List.xml", "txDeleteCategory", ""), MsgBoxStyle.OkCancel, Lang.GetString("Event List.xml", "txConfirmatioNeeded", "")) = MsgBoxResult.Ok Then
            ' Deletes the row whose ID is held in SelectedItem; after the reload the first
            ' category becomes selected.
            Dim q As String = "DELETE FROM `events_categories` WHERE `ID`='" & SelectedItem.TableID & "';"
            Dim db As New MysqlClass
            db.SQLInsert(q)
            q = Nothing
            db = Nothing
            LoadEventCategories()
            txNew.Text = ""
        End If
    End Sub

    Private Sub butRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRename.Click
        If txRename.Text.Length > 0 Then
            If MsgBox(Lang.GetString("Event List.xml", "txRenameCategory", ""), MsgBoxStyle.OkCancel, Lang.GetString("Event List.xml", "txConfirmatioNeeded", "")) = MsgBoxResult.Ok Then
                Dim q As String = "UPDATE `events_categories` SET `name`='" & QueryFix(txRename.Text) & "' WHERE `ID`='" & SelectedItem.TableID & "';"
                Dim db As New MysqlClass
                db.SQLInsert(q)
                q = Nothing
                db = Nothing
                LoadEventCategories()
                txRename.Text = ""
            End If
        End If
    End Sub

    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Me.Close()
    End Sub

    Private Sub cbEventCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEventCategory.SelectedIndexChanged
        ' Guards against an empty list, where the combo box's SelectedItem would be Nothing and
        ' reading TableName would fail.
        If cbEventCategory.Items.Count > 0 Then
            SelectedItem = CType(cbEventCategory.SelectedItem, TableData)
            txRename.Text = CType(cbEventCategory.SelectedItem, TableData).TableName
        End If
    End Sub
End Class
