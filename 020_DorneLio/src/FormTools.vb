' Hosts a tools window whose buttons open other forms, run database maintenance through Classes
' after an OK/Cancel confirmation, or launch a reports program beside the application. On load it
' can replace control texts with translations read per control name from a Tools.xml language
' file. GenerateLang does the reverse, writing current control texts into the English file.
Imports System.IO
Imports Lybra.Forms.Controls

Partial Public Class FormTools
    Inherits System.Windows.Forms.Form

    ' Language and language file name
	Dim newLanguage As String = Vars.AppplicationLanguage
	''' <summary>
	''' The language is read from Vars when the form is constructed, so a later language change only
	''' affects newly created instances.
	''' </summary>
	Dim newFile As String = "Tools.xml"
	''' <summary>
	''' Used here only for logging in LoadLanguage; the button handlers declare their own local
	''' instance, which shadows this field.
	''' </summary>
	Dim MyClasses As Classes = New Classes

    Public Sub New()
        MyBase.New()
        '
        ' Required for windows Form Designer support
        '
        InitializeComponent()
    End Sub

    Private Sub FormToolsLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Vars.AlwaysOnTop = True Then Me.TopMost = True
        ' The path is StartupPath\Languages\<language>\Tools.xml; if it is absent no translation
        ' is applied and the designer texts stay.
        Dim LanguageFile As String = Application.StartupPath & "\Languages\" & newLanguage & "\" & newFile

        If File.Exists(LanguageFile) Then
            LoadLanguage()
        End If    
	End Sub

    Private Sub LoadLanguage()
        ' Passing the form itself with forward=True starts at the first control in tab order and
        ' descends into containers; the loop stops when Nothing is returned.
        Dim getControl As Control = GetNextControl(me, True)

        Try
            ' topLabel is set by name before the walk, independent of the type filter below.
            topLabel.Text = Language.GetString(newLanguage, newFile, "topLabel")
			Do While Not getControl Is Nothing
				If TypeOf getControl Is Button Or TypeOf getControl Is Label Or TypeOf getControl Is GroupBox Or TypeOf getControl Is HoverGradientButton Or TypeOf getControl Is grpfrmRDJ.GradientLabel Or TypeOf getControl Is grpfrmRDJ.GradientLabel Then
					Dim newText As String = Language.GetString(newLanguage, newFile, getControl.Name)
					' An empty result keeps the control's existing text instead of blanking it.
					If newText.Length > 0 Then
						getControl.Text = newText
					End If
				End If
                getControl = GetNextControl(getControl, True)
            Loop
        Catch ex As Exception
			' Any exception ends the whole walk, so controls not yet reached keep their original
			' text; only the message is logged.
			MyClasses.LogMe(ex.Message, True)
        Finally
            getControl = Nothing
        End Try
    End Sub
    
    Private Sub GenerateLang()
		Dim getControl As Control = GetNextControl(me, True)
		Do While Not getControl Is Nothing
			' This filter also includes CheckBox and TabPage, which LoadLanguage does not
			' translate, and it always writes to the English file whatever newLanguage holds.
			If TypeOf getControl Is Button Or TypeOf getControl Is Label Or TypeOf getControl Is CheckBox Or TypeOf getControl Is TabPage Or TypeOf getControl Is HoverGradientButton Or TypeOf getControl Is grpfrmRDJ.GradientLabel Or TypeOf getControl Is grpfrmRDJ.GradientLabel Or TypeOf getControl Is GroupBox Then
				' Empty texts are skipped, so no blank entries are stored; the key is the control
				' Name.
				If getControl.Text.Length > 0 Then Language.SetString("English", newFile, getControl.Name, getControl.Text)
			End If
			getControl = GetNextControl(getControl, True)
		Loop
    End Sub

    Private Sub ButVerifyTracksClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The target form is shown before this one closes.
        FormVerifySongs.Show()
        Me.Close()
    End Sub
	
	Private Sub ButRelocateTracksClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		FormRelocate.Show()
        Me.Close()
	End Sub
	
	Private Sub ButResetPriorityClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any answer other than OK, including closing the box, leaves the data untouched.
        Dim ans As Integer = MsgBox(Language.GetString(newLanguage, newFile, "conf.resetpriority.text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "conf.resetpriority.title"))
		If ans = MsgBoxResult.Ok Then
			Dim MyClasses As Classes = New Classes
            MyClasses.ResetWeight()
            MyClasses = Nothing
        End If
    End Sub
	
	Private Sub ButCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub
    
	Private Sub ButClearReportsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ans As Integer = MsgBox(Language.GetString(newLanguage, newFile, "conf.clearreports.text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "conf.clearreports.title"))
        If ans = MsgBoxResult.Ok Then
			Dim MyClasses As Classes = New Classes
            MyClasses.ClearReports()
            MyClasses = Nothing
        End If
	End Sub
    
	''' <summary>
	''' Runs without confirmation; the success message appears only when OptimizeDatabase returns
	''' True, a False result shows nothing.
	''' </summary>
	Private Sub ButOptimizeDBClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyClasses As Classes = New Classes
        If MyClasses.OptimizeDatabase = True Then
            MsgBox(Language.GetString(newLanguage, newFile, "msg.dboptimized.text"), MsgBoxStyle.Information, Language.GetString(newLanguage, newFile, "msg.dboptimized.title"))
        End If
        MyClasses = Nothing
	End Sub
    
	Private Sub ButResetPlayCountsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ans As Integer = MsgBox(Language.GetString(newLanguage, newFile, "conf.resetpc.text"), MsgBoxStyle.OkCancel, Language.GetString(newLanguage, newFile, "conf.resetpc.title"))
        If ans = MsgBoxResult.Ok Then
            Dim MyClasses As Classes = New Classes
            ' Play counts and history are always reset together, counts first.
            MyClasses.ResetPlayCount()
            MyClasses.ResetHistory()
            MyClasses = Nothing
        End If
	End Sub
    
    Private Sub ButReportsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing happens if reports.exe is not in the startup folder; Dispose frees the Process
        ' object but does not end the started program.
        If File.Exists(Application.StartupPath & "\reports.exe") Then
            Dim proc As Process = New Process()
            proc.StartInfo.FileName = Application.StartupPath & "\reports.exe"
            proc.Start()
            proc.Dispose()
        End If
    End Sub
    
	Private Sub BImportTrackClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A fresh TrackPlayer is passed as editSong, and this form stays open, unlike the verify
        ' and relocate buttons.
        Dim SongDetails As New FormSongDetails
        SongDetails.editSong = New TrackPlayer
        SongDetails.Show()
    End Sub
	
	Private Sub BImportFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		FormMassImport.Show()
	End Sub

End Class
