' Declares the controls and fields of the main window's partial class and releases the designer's
' component container when the form is disposed. The controls are only declared here and are not
' created, laid out or wired up, and the PluginClass reference is held alongside them.
Imports RomanController

Imports System.ComponentModel

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are never assigned in this code, so each stays Nothing until another part of
    ''' the class creates it.
    ''' </summary>
    Private lbTemplate As Label
    Private txSerialTemplatePath As TextBox
    Private openFileDialog1 As OpenFileDialog
    Private saveFileDialog1 As SaveFileDialog
    Private nmSerialDatabits As NumericUpDown
    Private lbDataBits As Label
    Private lbHandshake As Label
    Private cbSerialHandshake As ComboBox
    Private lbParity As Label
    Private lbBaud As Label
    Private cbSerialStopBits As ComboBox
    Private cbSerialBaudRate As ComboBox
    Private lbStopBits As Label
    Private cbSerialParity As ComboBox
    Private ckSerialDtr As CheckBox
    Private ckSerialRTS As CheckBox
    Private cbSerial As ComboBox
    Private lbSerialPort As Label
    Private ckEnableSerial As CheckBox
    Private grSerial As GroupBox
    Private lbURL As Label
    Private ckWeb As CheckBox
    Private ckFile As CheckBox
    Private txTarget As TextBox
    Private grToWeb As GroupBox
    Private grToFile As GroupBox
    Private topLabel As Label
    Private txPath As TextBox
    Private lbTargetFile As Label
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these objects, and assigning a new instance moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectNoneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cStreamServerURL As DataGridViewTextBoxColumn
    Friend WithEvents cStreamingServerCustomDate As DataGridViewTextBoxColumn
    Friend WithEvents cStreamServerType As DataGridViewTextBoxColumn
    Friend WithEvents cStreamServerEnabled As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn

#Region "Private Variables"
    ''' <summary>
    ''' Dispose does not release this reference.
    ''' </summary>
    Private xMaster As PluginClass
#End Region

    ''' <summary>
    ''' Managed components are disposed only when disposing is True, and only if the container was
    ''' ever created, before the base form frees its own resources.
    ''' </summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
