''' <summary>
''' Edits the query text stored under one row of the host rotations form. The text is read from and
''' written back through the host's indexed SetQuery property, using the row index given to the
''' constructor. Running it first substitutes variables, then binds the first result table to the
''' grid.
''' </summary>
Public Class FormQuery
    Dim fHost As FormSongRotations
    Dim rowIDX As Integer = -1

    Public Sub New(Host As FormSongRotations, rowID As Integer)

        fHost = Host
        rowIDX = rowID

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FormQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A negative row index, the default, leaves the box empty.
        If rowIDX > -1 Then
            txQuery.Text = fHost.SetQuery(rowIDX)
        End If
    End Sub

    Private Sub butRunQuery_Click(sender As Object, e As EventArgs) Handles butRunQuery.Click
        If txQuery.Text.Length > 0 Then
            Dim dbCon As New garraVan.MysqlClass
            Dim ds As New DataSet
            Dim res As Integer = dbCon.MysqlQuery(ModuleAutoDJ.QueryReplaceVariables(txQuery.Text), ds)
            If res > 0 Then
                dtResults.DataSource = ds.Tables(0)
            Else
                MsgBox("Your query doesn't return anything, or contains errors!")
            End If
            ds.Dispose()
            dbCon = Nothing
        End If
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        If txQuery.Text.Length > 0 Then
            ' Empty text is never written back, so clearing the box keeps the old query.
            fHost.SetQuery(rowIDX) = txQuery.Text
        End If
        Close()
    End Sub

    Private Sub lsVariables_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lsVariables.MouseDoubleClick
        If lsVariables.SelectedIndex >= 0 Then
            txQuery.SelectedText = lsVariables.SelectedItem.ToString
        End If
    End Sub
End Class
