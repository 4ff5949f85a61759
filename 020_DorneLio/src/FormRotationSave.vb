' Lets the user create, pick or delete a rotation, and hands the choice back only by setting the
' host form's rotationID. Loading fills two combo boxes with the same ID and name list from the
' rotations table: one for replacing and one for deleting. The radio buttons enable just the
' control their mode uses. Saving acts on whichever radio is checked.
Imports garraVan

Public Class FormRotationSave
    Private masterForm As FormSongRotations

    Public Sub New(xMaster As FormSongRotations)
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()

        '  Add any initialization after the Me.InitializeComponent() call.
        masterForm = xMaster
        ' Follows the global always-on-top setting so the dialog can stay above the host.
        Me.TopMost = Vars.AlwaysOnTop

    End Sub

    Sub FormRotationSaveLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Every caption is looked up by key in the Song Rotations language file.
        Me.Text = Lang.GetString("Song Rotations.xml", "FormSaveRotationTitle", "")

        rdNewRotation.Text = Lang.GetString("Song Rotations.xml", "rdNewRotation", "")
        rdReplaceRotation.Text = Lang.GetString("Song Rotations.xml", "rdReplaceRotation", "")
        rdDeleteRotation.Text = Lang.GetString("Song Rotations.xml", "rdDeleteRotation", "")
        butSave.Text = Lang.GetString("Song Rotations.xml", "frmSave", "")
        butCancel.Text = Lang.GetString("Song Rotations.xml", "frmCancel", "")

        Dim dbCon As New garraVan.MysqlClass
        Dim ds As New DataSet
        Dim sqlQuery As String
        Dim sqlResult As Integer

        ' Show Rotations list
        sqlQuery = "SELECT `ID`, `name` FROM `rotations` ORDER BY `name` ASC;"
        sqlResult = dbCon.MysqlQuery(sqlQuery, ds)
        If sqlResult > 0 Then
            cbRotations.Items.Clear()
            ' sqlResult is used as the row count, so each returned row adds one TableData item
            ' (ID, name) to both lists, in name order.
            For i As Integer = 0 To sqlResult - 1
                cbRotations.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("ID").ToString), ds.Tables(0).Rows(i).Item("name").ToString))
                cbRotations2.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("ID").ToString), ds.Tables(0).Rows(i).Item("name").ToString))
            Next
            ' Preselecting the first entry gives replace and delete a SelectedItem. With no rows
            ' both lists stay empty, and those modes do nothing on save.
            If cbRotations.Items.Count > 0 Then cbRotations.SelectedIndex = 0
            If cbRotations2.Items.Count > 0 Then cbRotations2.SelectedIndex = 0
        End If
        dbCon = Nothing
        ds.Dispose()
        sqlQuery = Nothing
        sqlResult = Nothing

        ' Start in New mode; when this changes the checked state, its handler enables just the
        ' name box.
        rdNewRotation.Checked = True
    End Sub

    Sub RdNewRotationCheckedChanged(sender As Object, e As EventArgs) Handles rdNewRotation.CheckedChanged
        txRotationName.Enabled = True
        cbRotations.Enabled = False
        cbRotations2.Enabled = False
    End Sub

    Sub RdReplaceRotationCheckedChanged(sender As Object, e As EventArgs) Handles rdReplaceRotation.CheckedChanged
        txRotationName.Enabled = False
        cbRotations.Enabled = True
        cbRotations2.Enabled = False
    End Sub

    Sub RdDeleteRotationCheckedChanged(sender As Object, e As EventArgs) Handles rdDeleteRotation.CheckedChanged
        txRotationName.Enabled = False
        cbRotations.Enabled = False
        cbRotations2.Enabled = True
    End Sub

    Sub ButSaveClick(sender As Object, e As EventArgs) Handles butSave.Click

        Dim dbCon As New garraVan.MysqlClass
        Dim sqlQuery As String = Nothing
        Dim ds As New DataSet

        ' An empty name turns the box pink and skips the insert, leaving sqlResult at 0 so no ID
        ' lookup happens.
        If rdNewRotation.Checked Then
            Dim sqlResult As Integer = 0
            If txRotationName.Text.Length > 0 Then
                txRotationName.BackColor = Color.White
                ' With INSERT IGNORE a rejected row is not an error; the ID lookup below runs only
                ' when SQLInsert returns more than zero.
                sqlQuery = "INSERT IGNORE INTO `rotations` SET `name`='" & Utils.QueryFix(txRotationName.Text) & "';"
                sqlResult = dbCon.SQLInsert(sqlQuery)
            Else
                txRotationName.BackColor = Color.Pink
            End If
            If sqlResult > 0 Then
                ' The new row's ID is found again by name, taking the first match; if none comes
                ' back the host gets 0.
                sqlQuery = "SELECT `ID` FROM `rotations` WHERE `name`='" & Utils.QueryFix(txRotationName.Text) & "' LIMIT 1;"
                ds.Clear()
                sqlResult = dbCon.MysqlQuery(sqlQuery, ds)
                If sqlResult > 0 Then
                    masterForm.rotationID = CInt(ds.Tables(0).Rows(0).Item("ID").ToString)
                Else
                    masterForm.rotationID = 0
                End If
            End If
            sqlResult = Nothing
        End If

        If rdReplaceRotation.Checked AndAlso cbRotations.SelectedItem IsNot Nothing Then
            ' Replace mode only hands the chosen rotation's ID back; nothing is written here.
            masterForm.rotationID = DirectCast(cbRotations.SelectedItem, garraVan.Utils.TableData).TableID
        End If

        If rdDeleteRotation.Checked AndAlso cbRotations2.SelectedItem IsNot Nothing Then
            ' Both statements go in one call: list entries whose pID matches are removed first,
            ' then the rotation itself, and the host's rotationID is reset to 0.
            sqlQuery = "DELETE FROM `rotations_list` WHERE `pID`=" & DirectCast(cbRotations2.SelectedItem, garraVan.Utils.TableData).TableID & ";"
            sqlQuery &= "DELETE FROM `rotations` WHERE `ID`=" & DirectCast(cbRotations2.SelectedItem, garraVan.Utils.TableData).TableID & ";"
            dbCon.SQLInsert(sqlQuery)
            masterForm.rotationID = 0
        End If

        dbCon = Nothing
        sqlQuery = Nothing
        ds.Dispose()
        ' Stays open only when New mode has an empty name, so the pink box can be corrected; every
        ' other path closes, even when nothing was saved.
        If Not (rdNewRotation.Checked AndAlso txRotationName.Text.Length = 0) Then Close()
    End Sub

    Sub ButCancelClick(sender As Object, e As EventArgs) Handles butCancel.Click
        Close()
    End Sub

    Sub FormRotationSaveFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed as it closes, so each use needs a new instance.
        Dispose()
    End Sub
End Class
