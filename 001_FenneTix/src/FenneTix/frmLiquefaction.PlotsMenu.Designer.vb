Namespace FenneTix
Partial Class frmLiquefaction

    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTrial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LiquefactionTrigerringToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostLiquefactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoilIndexPlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SafetyFactorPlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostLiquefactionPlotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
End Class
End Namespace
