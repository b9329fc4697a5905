Partial Class frmSmartSync
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkRefusalBlows As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemoveRefusals As System.Windows.Forms.CheckBox
    Friend WithEvents lblBlowsFields_LABEL As System.Windows.Forms.Label
    Friend WithEvents lblPenetration_Label As System.Windows.Forms.Label
    Friend WithEvents txtRefusalPenetration As System.Windows.Forms.TextBox
    Friend WithEvents txtRefusalBlows As System.Windows.Forms.TextBox
    Friend WithEvents lstBlows As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstPenetrations As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSaveSettings As System.Windows.Forms.CheckBox
    Friend WithEvents picGround As System.Windows.Forms.PictureBox
    Friend WithEvents tlbMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnLoadMapping As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSaveMapping As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImportGINT As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblPreviewSPT As System.Windows.Forms.LinkLabel
    Friend WithEvents tlbTest As System.Windows.Forms.ToolStrip
    Friend WithEvents btnT_SaveExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnT_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnT_SaveImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSameFields_LABEL As System.Windows.Forms.Label
    Friend WithEvents txtSameField_Separator As System.Windows.Forms.TextBox
    Friend WithEvents btnT_SaveText As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnT_Access As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDepthOutputUnit As System.Windows.Forms.Label
    Friend WithEvents btnT_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lnkHelp1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkHelp2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbY As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbX As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbCoordinatesTable As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbZ As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblDU7 As System.Windows.Forms.Label
    Friend WithEvents lblDU6 As System.Windows.Forms.Label

End Class
