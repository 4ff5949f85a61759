' Declares part of the main form: the release of its designer component container on disposal, its
' layout, status and grid column controls, and private fields for search result bounds, a queued
' entry, a drag start area, a track type and a selected index.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Drawing
Imports Vestris.VUMeterLibrary
Imports garraVan
Imports garraVan.Sounds
Imports garraVan.Tracks
Imports garraVan.Playlist
Imports garraVan.Categories
Imports garraVan.Stations

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from a finalizer, and only if a container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs after the components are released, whatever the value of
        ' disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Private panelTracks As Panel
    Private splitContainer1 As SplitContainer
    Private lbStatus As ToolStripStatusLabel
    Private statusStrip1 As StatusStrip
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsSidebySide As ToolStripMenuItem
    Friend WithEvents colNo As DataGridViewTextBoxColumn
    Friend WithEvents colTime As DataGridViewTextBoxColumn
    Friend WithEvents colArtist As DataGridViewTextBoxColumn
    Friend WithEvents colTitle As DataGridViewTextBoxColumn
    Friend WithEvents colIntro As DataGridViewTextBoxColumn
    Friend WithEvents colDuration As DataGridViewTextBoxColumn
    Friend WithEvents colSW As DataGridViewTextBoxColumn
    Friend WithEvents colSwTrigger As DataGridViewTextBoxColumn
    Friend WithEvents colVT As DataGridViewTextBoxColumn
    Friend WithEvents colVtTrigg As DataGridViewTextBoxColumn
    Friend WithEvents cCUE As DataGridViewImageColumn
    Friend WithEvents GenerateFromRotationToolStripMenuItem As ToolStripMenuItem

    Private SearchResultsStart As Integer
    Private SearchResultsEnd As Integer
    Private QueuedID As String
    Private QueueArtist As String
    Private ReadOnly TrackNumber As Integer
    Private ReadOnly targetRow As Integer
    Private dragBoxFromMouseDown As Rectangle
    Private rowIndexFromMouseDown As Integer
    Private overType As Tracks.TrackTypes
    Private selectedTrack As Integer

End Class
