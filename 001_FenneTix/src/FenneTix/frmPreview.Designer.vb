Namespace FenneTix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreview))
        Me.prev1 = New System.Windows.Forms.PrintPreviewControl()
        Me.prnDoc1 = New System.Drawing.Printing.PrintDocument()
        Me.tlbPrint = New System.Windows.Forms.ToolStrip()
        Me.btnPrev = New System.Windows.Forms.ToolStripButton()
        Me.btnNext = New System.Windows.Forms.ToolStripButton()
        Me.btnZoom = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnZ50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZ100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnZ200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn1Page = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn2page = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn4page = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPageSetup = New System.Windows.Forms.ToolStripButton()
        Me.btnPDF = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.lblPage = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExit = New System.Windows.Forms.ToolStripButton()
        Me.prnDialog = New System.Windows.Forms.PageSetupDialog()
        Me.tlbPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'prev1
        '
        Me.prev1.AutoZoom = False
        Me.prev1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.prev1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prev1.Document = Me.prnDoc1
        Me.prev1.Location = New System.Drawing.Point(0, 25)
        Me.prev1.Name = "prev1"
        Me.prev1.Size = New System.Drawing.Size(869, 551)
        Me.prev1.TabIndex = 0
        Me.prev1.UseAntiAlias = True
        Me.prev1.Zoom = 0.5R
        '
        'prnDoc1
        '
        '
        'tlbPrint
        '
        Me.tlbPrint.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlbPrint.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrev, Me.btnNext, Me.btnZoom, Me.ToolStripSeparator1, Me.btnPageSetup, Me.btnPDF, Me.btnPrint, Me.lblPage, Me.ToolStripSeparator2, Me.btnExit})
        Me.tlbPrint.Location = New System.Drawing.Point(0, 0)
        Me.tlbPrint.Name = "tlbPrint"
        Me.tlbPrint.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tlbPrint.Size = New System.Drawing.Size(869, 25)
        Me.tlbPrint.TabIndex = 1
        '
        'btnPrev
        '
        Me.btnPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrev.Image = Global.My.Resources.Buttons.images.ArrowPrev
        Me.btnPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(23, 22)
        Me.btnPrev.Text = "Previous"
        '
        'btnNext
        '
        Me.btnNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNext.Image = Global.My.Resources.Buttons.images.ArrowNext
        Me.btnNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(23, 22)
        Me.btnNext.Text = "Next"
        '
        'btnZoom
        '
        Me.btnZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnZ50, Me.btnZ100, Me.btnZ200, Me.ToolStripMenuItem1, Me.ZoomOutToolStripMenuItem, Me.ZoomInToolStripMenuItem, Me.ToolStripMenuItem2, Me.btn1Page, Me.btn2page, Me.btn4page})
        Me.btnZoom.Image = Global.My.Resources.Buttons.images.ArrowDownZoomAll
        Me.btnZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(32, 22)
        Me.btnZoom.Text = "Zoom %"
        '
        'btnZ50
        '
        Me.btnZ50.Image = Global.My.Resources.Buttons.images.Zoom_Normal
        Me.btnZ50.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZ50.Name = "btnZ50"
        Me.btnZ50.Size = New System.Drawing.Size(184, 22)
        Me.btnZ50.Text = "50%"
        '
        'btnZ100
        '
        Me.btnZ100.Image = Global.My.Resources.Buttons.images.Zoom_Normal
        Me.btnZ100.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZ100.Name = "btnZ100"
        Me.btnZ100.Size = New System.Drawing.Size(184, 22)
        Me.btnZ100.Text = "100%"
        '
        'btnZ200
        '
        Me.btnZ200.Image = Global.My.Resources.Buttons.images.Zoom_Normal
        Me.btnZ200.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnZ200.Name = "btnZ200"
        Me.btnZ200.Size = New System.Drawing.Size(184, 22)
        Me.btnZ200.Text = "200%"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 6)
        '
        'ZoomOutToolStripMenuItem
        '
        Me.ZoomOutToolStripMenuItem.Image = Global.My.Resources.Buttons.images.ZoomOutToolStripMenuItem
        Me.ZoomOutToolStripMenuItem.Name = "ZoomOutToolStripMenuItem"
        Me.ZoomOutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.ZoomOutToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ZoomOutToolStripMenuItem.Text = "&Zoom Out 15%"
        '
        'ZoomInToolStripMenuItem
        '
        Me.ZoomInToolStripMenuItem.Image = Global.My.Resources.Buttons.images.ZoomInToolStripMenuItem
        Me.ZoomInToolStripMenuItem.Name = "ZoomInToolStripMenuItem"
        Me.ZoomInToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.ZoomInToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ZoomInToolStripMenuItem.Text = "Zoom &In  15%"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 6)
        '
        'btn1Page
        '
        Me.btn1Page.Name = "btn1Page"
        Me.btn1Page.Size = New System.Drawing.Size(184, 22)
        Me.btn1Page.Text = "1 page"
        '
        'btn2page
        '
        Me.btn2page.Name = "btn2page"
        Me.btn2page.Size = New System.Drawing.Size(184, 22)
        Me.btn2page.Text = "2 pages"
        '
        'btn4page
        '
        Me.btn4page.Name = "btn4page"
        Me.btn4page.Size = New System.Drawing.Size(184, 22)
        Me.btn4page.Text = "4 pages"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnPageSetup
        '
        Me.btnPageSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPageSetup.Image = Global.My.Resources.Buttons.images.SetUpPageHS
        Me.btnPageSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(23, 22)
        Me.btnPageSetup.Text = "Page setup"
        '
        'btnPDF
        '
        Me.btnPDF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPDF.Image = Global.My.Resources.Buttons.images.pdfBW
        Me.btnPDF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(23, 22)
        Me.btnPDF.Text = "PDF"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = Global.My.Resources.Buttons.images.printBW
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(23, 22)
        Me.btnPrint.Text = "Print"
        '
        'lblPage
        '
        Me.lblPage.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblPage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPage.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(45, 22)
        Me.lblPage.Text = "Page 1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExit
        '
        Me.btnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExit.Image = Global.My.Resources.Buttons.images.CloseBW
        Me.btnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(23, 22)
        Me.btnExit.Text = "Close"
        '
        'prnDialog
        '
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 576)
        Me.Controls.Add(Me.prev1)
        Me.Controls.Add(Me.tlbPrint)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreview"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tlbPrint.ResumeLayout(False)
        Me.tlbPrint.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents prev1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents prnDoc1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents tlbPrint As System.Windows.Forms.ToolStrip
    Friend WithEvents btnPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoom As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnZ50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnZ100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnZ200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblPage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPageSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn1Page As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn2page As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn4page As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prnDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents btnPDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
