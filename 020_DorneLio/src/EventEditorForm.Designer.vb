Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        If e AndAlso _components IsNot Nothing Then
            DisposeResource(_components)
        End If
        MyBase.Dispose(e)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents _inverseDaysItem As ToolStripMenuItem
    Friend WithEvents _inverseHoursItem As ToolStripMenuItem
    Friend WithEvents _checkAllDaysItem As ToolStripMenuItem
    Friend WithEvents _uncheckAllDaysItem As ToolStripMenuItem
    Friend WithEvents _checkAllHoursItem As ToolStripMenuItem
    Friend WithEvents _uncheckAllHoursItem As ToolStripMenuItem
    Friend WithEvents _hoursContextMenu As ContextMenuStrip
    Friend WithEvents _daysContextMenu As ContextMenuStrip
    Friend WithEvents _removeActionButton As Button
    Friend WithEvents _addActionButton As Button
    Friend WithEvents _hourIgnoredLabel As Label
    Friend WithEvents _eventTypeComboBox As ComboBox
    Friend WithEvents _eventTypeLabel As Label
    Private PrimaryGroup As GroupBox
    Private PageOption01 As CheckBox
    Private PageOption02 As CheckBox
    Private PageOption03 As CheckBox
    Private PageOption04 As CheckBox
    Private PageOption05 As CheckBox
    Private PageOption06 As CheckBox
    Private PageOption07 As CheckBox
    Private PageOption08 As CheckBox
    Private PageOption09 As CheckBox
    Private PageOption10 As CheckBox
    Private PageOption11 As CheckBox
    Private PageOption12 As CheckBox
    Private PageOption13 As CheckBox
    Private PageOption14 As CheckBox
    Private PageOption15 As CheckBox
    Private PageOption16 As CheckBox
    Private PageOption17 As CheckBox
    Private PageOption18 As CheckBox
    Private PageOption19 As CheckBox
    Private PageOption20 As CheckBox
    Private PageOption21 As CheckBox
    Private PageOption22 As CheckBox
    Private PageOption23 As CheckBox
    Private PageOption24 As CheckBox
    Private _timeLabel1 As Label
    Private _descriptionLabel As Label
    Private _hoursLabel As Label
    Private _hoursGroupBox As GroupBox
    Private _daysGroupBox As GroupBox
    Private ToggleGroup As GroupBox
    Private _categoryLabel As Label
    Private _categoryGroupBox As GroupBox
    Friend WithEvents _eventTimePicker As DateTimePicker
    Friend WithEvents _refreshTimer As Timer
    Private _nameColumn As DataGridViewTextBoxColumn
    Private _gridTextColumn As DataGridViewTextBoxColumn
    Friend WithEvents _eventDataGrid As DataGridView
    Friend WithEvents _deleteEventButton As Button
    Private TertiaryGroup As GroupBox
    Friend WithEvents _cancelButton As Button
    Friend WithEvents _errorProvider As ErrorProvider
    Friend WithEvents _datePicker As DateTimePicker
    Friend WithEvents _eventNameBox As TextBox
    Friend WithEvents _eventEnabledCheckBox As CheckBox
    Friend WithEvents _sundayCheckBox As CheckBox
    Friend WithEvents _mondayCheckBox As CheckBox
    Friend WithEvents _tuesdayCheckBox As CheckBox
    Friend WithEvents _wednesdayCheckBox As CheckBox
    Friend WithEvents _thursdayCheckBox As CheckBox
    Friend WithEvents _fridayCheckBox As CheckBox
    Friend WithEvents _saturdayCheckBox As CheckBox
    Friend WithEvents _addEventButton As Button
    Friend WithEvents _eventCategoryLabel As Label
    Friend WithEvents _eventCategoryComboBox As ComboBox
    Friend WithEvents _smartTimingCheckBox As CheckBox
    Private _dragRowIndex As Integer
    Private _dropRowIndex As Integer
    Private _eventType As Integer
End Class
