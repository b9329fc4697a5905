' Forwards a mouse press on any of sixteen charts to ShowChartWindow, passing the pressed chart
' along, and declares WithEvents menu items, a toolbar button, a separator and a tab page for this
' partial form.
Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroundImprovement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GiveUsFeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGroundImprovement As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForums As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DrySandSettlementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' One handler serves every chart in the Handles list, and sender tells them apart, so a new
    ''' chart opens its window only once it is added here.
    ''' </summary>
    Private Sub Chart_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles chSPT.MouseDown, chSigmaV.MouseDown, chSafetyFactor.MouseDown, chCRR.MouseDown, chFieldTests.MouseDown, chGammaMax.MouseDown, chVD.MouseDown, chSr.MouseDown, chLDI.MouseDown, chPL.MouseDown, chVerticalStrain.MouseDown, chRd.MouseDown, chKsigma.MouseDown, chDr.MouseDown, chCompare.MouseDown, chDrySand.MouseDown
        ' The mouse button in e is never checked, so a left, right or middle press all give the
        ' same call.
        ShowChartWindow(sender)
    End Sub
End Class
End Namespace
