''' <summary>
''' Lets the user pick a stored rotation, a length in minutes and a position, then passes them to
''' the host form's LoadRotationID and closes. The rotation list is filled from the rotations table
''' on load; if the query returns no rows, one entry with ID 0 is added, which the create button
''' rejects.
''' </summary>
Public Class FormPlaylistFromRotation
    Private ReadOnly hostForm As New FormMain

    Public Sub New(ByVal FormHost As FormMain)
        InitializeComponent()
        hostForm = FormHost
    End Sub

    Private Sub FormPlaylistFromRotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateRotations()
        ' The minute limit is 1440 (24 hours) when RdPro returns True, otherwise 60.
        If garraVan.Vars.RdPro() Then
            nmMinutes.Maximum = 60 * 24
        Else
            nmMinutes.Maximum = 60
        End If
        cbPosition.SelectedIndex = 0
    End Sub

    Private Sub PopulateRotations()
        cbRotations.Items.Clear()
        Dim result As New DataSet
        Dim sql As String = "SELECT `ID`, `name` FROM `rotations` ORDER BY `name`;"
        ' The return value is used as the row count of the first table; zero or less leads to the
        ' ID 0 entry.
        Dim res As Integer = MyHost.MysqlQuery(sql, result)
        If res > 0 Then
            For i As Integer = 0 To res - 1
                cbRotations.Items.Add(New garraVan.Utils.TableData(CInt(result.Tables(0).Rows.Item(i).Item("ID").ToString), result.Tables(0).Rows.Item(i).Item("name").ToString))
            Next
        Else
            cbRotations.Items.Add(New garraVan.Utils.TableData(0, garraVan.Lang.GetString(PluginFileName, "txNoRotation", "")))
        End If
        result.Dispose()
        If cbRotations.Items.Count > 0 Then
            cbRotations.SelectedIndex = 0
        End If
    End Sub

    Private Sub ButCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCreate.Click
        ' PopulateRotations always adds and selects an item, so this cast expects a TableData to
        ' be selected.
        Dim rotationID As Integer = CType(cbRotations.SelectedItem, garraVan.Utils.TableData).TableID
        If rotationID > 0 Then
            hostForm.SetPlaylistName(False) = "New Rotation Playlist"
            ' The position is passed as the combo box's index, not its text.
            hostForm.LoadRotationID(rotationID, CDbl(nmMinutes.Value), cbPosition.SelectedIndex)
        Else
            MsgBox(garraVan.Lang.GetString(PluginFileName, "txNoRotationMsg", ""), MsgBoxStyle.Exclamation, "DorneLio")
            ' Returning here keeps the dialog open.
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
