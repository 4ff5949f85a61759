Partial Class AudioSettingsForm
    Inherits System.Windows.Forms.Form

    'Die Dispose-Methode überschreibt das Dispose der Basisklasse, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        If e AndAlso (Not _components Is Nothing) Then
            DisposeObject(_components)
        End If
        MyBase.Dispose(e)
    End Sub

    Private _components As System.ComponentModel.IContainer
End Class
