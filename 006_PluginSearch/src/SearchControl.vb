Imports garraVan
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms.VisualStyles

Partial Public Class SearchControl
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup only runs when disposing is True. When Dispose is reached from a
        ' finalizer, disposing is False and the container is left alone, because its components
        ' may already be finalized. The null check covers a control whose container was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container in turn disposes each component that was added to it.
            components.Dispose()
        End If
        ' The base call runs whatever disposing is, so the UserControl still destroys its handle
        ' and child controls after the container has been handled.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Private panelSearch As Panel
    Friend WithEvents RefreshFiltersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayNextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents PanelBookmarks As Panel
    Friend WithEvents TblBookmarks As TableLayoutPanel

#Region "Fields"

    Private SearchResultsEnd As Integer
    Private selectedTrack As Integer
    Private firstSearchRow As Integer
    ''' <summary>
    ''' Holds Rectangle.Empty until assigned.
    ''' </summary>
    Private dragBoxFromMouseDown As Rectangle
    Private rowIndexFromMouseDown As Integer

#End Region

End Class
