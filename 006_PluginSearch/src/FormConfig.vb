' Runs the plugin's settings dialog. On load it fills the controls from the shared Var values and
' the host's stored settings. It also turns each track field name into a checklist item. On OK it
' writes the choices back to both Var and host storage. Only after that does it ask the owning
' plugin to rebuild its columns and report a PluginSettings change.
Option Strict On
Option Explicit On

Imports garraVan

Public Class FormConfig
	''' <summary>
	''' The plugin that opened the dialog; OK uses it to rebuild the search columns and signal the
	''' settings change.
	''' </summary>
	Private ReadOnly MyOwner As PluginClass
	Public Sub New(ByVal sender As PluginClass)
		MyBase.New()
		InitializeComponent()
		MyOwner = sender
	End Sub

	Private Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text = Lang.GetString(Var.PluginFileName, "grOptions")
		grOptions.Text = Lang.GetString(Var.PluginFileName, "grOptions")
		lbZone.Text = Lang.GetString(Var.PluginFileName, "lbZone")
		ckRefresh.Text = Lang.GetString(Var.PluginFileName, "ckRefresh")
		ckAlbumSearch.Text = Lang.GetString(Var.PluginFileName, "AlbumSearch", "Album Search")
		ckAdvancedFilters.Text = Lang.GetString(Var.PluginFileName, "AdvancedFilters", "Advanced Filters")
		grFields.Text = Lang.GetString(Var.PluginFileName, "grFields", "Fields Settings")

		'======================================================================
		nmZone.Value = Var.PluginZone
		ckAlbumSearch.Checked = Var.AlbumSearch
		ckAdvancedFilters.Checked = Var.AdvancedFilters
		'======================================================================
		If Not String.IsNullOrEmpty(Var.MyHost.GetSetting(Var.PluginFileName, "AutoRefresh", "0")) Then
			ckRefresh.Checked = Var.RealTimeRefresh
		End If
		'======================================================================
		Dim AllFields As String() = [Enum].GetNames(GetType(Tracks.TrackFields))
		For Each tmp As String In AllFields
			' FieldName keeps the enum name used as the settings key, while the displayed title
			' comes from the "Track List Fields" language table.
			Dim tmpFields As New MyFields(tmp, Lang.GetString("Track List Fields", tmp))
			If IsNumeric(Var.MyHost.GetSetting(Var.PluginFileName, tmpFields.FieldName, "-1")) Then
				If CInt(Var.MyHost.GetSetting(Var.PluginFileName, tmpFields.FieldName, "-1")) >= 0 Then
					ckFields.Items.Add(tmpFields, True)
				Else
					ckFields.Items.Add(tmpFields, False)
				End If
			Else
				ckFields.Items.Add(tmpFields, False)
			End If
		Next
	End Sub

	Private Sub ButOKClick(sender As Object, e As EventArgs) Handles butOK.Click
		Var.RealTimeRefresh = ckRefresh.Checked
		Var.MyHost.SaveSetting(Var.PluginFileName, "AutoRefresh", Var.RealTimeRefresh.ToString)
		Var.AlbumSearch = ckAlbumSearch.Checked
		Var.MyHost.SaveSetting(Var.PluginFileName, "AlbumSearch", ckAlbumSearch.Checked.ToString)
		Var.AdvancedFilters = ckAdvancedFilters.Checked
		Var.MyHost.SaveSetting(Var.PluginFileName, "AdvancedFilters", Var.AdvancedFilters.ToString)
		'======================================================================
		For i As Integer = 0 To ckFields.Items.Count - 1
			Dim tmpFields As String = CType(ckFields.Items(i), MyFields).FieldName
			If Not ckFields.GetItemChecked(i) Then
				Var.MyHost.SaveSetting(Var.PluginFileName, tmpFields, "-1")
			Else
				If IsNumeric(Var.MyHost.GetSetting(Var.PluginFileName, tmpFields, "-1")) Then
					If CInt(Var.MyHost.GetSetting(Var.PluginFileName, tmpFields, "-1")) < 0 Then
						Var.MyHost.SaveSetting(Var.PluginFileName, tmpFields, "1000")
					End If
				Else
					Var.MyHost.SaveSetting(Var.PluginFileName, tmpFields, "1000")
				End If
			End If
		Next
		'======================================================================
		If Not Var.PluginZone = nmZone.Value Then
			Var.PluginZone = CInt(nmZone.Value)
			Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", nmZone.Value.ToString)
		End If
		'======================================================================
		MyOwner.SetColumns = True
		MyOwner.StateChanged(Features.PluginSettings, True)
		Me.Close()
	End Sub

	''' <summary>
	''' Pairs a settings key with its localized title; ToString returns the title, which is what the
	''' CheckedListBox displays.
	''' </summary>
	Private Class MyFields
		Public FieldName As String
		Public FieldTitle As String
		Public Sub New(ByVal fName As String, ByVal fTitle As String)
			FieldName = fName
			FieldTitle = fTitle
		End Sub

		Public Overrides Function ToString() As String
			Return FieldTitle
		End Function
	End Class

	Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
		Me.Close()
	End Sub

End Class
