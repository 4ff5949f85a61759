''' <summary>
''' Entry dialog class; all its controls, default values and layout come from InitializeComponent.
''' </summary>
Public Class EntryFilterForm
End Class
