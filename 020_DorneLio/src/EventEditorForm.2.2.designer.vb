Partial Class EventEditorForm
    Inherits System.Windows.Forms.Form

    Private WithEvents InverseDaysMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InverseHoursMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CheckAllDaysMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents UncheckAllDaysMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CheckAllHoursMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents UncheckAllHoursMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents SecondaryContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents PrimaryContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents IgnoredHourLabel As System.Windows.Forms.Label
    Private WithEvents UpdateTimer As System.Windows.Forms.Timer
    Private WithEvents ValidationErrorProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents EventNameTextBox As System.Windows.Forms.TextBox
End Class
