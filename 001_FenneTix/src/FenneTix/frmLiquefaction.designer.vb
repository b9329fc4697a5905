Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabPlot As System.Windows.Forms.TabPage
    Friend WithEvents lnkGraphSetting3 As System.Windows.Forms.LinkLabel
End Class
End Namespace
