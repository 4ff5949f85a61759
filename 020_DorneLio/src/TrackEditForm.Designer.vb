Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Private _playerGroupBox As GroupBox
    Private _artGroupBox As GroupBox
    Friend WithEvents txAlbumArt As TextBox
    Friend WithEvents pbAlbumArt As PictureBox
    Private _sweepersTabPage As TabPage
    Friend WithEvents butAdd As Button
    Friend WithEvents butRemove As Button
    Friend WithEvents lsActiveSweepers As ListBox
    Friend WithEvents cbSweepers As ComboBox
    Friend WithEvents lsSweepers As ListBox
    Private _infoTabPage As TabPage
    Private _titleLabel As Label
    Private _trackNumberLabel As Label
    Private _discLabel As Label
    Private _artistLabel As Label
    Private _albumLabel As Label
    Private _genreLabel As Label
    Private _subcategoryLabel As Label
    Private _categoryLabel As Label
    Private _bpmLabel As Label
    Private _commentLabel As Label
    Private _lyricsLabel As Label
    Private _composerLabel As Label
    Private _publisherLabel As Label
    Private _durationCaptionLabel As Label
    Private _playLimitLabel As Label
    Private _startDateLabel As Label
    Private _endDateLabel As Label
    Private _typeLabel As Label
    Private _pathLabel As Label
    Private _cueLabel As Label
    Friend WithEvents butCheck As Button
    Friend WithEvents butFWD As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private _durationLabel As Label
    Private _openFileDialog As OpenFileDialog
    Private _durationLabel2 As Label
    Private _elapsedLabel As Label
    Private _remainingLabel As Label
    Friend WithEvents bStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents bPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents bBrowse As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private _gradientLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Friend WithEvents txPath As TextBox
    Friend WithEvents butCue As Button
    Friend WithEvents butSave As Button
    Friend WithEvents cbGenre As ComboBox
    Private _chkEnabled As CheckBox
    Friend WithEvents cbSubcategory As ComboBox
    Friend WithEvents cmbPlayAction As ComboBox
    Private _nudWeight As NumericUpDown
    Private _playTabPage As TabPage
    Private _timingTabPage As TabPage
    Private _commentsTabPage As TabPage
    Friend WithEvents bCancel As Button
    Private _commentBox As RichTextBox
    Private _mainTabControl As TabControl
    Friend WithEvents txTrackno As TextBox
    Friend WithEvents txYear As TextBox
    Friend WithEvents lbYear As Label
    Private _commentTextBox As TextBox
    Friend WithEvents txAlbum As TextBox
    Friend WithEvents txTitle As TextBox
    Friend WithEvents txArtist As TextBox
    Friend WithEvents txDisc As TextBox
    Friend WithEvents txBpm As TextBox
    Private _commentBox2 As TextBox
    Friend WithEvents ckPrecision As CheckBox
    Friend WithEvents ckOverlay As CheckBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents lbMood As Label
    Friend WithEvents lbGender As Label
    Friend WithEvents lbTrackLanguage As Label
    Friend WithEvents tabOthers As TabPage
    Friend WithEvents cbLanguage As ComboBox
    Friend WithEvents cbGender As ComboBox
    Friend WithEvents cbMood As ComboBox
    Friend WithEvents txBuyLink As TextBox
    Friend WithEvents lbBuyLink As Label
    Friend WithEvents lbISRC As Label
    Friend WithEvents txIsrc As TextBox
    Friend WithEvents butSaveID3 As Button
    Friend WithEvents butReloadID3 As Button
    Friend WithEvents tStripComments As ToolStrip
    Friend WithEvents tsCopy As ToolStripButton
    Friend WithEvents tsCut As ToolStripButton
    Friend WithEvents tsPaste As ToolStripButton
    Friend WithEvents cbEndType As ComboBox
    Friend WithEvents lbEndType As Label
    Friend WithEvents cbStartType As ComboBox
    Friend WithEvents lbStartType As Label
    Friend WithEvents butMoods As Button
    Friend WithEvents butStartTypes As Button
    Friend WithEvents butLanguages As Button
    Friend WithEvents butGenders As Button
    Friend WithEvents cbMixType As ComboBox
    Friend WithEvents lbMixType As Label
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents but_InternetAlbumArt As Button
    Friend WithEvents txURL1 As TextBox
    Friend WithEvents lbURL1 As Label
    Friend WithEvents cbRating As ComboBox
    Friend WithEvents lbRating As Label
    Friend WithEvents txURL2 As TextBox
    Friend WithEvents lbURL2 As Label
    Friend WithEvents lbMoveToSubcategory As Label
    Friend WithEvents cbSubcatMoveTo As ComboBox
    Friend WithEvents lbMoveTo As Label
    Friend WithEvents cbCatMoveTo As ComboBox
    Friend WithEvents lbModified As Label
    Friend WithEvents lbAdded As Label
    Friend WithEvents cbStartEvent As ComboBox
    Friend WithEvents cbEndEvent As ComboBox
    Friend WithEvents lbStartEvent As Label
    Friend WithEvents lbEndEvent As Label
    Friend WithEvents ckOriginalStreamTitle As CheckBox
    Friend WithEvents txLabel As TextBox
    Friend WithEvents lbLabel As Label
    Friend WithEvents butMultiTrack As Button
    Friend WithEvents txAssociatedArtists As TextBox
    Friend WithEvents lbAssociatedArtists As Label
    Friend WithEvents LBID As Label
    Friend WithEvents TXAlternateTitle As TextBox
    Friend WithEvents LbAlternativeMetadata As Label

    Friend WithEvents CurSong As garraVan.TrackPlayer

    Private _currentIndex As Integer
    Private _isModified As Boolean

    Protected Overrides Sub Dispose(e As Boolean)
        If e Then
            If _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        End If

        MyBase.Dispose(e)
    End Sub

End Class
