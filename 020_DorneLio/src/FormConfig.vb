' Declares the settings window's controls as private fields: labels, text boxes, numeric spinners,
' check boxes and combo boxes, grouped into group boxes and tab pages under one tab control.
' Dispose releases the components container and then hands off to the base form. Most fields are
' plain references. The last nine are declared WithEvents, so handlers for them can be attached
' with Handles clauses instead of explicit AddHandler calls.
Partial Public Class FormConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization, so
        ' managed objects are touched only when that is still valid. The components container may
        ' never have been created, which makes the Nothing check required before calling Dispose
        ' on it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own window handle and
        ' child controls are still released when the finalizer path skips the container.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' These fields are plain references with no event binding, so any event handling for them must
    ''' be attached with AddHandler rather than a Handles clause.
    ''' </summary>
    Private lbDefaultPriority As System.Windows.Forms.Label
    Private grPriority As System.Windows.Forms.GroupBox
    Private lbRulesWarning As System.Windows.Forms.Label
    Private grInputSound As System.Windows.Forms.GroupBox
    Private lbScAux1 As System.Windows.Forms.Label
    Private lbSwSoundCard As System.Windows.Forms.Label
    Private grMainButtons As System.Windows.Forms.GroupBox
    Private lbButton1 As System.Windows.Forms.Label
    Private lbButton2 As System.Windows.Forms.Label
    Private lbButton3 As System.Windows.Forms.Label
    Private lbButton4 As System.Windows.Forms.Label
    Private lbButton5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each TabPage field is one page of the settings tab control, and the group boxes further down
    ''' collect related controls on those pages.
    ''' </summary>
    Private tabPlugins As System.Windows.Forms.TabPage
    Private ckFade2Input As System.Windows.Forms.CheckBox
    Private nmDefaultPriority As System.Windows.Forms.NumericUpDown
    Private tabMisc As System.Windows.Forms.TabPage
    Private lbInputCard As System.Windows.Forms.Label
    Private grMisc As System.Windows.Forms.GroupBox
    Private ckShowInfo As System.Windows.Forms.CheckBox
    Private selDbNext As System.Windows.Forms.NumericUpDown
    Private lbNextStart As System.Windows.Forms.Label
    Private lbNextStartDB As System.Windows.Forms.Label
    Private txDateFormat As System.Windows.Forms.TextBox
    Private lbDateFormat As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private textBox2 As System.Windows.Forms.TextBox
    Private label1 As System.Windows.Forms.Label
    Private textBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ColorDialog is a component rather than a control, so it never appears on a tab page and is
    ''' shown only when code calls its ShowDialog method.
    ''' </summary>
    Private colorDialog1 As System.Windows.Forms.ColorDialog
    Private topLabel As System.Windows.Forms.Label
    Private lbStationSlogan As System.Windows.Forms.Label
    Private lbStationName As System.Windows.Forms.Label
    Private grRadioDetails As System.Windows.Forms.GroupBox
    Private grTitles As System.Windows.Forms.GroupBox
    Private lbOnPlayReduce As System.Windows.Forms.Label
    Private grAutoDJMain As System.Windows.Forms.GroupBox
    Private lbAutoPlayInfo As System.Windows.Forms.Label
    Private grRotationRules As System.Windows.Forms.GroupBox
    Private lbSameArtist As System.Windows.Forms.Label
    Private lbMinutes2 As System.Windows.Forms.Label
    Private lbSameSong As System.Windows.Forms.Label
    Private lbMinutes1 As System.Windows.Forms.Label
    Private lbMonitorSoundCard As System.Windows.Forms.Label
    Private lbMainSoundCard As System.Windows.Forms.Label
    Private lbEndLevelDB As System.Windows.Forms.Label
    Private lbStartLevelDB As System.Windows.Forms.Label
    Private lbEndLevel As System.Windows.Forms.Label
    Private lbStartLevelThr As System.Windows.Forms.Label
    Private lbIfSongIntro As System.Windows.Forms.Label
    Private lbIfSongIntroInfo As System.Windows.Forms.Label
    Private grSoundCards As System.Windows.Forms.GroupBox
    Private grMixing As System.Windows.Forms.GroupBox
    Private grSilenceRemover As System.Windows.Forms.GroupBox
    Private grSweeperSettings As System.Windows.Forms.GroupBox
    Private txTypeTitle As System.Windows.Forms.TextBox
    Private txStationName As System.Windows.Forms.TextBox
    Private txStationSlogan As System.Windows.Forms.TextBox
    Private tabStreamTitles As System.Windows.Forms.TabPage
    Private nmReducePriority As System.Windows.Forms.NumericUpDown
    Private nmTrackRepeat As System.Windows.Forms.NumericUpDown
    Private nmArtistRepeat As System.Windows.Forms.NumericUpDown
    Private ckAutoDJ As System.Windows.Forms.CheckBox
    Private ckAutoPlay As System.Windows.Forms.CheckBox
    Private tabAutoDJ As System.Windows.Forms.TabPage
    Private nmSweeperIntro As System.Windows.Forms.NumericUpDown
    Private ckSilenceRemover As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The NumericUpDown spinners keep their values within their own Minimum and Maximum bounds, so
    ''' whatever reads them gets a number inside that range.
    ''' </summary>
    Private selDbIn As System.Windows.Forms.NumericUpDown
    Private selDbOut As System.Windows.Forms.NumericUpDown
    Private tabSoundCards As System.Windows.Forms.TabPage
    Private lbRestart As System.Windows.Forms.Label
    Private lbSearchResults As System.Windows.Forms.Label
    Private lbPreferredLanguage As System.Windows.Forms.Label
    Private lbProgramPriority As System.Windows.Forms.Label
    Private grOtherSettings As System.Windows.Forms.GroupBox
    Private cbProgramPriority As System.Windows.Forms.ComboBox
    Private cbLanguage As System.Windows.Forms.ComboBox
    Private grLang As System.Windows.Forms.GroupBox
    Private ckMinimize As System.Windows.Forms.CheckBox
    Private nmSearchResults As System.Windows.Forms.NumericUpDown
    Private label39 As System.Windows.Forms.Label
    Private label38 As System.Windows.Forms.Label
    Private tabGeneralSettings As System.Windows.Forms.TabPage
    Private ckOnTop As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The tab pages declared above become visible only when they are added to this TabControl's
    ''' TabPages collection.
    ''' </summary>
    Private tabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' With WithEvents, Visual Basic wraps the field in a property. Assigning a new control to it
    ''' unhooks the Handles-bound handlers from the old instance and hooks them to the new one, and
    ''' assigning Nothing simply detaches them.
    ''' </summary>
    Private WithEvents nmHistoryDays As System.Windows.Forms.NumericUpDown
    Private WithEvents lsTrackTypes As System.Windows.Forms.ComboBox
    Private WithEvents txArtworkPath As System.Windows.Forms.TextBox
    Private WithEvents lbArtworkPath As System.Windows.Forms.Label
    Private WithEvents lbResetDetails As System.Windows.Forms.Label
    Private WithEvents ckResetSubcategory As System.Windows.Forms.CheckBox
    Private WithEvents ckArtistSeparation As System.Windows.Forms.CheckBox
    Private WithEvents lbArtistSeparationNote As System.Windows.Forms.Label
    Private WithEvents ckOneInstance As System.Windows.Forms.CheckBox

End Class
