Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnImportGAEA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportGeoSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImportGAEA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportGeoSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImportLogPlot As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
