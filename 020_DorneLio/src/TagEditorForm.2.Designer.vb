Partial Class TagEditorForm
    Inherits System.Windows.Forms.Form

    Private WithEvents AlbumArtTextBox As System.Windows.Forms.TextBox
    Private WithEvents AlbumArtPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents AddButton As System.Windows.Forms.Button
    Private WithEvents RemoveButton As System.Windows.Forms.Button
    Private WithEvents ActiveSweepersListBox As System.Windows.Forms.ListBox
    Private WithEvents SweepersComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SweepersListBox As System.Windows.Forms.ListBox
    Private WithEvents CheckButton As System.Windows.Forms.Button
    Private WithEvents ForwardButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents PlayButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BrowseButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents PathTextBox As System.Windows.Forms.TextBox
    Private WithEvents CueButton As System.Windows.Forms.Button
    Private WithEvents SaveButton As System.Windows.Forms.Button
    Private WithEvents GenreComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SubcategoryComboBox As System.Windows.Forms.ComboBox
    Private WithEvents PlayActionComboBox As System.Windows.Forms.ComboBox
End Class
