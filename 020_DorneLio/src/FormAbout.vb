' About dialog that, on load, applies the shared always-on-top setting and shows the product
' version. It also fills a text box with the credits, followed by the list of loaded format
' plugins, and centres the whole text. The link label opens the web address in the default
' browser, and the button closes the form.
Imports garraVan

Public Class FormAbout

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FormAboutLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.TopMost = Vars.AlwaysOnTop
        Me.linkLabel1.Text = "http://www.station-software.example"
        ' Application.ProductVersion is read from the assembly's version attributes, so the label
        ' changes with each build without editing this code.
        Me.lbVersion.Text = "DorneLio v" & Application.ProductVersion

        Me.tBoxAbout.Text = "SAMPLE SOFTWARE INC. (c) 2009-2015, All Rights Reserved!" & Environment.NewLine
        Me.tBoxAbout.Text &= "This software is free for any non-commercial and/or commercial use." & Environment.NewLine & Environment.NewLine
        Me.tBoxAbout.Text &= "DorneLio proudly uses following libraries:" & Environment.NewLine
        Me.tBoxAbout.Text &= "- un4seen bass sound engine" & Environment.NewLine
        Me.tBoxAbout.Text &= "- radio42 bass.net wrapper" & Environment.NewLine
        Me.tBoxAbout.Text &= "- Anna Berg's LybraVb" & Environment.NewLine
        Me.tBoxAbout.Text &= "- Tom Lind's Vu Meter" & Environment.NewLine
        Me.tBoxAbout.Text &= "- Mark S.'s Nero Bar" & Environment.NewLine
        Me.tBoxAbout.Text &= "- UltraID3Lib" & Environment.NewLine & Environment.NewLine
        Me.tBoxAbout.Text &= "Million thanks to:" & Environment.NewLine
        Me.tBoxAbout.Text &= "- Everyone who contributed with donations, translations and suggestions." & Environment.NewLine & Environment.NewLine
        Me.tBoxAbout.Text &= "Loaded plugins for following formats:" & Environment.NewLine & Environment.NewLine
        ' Vars.PlayFormats is appended exactly as it is, so its own line breaks decide how the
        ' plugin list is laid out.
        Me.tBoxAbout.Text &= Vars.PlayFormats

        ' The text box is a rich text box, and SelectionAlignment only affects the selected
        ' paragraphs; selecting everything first centres every line, not just the one holding the
        ' caret.
        Me.tBoxAbout.SelectAll()

        Me.tBoxAbout.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub BCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        ' This repeats the address string instead of reading it back from the label, so both
        ' places must be changed together.
        System.Diagnostics.Process.Start("http://www.station-software.example")
    End Sub
End Class
