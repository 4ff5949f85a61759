Partial Class TrackEditForm
    Inherits System.Windows.Forms.Form

    Private WithEvents AlbumArtBox As TextBox
    Private WithEvents AlbumArtPicture As PictureBox
    Private WithEvents AddButton As Button
    Private WithEvents RemoveButton As Button
    Private WithEvents ActiveSweepersList As ListBox
    Private WithEvents SweepersCombo As ComboBox
    Private WithEvents SweepersList As ListBox
    Private WithEvents CheckButton As Button
    Private WithEvents ForwardButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents PlayButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BrowseButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents PathBox As TextBox
    Private WithEvents CueButton As Button
    Private WithEvents SaveButton As Button
    Private WithEvents GenreCombo As ComboBox
    Private WithEvents SubcategoryCombo As ComboBox
    Private WithEvents PlayActionCombo As ComboBox

End Class
