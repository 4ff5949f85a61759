' Holds the event editor window's control fields and, on disposal, passes its component container
' to DisposeObject before the base form disposes itself.
Partial Public Class EventEditorForm
    Inherits Form

    'Required by the Windows Form Designer
    Private _componentsContainer As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these items' events with Handles clauses, and
    ''' assigning a new item to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents _inverseDaysMenuItem As ToolStripMenuItem
    Friend WithEvents _inverseHoursMenuItem As ToolStripMenuItem
    Friend WithEvents _checkAllDaysMenuItem As ToolStripMenuItem
    Friend WithEvents _uncheckAllDaysMenuItem As ToolStripMenuItem
    Friend WithEvents _checkAllHoursMenuItem As ToolStripMenuItem
    Friend WithEvents _uncheckAllHoursMenuItem As ToolStripMenuItem
    Private _groupFirst As GroupBox
    Private _checkFlag01 As CheckBox
    Private _checkFlag02 As CheckBox
    Private _checkFlag03 As CheckBox
    Private _checkFlag04 As CheckBox
    Private _checkFlag05 As CheckBox
    Private _checkFlag06 As CheckBox
    Private _checkFlag07 As CheckBox
    Private _checkFlag08 As CheckBox
    Private _checkFlag09 As CheckBox
    Private _checkFlag10 As CheckBox
    Private _checkFlag11 As CheckBox
    Private _checkFlag12 As CheckBox
    Private _checkFlag13 As CheckBox
    Private _checkFlag14 As CheckBox
    Private _checkFlag15 As CheckBox
    Private _checkFlag16 As CheckBox
    Private _checkFlag17 As CheckBox
    Private _checkFlag18 As CheckBox
    Private _checkFlag19 As CheckBox
    Private _checkFlag20 As CheckBox
    Private _checkFlag21 As CheckBox
    Private _checkFlag22 As CheckBox
    Private _checkFlag23 As CheckBox
    Private _checkFlag24 As CheckBox
    Private _hoursLabel1 As Label
    Private _hoursLabel2 As Label
    Private _hoursLabel3 As Label
    Private _groupSchedule As GroupBox
    Private _groupActions As GroupBox
    Private _groupThird As GroupBox
    Private _ignoredLabel As Label
    Private _eventDetailsGroupBox As GroupBox
    Private _eventDateColumn As DataGridViewTextBoxColumn
    Private _columnValue As DataGridViewTextBoxColumn
    Private _eventGroupBox As GroupBox
    ''' <summary>
    ''' Also declared WithEvents, so the text box and combo box events can be bound with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents _eventNameTextBox As TextBox
    Friend WithEvents _eventCategoryBox As ComboBox

    Private _currentState As Integer

    ''' <summary>
    ''' e is True for an explicit Dispose call and False when the finalizer runs, and the container
    ''' is released only when it is True.
    ''' </summary>
    Protected Overrides Sub Dispose(e As Boolean)
        ' The Nothing check skips forms whose container was never created.
        If e AndAlso _componentsContainer IsNot Nothing Then
            DisposeObject(_componentsContainer)
        End If
        ' The base form is disposed on both paths, after the container.
        MyBase.Dispose(e)
    End Sub

End Class
