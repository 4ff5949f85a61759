' Holds the main settings form's controls as fields of a partial class, so building, laying out
' and wiring them happens in other parts of FormMain. Each field is declared WithEvents, so any
' Handles clause in the class binds to whichever control instance the field currently holds. The
' controls are grouped under tab pages for file, serial, web and network export and for filters,
' with grids and typed columns for listing entries.
Imports System.Windows.Forms

Partial Public Class FormMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Assigning a new control to a WithEvents field moves its Handles-bound handlers from the old
  ''' instance to the new one; while a field is Nothing, no handler runs for it.
  ''' </summary>
  Private WithEvents butSave As Button
  Private WithEvents butCancel As Button
  Private WithEvents lbFileTemplate As Label
  Private WithEvents txFileTemplate As TextBox
  Private WithEvents txWebPass As TextBox
  Private WithEvents lbPassword As Label
  Private WithEvents txCustomData As TextBox
  Private WithEvents lbCustomPost As Label
  Private WithEvents grCustomTitle As GroupBox
  Private WithEvents lbTitle As Label
  Private WithEvents txCustomTitle As TextBox
  Private WithEvents butUpdateCustomTitle As Button
  Private WithEvents grEncoding As GroupBox
  Private WithEvents TabCustomTitle As TabPage
  Private WithEvents cbEncoding As ComboBox
  Private WithEvents lbWebMethodExport As Label
  Private WithEvents cbWebMethod As ComboBox
  Private WithEvents TabNetwork As TabPage
  Private WithEvents grNetwork As GroupBox
  Private WithEvents lbNetTemplate As Label
  ''' <summary>
  ''' NumericUpDown.Value is a Decimal, so using it as a port number needs a conversion to an
  ''' integer type.
  ''' </summary>
  Private WithEvents nmNetPort As NumericUpDown
  Private WithEvents txNetTemplate As TextBox
  Private WithEvents lbNtPort As Label
  Private WithEvents cbNetProtocol As ComboBox
  Private WithEvents ckNetEnable As CheckBox
  Private WithEvents lbNetProtocol As Label
  Private WithEvents butNetTemplateBrowse As Button
  Private WithEvents butTarget As Button
  Private WithEvents butOpenTemplate As Button
  Private WithEvents butOpenFileTemplate As Button
  Private WithEvents TabControl1 As TabControl
  Private WithEvents TabFileExport As TabPage
  Private WithEvents TabSerialExport As TabPage
  Private WithEvents TabWebExport As TabPage
  Private WithEvents lbNetIP As Label
  Private WithEvents txNetIp As TextBox
  Private WithEvents butAddNetwork As Button
  Private WithEvents butRemoveNetwork As Button
  Private WithEvents butEditNetwork As Button
  Private WithEvents dtNetwork As DataGridView
  Private WithEvents butWebEdit As Button
  Private WithEvents butWebRemove As Button
  Private WithEvents butWebAdd As Button
  Private WithEvents dtWeb As DataGridView
  Private WithEvents butSaveNetwork As Button
  Private WithEvents butWebSave As Button
  ''' <summary>
  ''' Declared Friend rather than Private, so code elsewhere in the assembly can reach the tooltip
  ''' and the grid columns below.
  ''' </summary>
  Friend WithEvents ToolTip1 As ToolTip
  Friend WithEvents cTemplate As DataGridViewTextBoxColumn
  Friend WithEvents cProtocol As DataGridViewTextBoxColumn
  Friend WithEvents cAddress As DataGridViewTextBoxColumn
  Friend WithEvents cPort As DataGridViewTextBoxColumn
  Friend WithEvents cEnabled As DataGridViewCheckBoxColumn
  Friend WithEvents cURL As DataGridViewTextBoxColumn
  Friend WithEvents cPass As DataGridViewTextBoxColumn
  Friend WithEvents cCustomData As DataGridViewTextBoxColumn
  Friend WithEvents cMethod As DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
  Private WithEvents ckActivateWebExport As CheckBox
  Private WithEvents ckActivateNetworkExport As CheckBox
  Private WithEvents TabFilters As TabPage
  Private WithEvents grFilters As GroupBox
  ''' <summary>
  ''' CheckedListBox tracks check state apart from selection, and CheckedItems returns only the
  ''' checked entries.
  ''' </summary>
  Private WithEvents ckTrackTypes As CheckedListBox
End Class
