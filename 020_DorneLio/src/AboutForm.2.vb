' About dialog: the constructor copies the always-on-top setting, and the load handler builds a
' header with the version and a centered details text that ends with the play-formats list. The
' close button dismisses the dialog, and the link label opens the project page.
Imports System.Diagnostics

Public Class AboutForm
    Public Sub New()
        InitializeComponent()

        ' This is read once at construction, so a later change to the setting does not affect a
        ' dialog that is already open.
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub

    Private Sub AboutForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.linkLabel1.Text = "Source code on GitHub"

        ' Application.ProductVersion comes from the assembly's product version attribute.
        Me.lblHeader.Text = "DorneLio.NET " & Application.ProductVersion

        Me.rtbDetails.Text = "Copyright (c) " & Date.Now.Year.ToString() & " Jane Doe, DorneLio.NET Development Team. " & Environment.NewLine
        Me.rtbDetails.Text &= "Special thanks to John Smith for his original code." & Environment.NewLine & Environment.NewLine
        Me.rtbDetails.Text &= "DorneLio is built using Bass Audio library, Scintilla, JCS NeroBar, VU_Meter and other excellent libraries." & Environment.NewLine
        Me.rtbDetails.Text &= "Source code available under GNU General Public License (GPL), Version 3." & Environment.NewLine
        Me.rtbDetails.Text &= "Usage of DorneLio.NET without source code permitted only for personal use." & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine & Environment.NewLine
        Me.rtbDetails.Text &= "" & Environment.NewLine & Environment.NewLine

        ' This is appended after the blank-line padding, so the formats list appears at the
        ' bottom.
        Me.rtbDetails.Text &= garraVan.Vars.PlayFormats

        ' Alignment applies only to the current selection, so the whole text is selected after it
        ' is final; anything appended afterwards would not be centered.
        Me.rtbDetails.SelectAll()
        Me.rtbDetails.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub bClose_Click(sender As Object, e As EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub linkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        Process.Start("https://code.example/dornelio")
    End Sub

End Class
