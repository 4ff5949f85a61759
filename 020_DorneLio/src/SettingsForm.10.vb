Imports System.IO

Partial Public Class SettingsForm
    Inherits Form


#Region " Helper Functions "
    ''' <summary>
    ''' Each helper forwards its parameter e to a single member and returns the result unchanged, so
    ''' the form reaches plugin, dialog, list and grid members through these shared calls.
    ''' </summary>
    Friend Shared Function GetPluginName(ByVal e As garraVan.IPlugin) As String
        Return e.PluginName
    End Function
    Friend Shared Function GetSelectedItems(ByVal e As ListBox) As ListBox.SelectedObjectCollection
        Return e.SelectedItems
    End Function
    Friend Shared Function GetSelectedItemCount(ByVal e As ListBox.SelectedObjectCollection) As Integer
        Return e.Count
    End Function
    ''' <summary>
    ''' SelectedIndex is -1 when the list has no selection, so check it before using it as an index.
    ''' </summary>
    Friend Shared Function GetSelectedIndex(ByVal e As ListBox) As Integer
        Return e.SelectedIndex
    End Function
    Friend Shared Sub ShowPluginMain(ByVal e As garraVan.IPlugin)
        e.ShowMain()
    End Sub
    Friend Shared Sub ShowPluginConfig(ByVal e As garraVan.IPlugin)
        e.ShowConfig()
    End Sub
    Friend Shared Sub ShowPluginAbout(ByVal e As garraVan.IPlugin)
        e.ShowAbout()
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the dialog closes; read FileName or SelectedPath only after the
    ''' result is DialogResult.OK.
    ''' </summary>
    Friend Shared Function ShowCommonDialog(ByVal e As CommonDialog) As DialogResult
        Return e.ShowDialog()
    End Function
    Friend Shared Function GetSelectedFolderPath(ByVal e As FolderBrowserDialog) As String
        Return e.SelectedPath
    End Function
    ''' <summary>
    ''' Path.Combine returns second alone when second is rooted; for example, "C:\Music" with
    ''' "a.mp3" gives "C:\Music\a.mp3", while "C:\Music" with "D:\b.mp3" gives "D:\b.mp3".
    ''' </summary>
    Friend Shared Function CombinePaths2(ByVal e As String, ByVal second As String) As String
        Return Path.Combine(e, second)
    End Function
    ''' <summary>
    ''' File.Exists returns False for Nothing, an empty string, an invalid path or a folder, rather
    ''' than throwing.
    ''' </summary>
    Friend Shared Function FileExists(ByVal e As String) As Boolean
        Return File.Exists(e)
    End Function
    Friend Shared Function GetGridRows(ByVal e As DataGridView) As DataGridViewRowCollection
        Return e.Rows
    End Function
    Friend Shared Sub ClearGridRows(ByVal e As DataGridViewRowCollection)
        e.Clear()
    End Sub
    Friend Shared Function IntToString(ByVal e As Integer) As String
        Return CStr(e)
    End Function
    ''' <summary>
    ''' The values fill the new row's cells in column order, and the return value is the new row's
    ''' index, so the first row added to an empty grid returns 0.
    ''' </summary>
    Friend Shared Function AddGridRow(ByVal e As DataGridViewRowCollection, ByVal values As Object()) As Integer
        Return e.Add(values)
    End Function
    ''' <summary>
    ''' SelectedItem is Nothing when nothing is selected.
    ''' </summary>
    Friend Shared Function GetSelectedItem(ByVal e As ListBox) As Object
        Return e.SelectedItem
    End Function
    ''' <summary>
    ''' The dialog is returned undisposed, so the caller owns it.
    ''' </summary>
    Friend Shared Function CreateOpenFileDialog() As OpenFileDialog
        Return New OpenFileDialog
    End Function
    Friend Shared Function GetFileName(ByVal e As FileDialog) As String
        Return e.FileName
    End Function
    ''' <summary>
    ''' For "C:\Music\song.mp3" this returns "song".
    ''' </summary>
    Friend Shared Function GetFileNameWithoutExt(ByVal e As String) As String
        Return Path.GetFileNameWithoutExtension(e)
    End Function
    Friend Shared Function GetSelectedRows(ByVal e As DataGridView) As DataGridViewSelectedRowCollection
        Return e.SelectedRows
    End Function
    ''' <summary>
    ''' DataGridViewSelectedRowCollection inherits BaseCollection, so this also counts the rows that
    ''' GetSelectedRows returns.
    ''' </summary>
    Friend Shared Function GetCollectionCount(ByVal e As BaseCollection) As Integer
        Return e.Count
    End Function
    ''' <summary>
    ''' The index must be from 0 to Count - 1, or the collection throws.
    ''' </summary>
    Friend Shared Function GetSelectedRow(ByVal e As DataGridViewSelectedRowCollection, ByVal index As Integer) As DataGridViewRow
        Return e(index)
    End Function
    Friend Shared Function GetBandIndex(ByVal e As DataGridViewBand) As Integer
        Return e.Index
    End Function
    ''' <summary>
    ''' Drag coordinates are in screen space; convert them with PointToClient before passing them to
    ''' HitTestGrid, which expects client coordinates.
    ''' </summary>
    Friend Shared Function GetDragX(ByVal e As DragEventArgs) As Integer
        Return e.X
    End Function
    Friend Shared Function GetDragY(ByVal e As DragEventArgs) As Integer
        Return e.Y
    End Function
    Friend Shared Sub SetDragEffect(ByVal e As DragEventArgs, ByVal effect As DragDropEffects)
        e.Effect = effect
    End Sub
    ''' <summary>
    ''' Mouse coordinates are relative to the control that raised the event, so they can go straight
    ''' to HitTestGrid.
    ''' </summary>
    Friend Shared Function GetMouseX(ByVal e As MouseEventArgs) As Integer
        Return e.X
    End Function
    Friend Shared Function GetMouseY(ByVal e As MouseEventArgs) As Integer
        Return e.Y
    End Function
    Friend Shared Function HitTestGrid(ByVal e As DataGridView, ByVal x As Integer, ByVal y As Integer) As DataGridView.HitTestInfo
        Return e.HitTest(x, y)
    End Function
    ''' <summary>
    ''' RowIndex is -1 when the point falls on a header or an empty area rather than on a row.
    ''' </summary>
    Friend Shared Function GetHitRowIndex(ByVal e As DataGridView.HitTestInfo) As Integer
        Return e.RowIndex
    End Function
    ''' <summary>
    ''' DragSize is the area, centred on the mouse-down point, that the pointer must leave before a
    ''' drag should begin.
    ''' </summary>
    Friend Shared Function GetDragSize() As Size
        Return SystemInformation.DragSize
    End Function
    Friend Shared Function GetMouseButton(ByVal e As MouseEventArgs) As MouseButtons
        Return e.Button
    End Function
    Friend Shared Function ShowFormDialog(ByVal e As Form) As DialogResult
        Return e.ShowDialog()
    End Function
#End Region

#Region " Device Entry "
    ''' <summary>
    ''' Pairs a device key with its display text; list controls show Text, and Key stays with the
    ''' item.
    ''' </summary>
    Public Class DeviceEntry
        Private _text As String
        Private _key As String
        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
        Public Property Key() As String
            Get
                Return _key
            End Get
            Set(value As String)
                _key = value
            End Set
        End Property
        Public Sub New(keyValue As String, textValue As String)
            Text = ""
            Key = ""
            ' The final values are exactly the arguments, even when they are Nothing.
            Key = keyValue
            Text = textValue
        End Sub
        ''' <summary>
        ''' List controls call ToString to render each item, so only the display text appears.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
#End Region
End Class
