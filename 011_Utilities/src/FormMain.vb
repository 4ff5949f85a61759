' Provides a utility window of maintenance actions for the song database. On load it replaces each
' button's caption and tooltip with a localized string when one exists, then styles every button.
' Optimizing and resetting go through a per-form ClassDB instance, while the duration fix and
' report clearing talk to MyHost directly. Resets ask for confirmation first and, on success, set
' MyHost.ReloadCategories through DoUpdateGUI. Other buttons open separate tool windows or start
' an external reports program.
Imports garraVan
Imports garraVan.Vars

Public Class FormMain
    ''' <summary>
    ''' Used by the optimize and reset handlers and set to Nothing when the form closes.
    ''' </summary>
    Dim dbClass As New ClassDB

    ''' <summary>
    ''' Lets the reset handlers run DoUpdateGUI through Me.Invoke on the thread that owns the form.
    ''' </summary>
    Private Delegate Sub UpdateGUI()

    ''' <summary>
    ''' Only raises the host's ReloadCategories flag; it does not reload anything here.
    ''' </summary>
    Private Sub DoUpdateGUI()
        MyHost.ReloadCategories = True
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormMainLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Every lookup passes "" as the default, so a missing key yields an empty string.
        topLabel.Text = Lang.GetString(PluginFileName, "MainTitle", "")

        ' Each lookup key is the control's own name. When the string is empty the designer caption
        ' and tooltip are kept, and the same string is used for both.
        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butAssociatedArtists", ""))) Then
            butAssociatedArtists.Text = Lang.GetString(PluginFileName, "butAssociatedArtists", "")
            butAssociatedArtists.ToolTipText = Lang.GetString(PluginFileName, "butAssociatedArtists", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butClearReports", ""))) Then
            butClearReports.Text = Lang.GetString(PluginFileName, "butClearReports", "")
            butClearReports.ToolTipText = Lang.GetString(PluginFileName, "butClearReports", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butFixDuration", ""))) Then
            butFixDuration.Text = Lang.GetString(PluginFileName, "butFixDuration", "")
            butFixDuration.ToolTipText = Lang.GetString(PluginFileName, "butFixDuration", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butOptimize", ""))) Then
            butOptimize.Text = Lang.GetString(PluginFileName, "butOptimize", "")
            butOptimize.ToolTipText = Lang.GetString(PluginFileName, "butOptimize", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butRelocate", ""))) Then
            butRelocate.Text = Lang.GetString(PluginFileName, "butRelocate", "")
            butRelocate.ToolTipText = Lang.GetString(PluginFileName, "butRelocate", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "ButVerifyImages", ""))) Then
            ButVerifyImages.Text = Lang.GetString(PluginFileName, "ButVerifyImages", "")
            ButVerifyImages.ToolTipText = Lang.GetString(PluginFileName, "ButVerifyImages", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butReports", ""))) Then
            butReports.Text = Lang.GetString(PluginFileName, "butReports", "")
            butReports.ToolTipText = Lang.GetString(PluginFileName, "butReports", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butResetPlaycounts", ""))) Then
            butResetPlaycounts.Text = Lang.GetString(PluginFileName, "butResetPlaycounts", "")
            butResetPlaycounts.ToolTipText = Lang.GetString(PluginFileName, "butResetPlaycounts", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butResetPriority", ""))) Then
            butResetPriority.Text = Lang.GetString(PluginFileName, "butResetPriority", "")
            butResetPriority.ToolTipText = Lang.GetString(PluginFileName, "butResetPriority", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butTags", ""))) Then
            butTags.Text = Lang.GetString(PluginFileName, "butTags", "")
            butTags.ToolTipText = Lang.GetString(PluginFileName, "butTags", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butVerifyTracks", ""))) Then
            butVerifyTracks.Text = Lang.GetString(PluginFileName, "butVerifyTracks", "")
            butVerifyTracks.ToolTipText = Lang.GetString(PluginFileName, "butVerifyTracks", "")
        End If

        If (Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, "butClose", ""))) Then
            butClose.Text = Lang.GetString(PluginFileName, "butClose", "")
            butClose.ToolTipText = Lang.GetString(PluginFileName, "butClose", "")
        End If

        ' Runs after the captions are set, so styling applies to the final text.
        ApplyStyle()
    End Sub

    Private Sub ApplyStyle()
        ColorScheme.SetControlStyle(butAssociatedArtists, False)
        ColorScheme.SetControlStyle(butClearReports, False)
        ColorScheme.SetControlStyle(butFixDuration, False)
        ColorScheme.SetControlStyle(butOptimize, False)
        ColorScheme.SetControlStyle(butRelocate, False)
        ColorScheme.SetControlStyle(butReports, False)
        ColorScheme.SetControlStyle(butResetPlaycounts, False)
        ColorScheme.SetControlStyle(butResetPriority, False)
        ColorScheme.SetControlStyle(butTags, False)
        ColorScheme.SetControlStyle(butVerifyTracks, False)
        ColorScheme.SetControlStyle(ButVerifyImages, False)
        ' But2 gets styled here but has no localized caption in the load handler.
        ColorScheme.SetControlStyle(But2, False)
        ColorScheme.SetControlStyle(butClose, False)
    End Sub

    Private Sub FormMainFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        dbClass = Nothing
    End Sub

    Private Sub ButOptimize_Click(Sender As Object, e As EventArgs) Handles butOptimize.Click
        ' OptimizeDB reports success as a Boolean. On False the status label keeps whatever it
        ' showed before.
        If (dbClass.OptimizeDB) Then
            lbStatus.Text = Lang.GetString(PluginFileName, "OKOptimizeDB", "")
        End If
    End Sub

    Private Sub ButVerifyTracks_Click(sender As Object, e As EventArgs) Handles butVerifyTracks.Click
        ' Shown modeless, so each click opens another independent window.
        Dim formtracks As New FormVerifyTracks(False)

        formtracks.Show()
    End Sub

    Private Sub ButResetPriority_Click(sender As Object, e As EventArgs) Handles butResetPriority.Click
        ' Only an explicit OK continues; Cancel or closing the box leaves the data untouched.
        If (MsgBox(Lang.GetString(PluginFileName, "ResetPriorityConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok) Then
            If (dbClass.ResetPriority) Then
                lbStatus.Text = Lang.GetString(PluginFileName, "OKResetPriority", "")
                ' Called from the click handler on the UI thread, Invoke runs DoUpdateGUI
                ' synchronously before returning.
                Me.Invoke(New UpdateGUI(AddressOf DoUpdateGUI))
            End If
        End If
    End Sub

    Private Sub ButResetPlaycounts_Click(sender As Object, e As EventArgs) Handles butResetPlaycounts.Click
        If (MsgBox(Lang.GetString(PluginFileName, "ResetPlayCountConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok) Then
            If (dbClass.ResetPlayCount) Then
                lbStatus.Text = Lang.GetString(PluginFileName, "OKResetPlayCount", "")
                Me.Invoke(New UpdateGUI(AddressOf DoUpdateGUI))
            End If
        End If
    End Sub

    Private Sub ButRelocate_Click(sender As Object, e As EventArgs) Handles butRelocate.Click
        ' The new window inherits the global AlwaysOnTop setting.
        Dim frmrelocate As New FormRelocate With {.TopMost = AlwaysOnTop}
        frmrelocate.Show()
    End Sub

    Private Sub ButTags_Click(sender As Object, e As EventArgs) Handles butTags.Click
        Dim formtagger As New FormTagger

        formtagger.Show()
    End Sub

    Private Sub ButFixDuration_Click_1(sender As Object, e As EventArgs) Handles butFixDuration.Click
        ' Reads every song's ID and cue string, so the loop below rewrites the duration of all
        ' rows.
        Dim sql As String = "SELECT `ID`, `cue_times` FROM `songs`;"
        Dim songs As New DataSet
        ' The returned count drives the loop and must match the number of rows placed in
        ' Tables(0).
        Dim count As Integer = MyHost.MysqlQuery(sql, songs)
        Dim cuetimes As String
        Dim duration As Double
        Dim insert As String

        If (count > 0) Then
            For i As Integer = 0 To count - 1
                cuetimes = songs.Tables(0).Rows(i)("cue_times").ToString
                ' Duration is the end cue minus the start cue. For example, end=215.5 and sta=2.5
                ' give 213.
                duration = Tracks.SplitSongCue(cuetimes, "end=") - Tracks.SplitSongCue(cuetimes, "sta=")
                ' The invariant culture keeps a dot as the decimal separator, so 213.5 is written
                ' as "213.5" even where the local culture would write "213,5". The ID is
                ' concatenated from the query result.
                insert = "UPDATE `songs` SET `duration`='" & duration.ToString(System.Globalization.CultureInfo.InvariantCulture) & "' WHERE `ID`=" & songs.Tables(0).Rows(i)("ID").ToString & ";"
                ' Issues one UPDATE per song, so the number of statements grows with the library
                ' size.
                MyHost.MysqlInsert(insert)
            Next
        End If

        songs.Dispose()
        ' With zero rows the loop is skipped and the label reads "Updated 0 tracks!". This text is
        ' not localized.
        lbStatus.Text = "Updated " & CStr(count) & " tracks!"
    End Sub

    Private Sub ButAssociatedArtists_Click_1(sender As Object, e As EventArgs) Handles butAssociatedArtists.Click
    End Sub

    Private Sub ButReports_Click(sender As Object, e As EventArgs) Handles butReports.Click
        ' The executable is expected beside the running application. If it is absent, the click
        ' does nothing and shows no message.
        Dim path As String = AppDomain.CurrentDomain.BaseDirectory & "DorneLio Reports.exe"

        If (IO.File.Exists(path)) Then
            Process.Start(path)
        End If
    End Sub

    Private Sub ButClearReports_Click(sender As Object, e As EventArgs) Handles butClearReports.Click
        If (MsgBox(Lang.GetString(PluginFileName, "ClearReportsConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok) Then
            ' Clearing history is delegated to a host plugin action rather than to ClassDB.
            Dim evAction As New garraVan.Events.EventAction("History", "Clear Database History", garraVan.PluginActionTypes.Unmanaged, "")
            MyHost.RunPluginAction(evAction, Nothing)
            ' The result of RunPluginAction is not checked, so this success text appears whenever
            ' the user confirmed.
            lbStatus.Text = Lang.GetString(PluginFileName, "OKClearReports", "")
        End If
    End Sub

    Private Sub ButVerifyImages_Click(sender As Object, e As EventArgs) Handles ButVerifyImages.Click
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        ' Closing raises FormClosing, which releases dbClass.
        Close()
    End Sub
End Class
