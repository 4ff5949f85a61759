' Declares part of the tracks manager form: its control fields, a few private state fields, and a
' Dispose override that releases the designer's component container before the base form's own
' cleanup.
Imports System.Threading
Imports garraVan

Partial Public Class FormTracksManager
    Inherits Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private tableLayoutPanel1 As TableLayoutPanel
    Private topLabel As Label
    Private StatusLabel As ToolStripStatusLabel
    Private statusStrip1 As StatusStrip
    Private toolStripSeparator3 As ToolStripSeparator
    Private toolStripSeparator2 As ToolStripSeparator
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents txReplace2 As TextBox
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents DeleteFromDriveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowInExplorerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator

    Private ReadOnly SongDuration As Long
    Private searchResultsStart As Integer

    Private searchResultsEnd As Integer
    Private ReadOnly sqlEnabled As String
    Private rowIndexFromMouseDown As Integer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, and it is disposed only on explicit disposal, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether disposing is True or False, so Form's own cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

End Class
