Partial Class CueEditorForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents IntroMenuItem As ToolStripMenuItem
    Friend WithEvents LoopInMenuItem As ToolStripMenuItem
    Friend WithEvents LoopOutMenuItem As ToolStripMenuItem
    Friend WithEvents HookInMenuItem As ToolStripMenuItem
    Friend WithEvents HookOutMenuItem As ToolStripMenuItem
    Friend WithEvents OutroMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveMarkerMenuItem As ToolStripMenuItem
    Private WithEvents SaveWaveformCheckBox As CheckBox
    Private WithEvents CueStartButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueEndButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueNextButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueOutroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueHookOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueHookInButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueLoopOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueLoopInButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueIntroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents AutoCueButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
