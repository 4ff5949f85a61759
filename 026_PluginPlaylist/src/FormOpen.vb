' Opens a playlist, either a row from the database's playlists table or an M3U file chosen on
' disk, and passes it to the host with the selected open option. Load first relabels controls from
' the plugin's language strings, then fills the combo with TableData items built from the query
' result. The open button branches on the M3U radio button to pick which AddPlaylist call to make.
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Public Partial Class FormOpen
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
	''' <summary>
	''' Pairs a playlist ID with its name; ToString returns the name so the combo box shows it.
	''' </summary>
	Friend Class TableData
		Public TableId As Integer
		Public TableName As String
		
		Public Sub New(ByVal newId As Integer,ByVal newTableName As String)
			TableId=newId
			TableName=newTableName
		End Sub
		
		Public Overrides Function ToString() As String
			Return TableName
		End Function
	End Class
	
	Private Sub FormOpenLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		MyBase.Text=Lang.GetString(PluginFileName, "txtOpenPlaylist", "")
        ' GetNextControl(..., True) walks forward in tab order. A listed control type gets new
        ' text only when a non-empty translation exists, so other controls keep their designer
        ' text.
        Dim ctrObj As Control = GetNextControl(Me, True)
        Do While Not ctrObj Is Nothing
            If TypeOf ctrObj Is RadioButton Or TypeOf ctrObj Is Label Or TypeOf ctrObj Is GroupBox Or TypeOf ctrObj Is HoverGradientButton Or TypeOf ctrObj Is CheckBox Then
                If Lang.GetString(PluginFileName, ctrObj.Name, "").Length > 0 Then
                    ctrObj.Text = Lang.GetString(PluginFileName, ctrObj.Name, "")
                End If
            End If
            ctrObj = GetNextControl(ctrObj, True)
        Loop
        ctrObj = Nothing

        Dim dsData As New DataSet, i As Integer
		Dim strSql As String = "SELECT `ID`, `name` FROM `playlists` WHERE `ID` > 0 ORDER BY `name`;"
		Dim RecordsCount As Integer = MyHost.MysqlQuery(strSql, dsData)
		cbPlaylists.Items.Clear()
		If RecordsCount>0 Then
			' The loop reads Rows 0 to RecordsCount-1, so it relies on the returned count matching
			' the rows in Tables(0).
			For i=0 to RecordsCount-1
                cbPlaylists.Items.Add(New TableData(CInt(dsData.Tables(0).Rows(i).Item("ID").ToString), dsData.Tables(0).Rows(i).Item("name").ToString))
			Next i
		Else
            ' With no rows, a "---" placeholder with ID 0 keeps the list non-empty. The query only
            ' returns IDs above 0, so 0 cannot match a real row.
            cbPlaylists.Items.Add(New TableData(0, "---"))
        End If
		If cbPlaylists.Items.Count>0 Then cbPlaylists.SelectedIndex=0
        If cbOpenOptions.Items.Count>0 Then cbOpenOptions.SelectedIndex=0
		dsData.Dispose()
		strSql=Nothing
		RecordsCount=Nothing
	End Sub
	
	''' <summary>
	''' CheckedChanged also fires on uncheck, so the file dialog opens only when the M3U option
	''' becomes checked. If the dialog is cancelled, the path box keeps its previous text.
	''' </summary>
	Private Sub RdPlsCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdM3uPlaylist.CheckedChanged
		If rdM3uPlaylist.Checked Then
            With openFileDialog1
                .DefaultExt = ".m3u"
                .Filter = "M3U Playlist|*.m3u;*.m3u8"
            End With
            If openFileDialog1.ShowDialog()=DialogResult.OK Then
                txPlaylistName.Text = openFileDialog1.FileName
            End If
        End If
	End Sub
	
	Private Sub ButOpenClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOpen.Click
        If rdM3uPlaylist.Checked Then
            MyHost.AddPlaylist(txPlaylistName.Text, cbOpenOptions.SelectedIndex)
        Else
            ' The list always holds at least one item after load, so SelectedItem is a TableData
            ' here. The placeholder passes ID 0.
            MyHost.AddPlaylist(CType(cbPlaylists.SelectedItem, TableData).TableId, cbOpenOptions.SelectedIndex)
        End If
		Close()
	End Sub
	
	Private Sub ButCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
		Close()
	End Sub
End Class
