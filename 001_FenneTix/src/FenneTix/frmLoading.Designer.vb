Namespace FenneTix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoading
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoading))
        Me.chLoading = New C1.Win.C1Chart.C1Chart
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtB = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPlot = New System.Windows.Forms.Button
        Me.txtP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtL = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkData = New System.Windows.Forms.CheckBox
        Me.lnkHelp5 = New System.Windows.Forms.Label
        CType(Me.chLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chLoading
        '
        Me.chLoading.BackColor = System.Drawing.Color.Transparent
        Me.chLoading.Interaction.Enabled = True
        Me.chLoading.Interaction.RotateData = "308"
        Me.chLoading.Interaction.ScaleData = "344"
        Me.chLoading.Interaction.TranslationData = "388"
        Me.chLoading.Interaction.ZoomData = "426"
        Me.chLoading.Location = New System.Drawing.Point(221, 40)
        Me.chLoading.Name = "chLoading"
        Me.chLoading.PropBag = resources.GetString("chLoading.PropBag")
        Me.chLoading.Size = New System.Drawing.Size(229, 416)
        Me.chLoading.TabIndex = 1
        Me.chLoading.Tag = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 14)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Shielding Thickness (in)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtB
        '
        Me.txtB.Enabled = False
        Me.txtB.Location = New System.Drawing.Point(135, 28)
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(54, 20)
        Me.txtB.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPlot)
        Me.GroupBox1.Controls.Add(Me.txtP)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtL)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtB)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 201)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'btnPlot
        '
        Me.btnPlot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlot.Enabled = False
        Me.btnPlot.Image = Global.My.Resources.Resources.New32
        Me.btnPlot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlot.Location = New System.Drawing.Point(47, 155)
        Me.btnPlot.Name = "btnPlot"
        Me.btnPlot.Size = New System.Drawing.Size(115, 30)
        Me.btnPlot.TabIndex = 3
        Me.btnPlot.Text = "Plot"
        Me.btnPlot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPlot.UseVisualStyleBackColor = True
        '
        'txtP
        '
        Me.txtP.Enabled = False
        Me.txtP.Location = New System.Drawing.Point(135, 112)
        Me.txtP.Name = "txtP"
        Me.txtP.Size = New System.Drawing.Size(54, 20)
        Me.txtP.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 14)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Dis-Am Half-Life (hr)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtL
        '
        Me.txtL.Enabled = False
        Me.txtL.Location = New System.Drawing.Point(135, 58)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(54, 20)
        Me.txtL.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 14)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Irradiation Time (dpa)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = Global.My.Resources.Resources.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(117, 414)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(71, 30)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = Global.My.Resources.Resources.ADO_OK_Small
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(14, 414)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(71, 30)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label4.Location = New System.Drawing.Point(5, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(440, 32)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Acceperated Loading Helper - Estimates dose, dis-Am loading, and irradiation time" & _
            "."
        '
        'chkData
        '
        Me.chkData.AutoSize = True
        Me.chkData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkData.Location = New System.Drawing.Point(20, 41)
        Me.chkData.Name = "chkData"
        Me.chkData.Size = New System.Drawing.Size(146, 17)
        Me.chkData.TabIndex = 21
        Me.chkData.Text = "Enter Solution Data"
        Me.chkData.UseVisualStyleBackColor = True
        '
        'lnkHelp5
        '
        Me.lnkHelp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelp5.ForeColor = System.Drawing.Color.DimGray
        Me.lnkHelp5.Image = Global.My.Resources.Resources.help
        Me.lnkHelp5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkHelp5.Location = New System.Drawing.Point(168, 17)
        Me.lnkHelp5.Name = "lnkHelp5"
        Me.lnkHelp5.Size = New System.Drawing.Size(16, 16)
        Me.lnkHelp5.TabIndex = 98
        Me.lnkHelp5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmLoading
        '
        Me.AcceptButton = Me.btnPlot
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(450, 456)
        Me.Controls.Add(Me.lnkHelp5)
        Me.Controls.Add(Me.chkData)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chLoading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Location = New System.Drawing.Point(50, 50)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoading"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Accelerated Loading"
        CType(Me.chLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lnkHelp5 As System.Windows.Forms.Label
End Class
End Namespace
