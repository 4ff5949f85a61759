Partial Class EventEditorForm
    Inherits System.Windows.Forms.Form

    Private WithEvents InverseDaysItem As ToolStripMenuItem
    Private WithEvents InverseHoursItem As ToolStripMenuItem
    Private WithEvents CheckAllDaysItem As ToolStripMenuItem
    Private WithEvents UncheckAllDaysItem As ToolStripMenuItem
    Private WithEvents CheckAllHoursItem As ToolStripMenuItem
    Private WithEvents UncheckAllHoursItem As ToolStripMenuItem
    Private WithEvents SecondaryMenuStrip As ContextMenuStrip
    Private WithEvents PrimaryMenuStrip As ContextMenuStrip
    Private WithEvents RemoveActionButton As Button
    Private WithEvents AddActionButton As Button
    Private WithEvents HourIgnoredLabel As Label
    Private WithEvents EventTypeComboBox As ComboBox
    Private WithEvents EventTypeLabel As Label
    Private WithEvents EventTimePicker As DateTimePicker
    Private WithEvents RefreshTimer As Timer
    Private WithEvents EventDataGrid As DataGridView
    Private WithEvents DeleteEventButton As Button
    Private WithEvents CancelButton As Button
    Private WithEvents InputErrorProvider As ErrorProvider
    Private WithEvents DatePicker As DateTimePicker
    Private WithEvents EventNameBox As TextBox
    Private WithEvents EventEnabledCheckBox As CheckBox
    Private WithEvents SundayCheckBox As CheckBox
    Private WithEvents MondayCheckBox As CheckBox
    Private WithEvents TuesdayCheckBox As CheckBox
    Private WithEvents WednesdayCheckBox As CheckBox
    Private WithEvents ThursdayCheckBox As CheckBox
    Private WithEvents FridayCheckBox As CheckBox
    Private WithEvents SaturdayCheckBox As CheckBox
End Class
