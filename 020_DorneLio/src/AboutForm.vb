Imports Un4seen.Bass

Partial Public Class AboutForm

    Public Sub New()
        InitializeComponent()
        ' Must run after InitializeComponent, which sets TopMost to True, so that the user's
        ' always-on-top setting wins.
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub

    Private Sub F_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        linkLabel1.Text = "http://www.brilalin.com"
        labelProductName.Text = "About DorneLio by BrilaLin v" & Application.ProductVersion

        With aboutTextBox
            .Text = "Copyright 2010 - " & Date.Now.Year.ToString & " DorneLio, all rights reserved." & Environment.NewLine
            .Text &= "" & Environment.NewLine & Environment.NewLine
            .Text &= "" & Environment.NewLine
            .Text &= "DorneLio" & Environment.NewLine
            .Text &= "by DorneLio" & Environment.NewLine
            .Text &= "" & Environment.NewLine
            .Text &= "NOTE: Beta Testing Software. Optimized for 4/4 music (eg. Pop, Rock, etc.)." & Environment.NewLine
            .Text &= "Intro/Outro features limited or non-existent in current version." & Environment.NewLine
            .Text &= "" & Environment.NewLine & Environment.NewLine
            .Text &= "Player Engine - Un4seen Bass Audio Library" & Environment.NewLine
            .Text &= "http://www.un4seen.com" & Environment.NewLine & Environment.NewLine
            .Text &= "Supported Formats:" & Environment.NewLine & Environment.NewLine
            ' PlayFormats is appended with no line break added, so its own line endings decide
            ' where the next heading begins.
            .Text &= garraVan.Vars.PlayFormats
            .Text &= "Environment: " & Environment.NewLine & Environment.NewLine
            Dim info As New BASS_INFO()
            ' BASS_GetInfo fills the structure in place, and freq is the current output device's
            ' sample rate.
            Bass.BASS_GetInfo(info)
            .Text &= "Freq " & info.freq & Environment.NewLine & Environment.NewLine
            ' Centering applies to the selection, so it must come after all the text has been
            ' added to cover every line.
            .SelectAll()
            .SelectionAlignment = HorizontalAlignment.Center
        End With

    End Sub

    Private Sub AboutDialog_Closed(sender As Object, e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub linkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        ' Process.Start hands the address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.BrilaLin.com")
    End Sub

End Class
