Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents IntroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoopInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoopOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HookInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HookOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveMarkerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SaveWaformCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents CueStartButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueEndButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueNextButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueOutroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueHoutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueHinButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueLoutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueLinButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents CueIntroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
