Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabCompare As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSkin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSkin As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCorrections As System.Windows.Forms.Button
    Friend WithEvents grpGroundImprovement As System.Windows.Forms.GroupBox
    Friend WithEvents lnkNewVersion As System.Windows.Forms.ToolStripLabel
    Friend WithEvents mnuCorrections As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
