Partial Public Class SettingsForm
	Inherits System.Windows.Forms.Form
	<DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Components are released only when disposing is True, never during finalization, and only
		' if the container exists.
		If disposing AndAlso Me._components IsNot Nothing Then
			DisposeObject(Me._components)
		End If
		' Base form disposal always runs, whichever branch was taken.
		MyBase.Dispose(disposing)
	End Sub

End Class
