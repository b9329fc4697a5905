<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogPlot
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogPlot))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.dgLayers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.dgTests = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbCurveBlocks = New System.Windows.Forms.ComboBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblFilename = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lnkHelp2 = New System.Windows.Forms.LinkLabel
        Me.cmbDepthUnit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblOutUnit = New System.Windows.Forms.Label
        CType(Me.dgLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgTests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Existing Log And Plot DataFile"
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.open16
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(193, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(92, 26)
        Me.btnBrowse.TabIndex = 0
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'dgLayers
        '
        Me.dgLayers.AllowDelete = True
        Me.dgLayers.AllowEditing = False
        Me.dgLayers.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.dgLayers.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgLayers.AutoClipboard = True
        Me.dgLayers.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgLayers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.dgLayers.CausesValidation = False
        Me.dgLayers.ColumnInfo = resources.GetString("dgLayers.ColumnInfo")
        Me.dgLayers.ExtendLastCol = True
        Me.dgLayers.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgLayers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgLayers.Location = New System.Drawing.Point(10, 97)
        Me.dgLayers.Name = "dgLayers"
        Me.dgLayers.Rows.Count = 1
        Me.dgLayers.Rows.DefaultSize = 17
        Me.dgLayers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgLayers.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.dgLayers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.dgLayers.ShowCellLabels = True
        Me.dgLayers.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgLayers.Size = New System.Drawing.Size(351, 273)
        Me.dgLayers.StyleInfo = resources.GetString("dgLayers.StyleInfo")
        Me.dgLayers.TabIndex = 2
        Me.dgLayers.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'dgTests
        '
        Me.dgTests.AllowDelete = True
        Me.dgTests.AllowEditing = False
        Me.dgTests.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.dgTests.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgTests.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTests.AutoClipboard = True
        Me.dgTests.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTests.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.dgTests.CausesValidation = False
        Me.dgTests.ColumnInfo = resources.GetString("dgTests.ColumnInfo")
        Me.dgTests.ExtendLastCol = True
        Me.dgTests.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgTests.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgTests.Location = New System.Drawing.Point(379, 97)
        Me.dgTests.Name = "dgTests"
        Me.dgTests.Rows.Count = 1
        Me.dgTests.Rows.DefaultSize = 17
        Me.dgTests.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgTests.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.dgTests.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.dgTests.ShowCellLabels = True
        Me.dgTests.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgTests.Size = New System.Drawing.Size(261, 273)
        Me.dgTests.StyleInfo = resources.GetString("dgTests.StyleInfo")
        Me.dgTests.TabIndex = 4
        Me.dgTests.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Layers Pertaining To Block:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(376, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Select Curve Block:"
        '
        'cmbCurveBlocks
        '
        Me.cmbCurveBlocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCurveBlocks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurveBlocks.FormattingEnabled = True
        Me.cmbCurveBlocks.Location = New System.Drawing.Point(460, 73)
        Me.cmbCurveBlocks.Name = "cmbCurveBlocks"
        Me.cmbCurveBlocks.Size = New System.Drawing.Size(180, 21)
        Me.cmbCurveBlocks.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilename})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 421)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(652, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblFilename
        '
        Me.lblFilename.BackColor = System.Drawing.Color.Transparent
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(61, 17)
        Me.lblFilename.Text = "lblFilename"
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Image = My.Resources.Resources.Import16
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(494, 382)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(70, 27)
        Me.btnImport.TabIndex = 5
        Me.btnImport.Text = "Import"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = My.Resources.Resources.return16
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(570, 382)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 27)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lnkHelp2
        '
        Me.lnkHelp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHelp2.AutoSize = True
        Me.lnkHelp2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lnkHelp2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkHelp2.LinkArea = New System.Windows.Forms.LinkArea(12, 4)
        Me.lnkHelp2.Location = New System.Drawing.Point(418, 15)
        Me.lnkHelp2.Name = "lnkHelp2"
        Me.lnkHelp2.Size = New System.Drawing.Size(94, 17)
        Me.lnkHelp2.TabIndex = 22
        Me.lnkHelp2.TabStop = True
        Me.lnkHelp2.Text = "?  How To ...."
        Me.lnkHelp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkHelp2.UseCompatibleTextRendering = True
        '
        'cmbDepthUnit
        '
        Me.cmbDepthUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDepthUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepthUnit.DropDownWidth = 200
        Me.cmbDepthUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbDepthUnit.FormattingEnabled = True
        Me.cmbDepthUnit.Items.AddRange(New Object() {"m", "cm", "mm", "yd", "ft", "in"})
        Me.cmbDepthUnit.Location = New System.Drawing.Point(519, 14)
        Me.cmbDepthUnit.Name = "cmbDepthUnit"
        Me.cmbDepthUnit.Size = New System.Drawing.Size(121, 21)
        Me.cmbDepthUnit.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(10, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(630, 2)
        Me.Label4.TabIndex = 23
        '
        'lblOutUnit
        '
        Me.lblOutUnit.AutoSize = True
        Me.lblOutUnit.Location = New System.Drawing.Point(12, 389)
        Me.lblOutUnit.Name = "lblOutUnit"
        Me.lblOutUnit.Size = New System.Drawing.Size(95, 13)
        Me.lblOutUnit.TabIndex = 24
        Me.lblOutUnit.Text = "Output Depth Unit"
        '
        'frmLogPlot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(652, 443)
        Me.Controls.Add(Me.lblOutUnit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lnkHelp2)
        Me.Controls.Add(Me.cmbDepthUnit)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmbCurveBlocks)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgTests)
        Me.Controls.Add(Me.dgLayers)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogPlot"
        Me.Text = "Import Log And Plot Data"
        CType(Me.dgLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgTests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents dgLayers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents dgTests As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCurveBlocks As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lnkHelp2 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbDepthUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOutUnit As System.Windows.Forms.Label
End Class
