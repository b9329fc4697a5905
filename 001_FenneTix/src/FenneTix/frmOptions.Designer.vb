Namespace FenneTix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabRanges = New System.Windows.Forms.TabPage
        Me.chkM8 = New System.Windows.Forms.CheckBox
        Me.chkAutoBPT = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkCSR = New System.Windows.Forms.CheckBox
        Me.chkCn = New System.Windows.Forms.CheckBox
        Me.chkDr = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabDef = New System.Windows.Forms.TabPage
        Me.cmbLateralSpreading = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lnkHelp2 = New System.Windows.Forms.Label
        Me.cmbRd = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbFC_Others = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbFC_Boulanger = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbFC_Cetin = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbFC_NCEER = New System.Windows.Forms.ComboBox
        Me.lnkHelp1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbMSF = New System.Windows.Forms.ComboBox
        Me.cmbDr = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.lnkSeismicInfo = New System.Windows.Forms.LinkLabel
        Me.tabUnits = New System.Windows.Forms.TabPage
        Me.cmbLanguage = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.rbImperial = New System.Windows.Forms.RadioButton
        Me.rbMetric = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbRd_Others = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbRd_Boulanger = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbRd_Cetin = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbRd_NCEER = New System.Windows.Forms.ComboBox
        Me.tabMain.SuspendLayout()
        Me.tabRanges.SuspendLayout()
        Me.tabDef.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabUnits.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'tabMain
        Me.tabMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabRanges)
        Me.tabMain.Controls.Add(Me.tabDef)
        Me.tabMain.Controls.Add(Me.tabUnits)
        Me.tabMain.Location = New System.Drawing.Point(6, 8)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(568, 301)
        Me.tabMain.TabIndex = 0
        'tabRanges
        Me.tabRanges.Controls.Add(Me.chkM8)
        Me.tabRanges.Controls.Add(Me.chkAutoBPT)
        Me.tabRanges.Controls.Add(Me.Label5)
        Me.tabRanges.Controls.Add(Me.Label4)
        Me.tabRanges.Controls.Add(Me.Label2)
        Me.tabRanges.Controls.Add(Me.chkCSR)
        Me.tabRanges.Controls.Add(Me.chkCn)
        Me.tabRanges.Controls.Add(Me.chkDr)
        Me.tabRanges.Controls.Add(Me.Label1)
        Me.tabRanges.Location = New System.Drawing.Point(4, 22)
        Me.tabRanges.Name = "tabRanges"
        Me.tabRanges.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRanges.Size = New System.Drawing.Size(560, 275)
        Me.tabRanges.TabIndex = 0
        Me.tabRanges.Text = "Ranges"
        Me.tabRanges.UseVisualStyleBackColor = True
        'chkM8
        Me.chkM8.AutoSize = True
        Me.chkM8.Location = New System.Drawing.Point(21, 166)
        Me.chkM8.Name = "chkM8"
        Me.chkM8.Size = New System.Drawing.Size(302, 30)
        Me.chkM8.TabIndex = 10
        Me.chkM8.Text = "Consider reduction in vertical stress due to horizontal ground acceleration"
        Me.chkM8.UseMnemonic = False
        Me.chkM8.UseVisualStyleBackColor = True
        'chkAutoBPT
        Me.chkAutoBPT.AutoSize = True
        Me.chkAutoBPT.Checked = True
        Me.chkAutoBPT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoBPT.Location = New System.Drawing.Point(21, 134)
        Me.chkAutoBPT.Name = "chkAutoBPT"
        Me.chkAutoBPT.Size = New System.Drawing.Size(267, 17)
        Me.chkAutoBPT.TabIndex = 4
        Me.chkAutoBPT.Text = "Automatic correction for equipment and rod length"
        Me.chkAutoBPT.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label5.Location = New System.Drawing.Point(134, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "(May apply to existing and future data)"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label4.Location = New System.Drawing.Point(134, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(215, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "(Applies only to newly entered field data)"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label2.Location = New System.Drawing.Point(134, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "(Applies to future data)"
        'chkCSR
        Me.chkCSR.AutoSize = True
        Me.chkCSR.Checked = True
        Me.chkCSR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCSR.Location = New System.Drawing.Point(21, 101)
        Me.chkCSR.Name = "chkCSR"
        Me.chkCSR.Size = New System.Drawing.Size(100, 17)
        Me.chkCSR.TabIndex = 3
        Me.chkCSR.Text = "Process CSR"
        Me.chkCSR.UseVisualStyleBackColor = True
        'chkCn
        Me.chkCn.AutoSize = True
        Me.chkCn.Checked = True
        Me.chkCn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCn.Location = New System.Drawing.Point(21, 68)
        Me.chkCn.Name = "chkCn"
        Me.chkCn.Size = New System.Drawing.Size(93, 17)
        Me.chkCn.TabIndex = 2
        Me.chkCn.Text = "Process (N1)60"
        Me.chkCn.UseVisualStyleBackColor = True
        'chkDr
        Me.chkDr.AutoSize = True
        Me.chkDr.Checked = True
        Me.chkDr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDr.Enabled = False
        Me.chkDr.Location = New System.Drawing.Point(21, 35)
        Me.chkDr.Name = "chkDr"
        Me.chkDr.Size = New System.Drawing.Size(85, 17)
        Me.chkDr.TabIndex = 1
        Me.chkDr.Text = "Process Dr"
        Me.chkDr.UseVisualStyleBackColor = True
        'Label1
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Show (NC) deterministically evaluated parameters for column:"
        'tabDef
        Me.tabDef.Controls.Add(Me.cmbLateralSpreading)
        Me.tabDef.Controls.Add(Me.Label18)
        Me.tabDef.Controls.Add(Me.Label10)
        Me.tabDef.Controls.Add(Me.lnkHelp2)
        Me.tabDef.Controls.Add(Me.cmbRd)
        Me.tabDef.Controls.Add(Me.GroupBox1)
        Me.tabDef.Controls.Add(Me.lnkHelp1)
        Me.tabDef.Controls.Add(Me.Label7)
        Me.tabDef.Controls.Add(Me.Label3)
        Me.tabDef.Controls.Add(Me.cmbMSF)
        Me.tabDef.Controls.Add(Me.cmbDr)
        Me.tabDef.Controls.Add(Me.Label23)
        Me.tabDef.Controls.Add(Me.lnkSeismicInfo)
        Me.tabDef.Location = New System.Drawing.Point(4, 22)
        Me.tabDef.Name = "tabDef"
        Me.tabDef.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDef.Size = New System.Drawing.Size(560, 275)
        Me.tabDef.TabIndex = 1
        Me.tabDef.Text = "Defaults"
        Me.tabDef.UseVisualStyleBackColor = True
        'cmbLateralSpreading
        Me.cmbLateralSpreading.BackColor = System.Drawing.Color.White
        Me.cmbLateralSpreading.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLateralSpreading.DropDownWidth = 250
        Me.cmbLateralSpreading.FormattingEnabled = True
        Me.cmbLateralSpreading.Items.AddRange(New Object() {"1 - Yes", "2 - No"})
        Me.cmbLateralSpreading.Location = New System.Drawing.Point(342, 110)
        Me.cmbLateralSpreading.Name = "cmbLateralSpreading"
        Me.cmbLateralSpreading.Size = New System.Drawing.Size(184, 21)
        Me.cmbLateralSpreading.TabIndex = 103
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(339, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 13)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "Lateral spreading expected"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label10
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(339, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 13)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Rod length correction factor"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lnkHelp2
        Me.lnkHelp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHelp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelp2.ForeColor = System.Drawing.Color.DimGray
        Me.lnkHelp2.Image = Global.My.Resources.Resources.info
        Me.lnkHelp2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkHelp2.Location = New System.Drawing.Point(535, 47)
        Me.lnkHelp2.Name = "lnkHelp2"
        Me.lnkHelp2.Size = New System.Drawing.Size(19, 16)
        Me.lnkHelp2.TabIndex = 98
        Me.lnkHelp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbRd
        Me.cmbRd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRd.BackColor = System.Drawing.Color.White
        Me.cmbRd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRd.DropDownWidth = 250
        Me.cmbRd.FormattingEnabled = True
        Me.cmbRd.Items.AddRange(New Object() {"1 - Robertson & Wride (1998)", "2 - Idriss & Boulanger (IB, 2015)", "3 - Youd et al. (2001)", "4 - Liao & Whitman (1986)"})
        Me.cmbRd.Location = New System.Drawing.Point(342, 46)
        Me.cmbRd.Name = "cmbRd"
        Me.cmbRd.Size = New System.Drawing.Size(184, 21)
        Me.cmbRd.TabIndex = 101
        'GroupBox1
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmbFC_Others)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbFC_Boulanger)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmbFC_Cetin)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cmbFC_NCEER)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(541, 121)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fines Content Correction"
        'Label14
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(330, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "(2) CSR Method"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbFC_Others
        Me.cmbFC_Others.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFC_Others.BackColor = System.Drawing.Color.White
        Me.cmbFC_Others.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFC_Others.DropDownWidth = 250
        Me.cmbFC_Others.FormattingEnabled = True
        Me.cmbFC_Others.Items.AddRange(New Object() {"1 - CSRM only", "2 - Cetin et al. (2004)", "3 - Boulanger & Idriss (2015)", "4 - NCEER (1998)", "5 - Other"})
        Me.cmbFC_Others.Location = New System.Drawing.Point(333, 85)
        Me.cmbFC_Others.Name = "cmbFC_Others"
        Me.cmbFC_Others.Size = New System.Drawing.Size(184, 21)
        Me.cmbFC_Others.TabIndex = 7
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(10, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(174, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "(1b) Normally Consolidated Sands"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.UseMnemonic = False
        'cmbFC_Boulanger
        Me.cmbFC_Boulanger.BackColor = System.Drawing.Color.White
        Me.cmbFC_Boulanger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFC_Boulanger.DropDownWidth = 250
        Me.cmbFC_Boulanger.Enabled = False
        Me.cmbFC_Boulanger.FormattingEnabled = True
        Me.cmbFC_Boulanger.Items.AddRange(New Object() {"4 - NCEER (1998)"})
        Me.cmbFC_Boulanger.Location = New System.Drawing.Point(13, 85)
        Me.cmbFC_Boulanger.Name = "cmbFC_Boulanger"
        Me.cmbFC_Boulanger.Size = New System.Drawing.Size(184, 21)
        Me.cmbFC_Boulanger.TabIndex = 6
        'Label12
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(330, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "(1a) Cetin et al. (2004)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbFC_Cetin
        Me.cmbFC_Cetin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFC_Cetin.BackColor = System.Drawing.Color.White
        Me.cmbFC_Cetin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFC_Cetin.DropDownWidth = 250
        Me.cmbFC_Cetin.Enabled = False
        Me.cmbFC_Cetin.FormattingEnabled = True
        Me.cmbFC_Cetin.Items.AddRange(New Object() {"5 - Other"})
        Me.cmbFC_Cetin.Location = New System.Drawing.Point(333, 35)
        Me.cmbFC_Cetin.Name = "cmbFC_Cetin"
        Me.cmbFC_Cetin.Size = New System.Drawing.Size(184, 21)
        Me.cmbFC_Cetin.TabIndex = 3
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(10, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(268, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "(1) Dr determination/Granulometric Correction - NCEER"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbFC_NCEER
        Me.cmbFC_NCEER.BackColor = System.Drawing.Color.White
        Me.cmbFC_NCEER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFC_NCEER.DropDownWidth = 250
        Me.cmbFC_NCEER.FormattingEnabled = True
        Me.cmbFC_NCEER.Items.AddRange(New Object() {"2 - Cetin et al. (2004)", "3 - Boulanger & Idriss (2015)", "4 - NCEER (1998)", "5 - Other"})
        Me.cmbFC_NCEER.Location = New System.Drawing.Point(13, 35)
        Me.cmbFC_NCEER.Name = "cmbFC_NCEER"
        Me.cmbFC_NCEER.Size = New System.Drawing.Size(184, 21)
        Me.cmbFC_NCEER.TabIndex = 2
        'lnkHelp1
        Me.lnkHelp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelp1.ForeColor = System.Drawing.Color.DimGray
        Me.lnkHelp1.Image = Global.My.Resources.Resources.info
        Me.lnkHelp1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkHelp1.Location = New System.Drawing.Point(212, 49)
        Me.lnkHelp1.Name = "lnkHelp1"
        Me.lnkHelp1.Size = New System.Drawing.Size(18, 16)
        Me.lnkHelp1.TabIndex = 4
        Me.lnkHelp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(553, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Defaults for Lab and In-Situ Testing"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(20, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "In-Situ Seismic Test Method (SH)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbMSF
        Me.cmbMSF.BackColor = System.Drawing.Color.White
        Me.cmbMSF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMSF.DropDownWidth = 310
        Me.cmbMSF.FormattingEnabled = True
        Me.cmbMSF.Items.AddRange(New Object() {"(2) Idriss & Boulanger (IB, 2015)", "1 - Golesorkhi (1989)", "2 - Seed & Idriss (1982)", "3 - Iwasaki et al. (1978)", "4 - Tokimatsu & Yoshimi (1983)", "5 - Iwasaki et al. (1981)", "6 - NCEER/NRC", "7 - Arango (1996)", "8 - Carter (2002)", "4 - NCEER (1998)"})
        Me.cmbMSF.Location = New System.Drawing.Point(23, 46)
        Me.cmbMSF.Name = "cmbMSF"
        Me.cmbMSF.Size = New System.Drawing.Size(184, 21)
        Me.cmbMSF.TabIndex = 3
        'cmbDr
        Me.cmbDr.BackColor = System.Drawing.Color.White
        Me.cmbDr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDr.DropDownWidth = 250
        Me.cmbDr.FormattingEnabled = True
        Me.cmbDr.Items.AddRange(New Object() {"1 - Yes", "2 - No", "3 - Onsite", "4 - Other", "5 - Unknown"})
        Me.cmbDr.Location = New System.Drawing.Point(22, 110)
        Me.cmbDr.Name = "cmbDr"
        Me.cmbDr.Size = New System.Drawing.Size(184, 21)
        Me.cmbDr.TabIndex = 7
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(19, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(202, 26)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Was Dr Stress Corrected in Boulanger Equation?"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lnkSeismicInfo
        Me.lnkSeismicInfo.AutoSize = True
        Me.lnkSeismicInfo.Location = New System.Drawing.Point(339, 129)
        Me.lnkSeismicInfo.Name = "lnkSeismicInfo"
        Me.lnkSeismicInfo.Size = New System.Drawing.Size(94, 13)
        Me.lnkSeismicInfo.TabIndex = 104
        Me.lnkSeismicInfo.TabStop = True
        Me.lnkSeismicInfo.Text = "In-Situ Shear Wave"
        'tabUnits
        Me.tabUnits.Controls.Add(Me.cmbLanguage)
        Me.tabUnits.Controls.Add(Me.Label9)
        Me.tabUnits.Controls.Add(Me.rbImperial)
        Me.tabUnits.Controls.Add(Me.rbMetric)
        Me.tabUnits.Controls.Add(Me.Label8)
        Me.tabUnits.Location = New System.Drawing.Point(4, 22)
        Me.tabUnits.Name = "tabUnits"
        Me.tabUnits.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnits.Size = New System.Drawing.Size(560, 275)
        Me.tabUnits.TabIndex = 2
        Me.tabUnits.Text = "Units"
        Me.tabUnits.UseVisualStyleBackColor = True
        'cmbLanguage
        Me.cmbLanguage.BackColor = System.Drawing.Color.White
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.Enabled = False
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Items.AddRange(New Object() {"English", "Español", "日本の", "Portuguese", "French", "German"})
        Me.cmbLanguage.Location = New System.Drawing.Point(94, 81)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(126, 21)
        Me.cmbLanguage.TabIndex = 4
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Reports Language"
        'rbImperial
        Me.rbImperial.AutoSize = True
        Me.rbImperial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbImperial.Location = New System.Drawing.Point(209, 36)
        Me.rbImperial.Name = "rbImperial"
        Me.rbImperial.Size = New System.Drawing.Size(147, 17)
        Me.rbImperial.TabIndex = 2
        Me.rbImperial.Text = "Imperial Units (USCS)"
        Me.rbImperial.UseVisualStyleBackColor = True
        'rbMetric
        Me.rbMetric.AutoSize = True
        Me.rbMetric.Checked = True
        Me.rbMetric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rbMetric.Location = New System.Drawing.Point(19, 36)
        Me.rbMetric.Name = "rbMetric"
        Me.rbMetric.Size = New System.Drawing.Size(97, 17)
        Me.rbMetric.TabIndex = 1
        Me.rbMetric.TabStop = True
        Me.rbMetric.Text = "Metric Units"
        Me.rbMetric.UseVisualStyleBackColor = True
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(520, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Unit System Defaults for Reports"
        'btnSave
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = Global.My.Resources.Resources.bypass_on
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(406, 316)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 30)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        'btnCancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = Global.My.Resources.Resources.cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(492, 316)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbRd_Others)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbRd_Boulanger)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbRd_Cetin)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbRd_NCEER)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 299)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(548, 121)
        Me.GroupBox2.TabIndex = 99
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Overburden Stress Correction"
        Me.GroupBox2.Visible = False
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(315, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "(2) CSR Method"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbRd_Others
        Me.cmbRd_Others.BackColor = System.Drawing.Color.White
        Me.cmbRd_Others.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRd_Others.DropDownWidth = 250
        Me.cmbRd_Others.FormattingEnabled = True
        Me.cmbRd_Others.Items.AddRange(New Object() {"1 - Robertson & Wride (1998)", "2 - Idriss & Boulanger (IB, 2015)", "4 - NCEER (1998)", "4 - Liao & Whitman (1986)", "5 - Other"})
        Me.cmbRd_Others.Location = New System.Drawing.Point(318, 85)
        Me.cmbRd_Others.Name = "cmbRd_Others"
        Me.cmbRd_Others.Size = New System.Drawing.Size(184, 21)
        Me.cmbRd_Others.TabIndex = 7
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(10, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(177, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "(1b) Normally Consolidated Sands"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.UseMnemonic = False
        'cmbRd_Boulanger
        Me.cmbRd_Boulanger.BackColor = System.Drawing.Color.White
        Me.cmbRd_Boulanger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRd_Boulanger.DropDownWidth = 250
        Me.cmbRd_Boulanger.Enabled = False
        Me.cmbRd_Boulanger.FormattingEnabled = True
        Me.cmbRd_Boulanger.Items.AddRange(New Object() {"3 - Youd et al. (2001)"})
        Me.cmbRd_Boulanger.Location = New System.Drawing.Point(13, 85)
        Me.cmbRd_Boulanger.Name = "cmbRd_Boulanger"
        Me.cmbRd_Boulanger.Size = New System.Drawing.Size(184, 21)
        Me.cmbRd_Boulanger.TabIndex = 6
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(315, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "(1a) Cetin et al. (2004)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbRd_Cetin
        Me.cmbRd_Cetin.BackColor = System.Drawing.Color.White
        Me.cmbRd_Cetin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRd_Cetin.DropDownWidth = 250
        Me.cmbRd_Cetin.Enabled = False
        Me.cmbRd_Cetin.FormattingEnabled = True
        Me.cmbRd_Cetin.Items.AddRange(New Object() {"5 - Other"})
        Me.cmbRd_Cetin.Location = New System.Drawing.Point(318, 35)
        Me.cmbRd_Cetin.Name = "cmbRd_Cetin"
        Me.cmbRd_Cetin.Size = New System.Drawing.Size(184, 21)
        Me.cmbRd_Cetin.TabIndex = 3
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(10, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(268, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "(1) Dr determination/Granulometric Correction - NCEER"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbRd_NCEER
        Me.cmbRd_NCEER.BackColor = System.Drawing.Color.White
        Me.cmbRd_NCEER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRd_NCEER.DropDownWidth = 250
        Me.cmbRd_NCEER.FormattingEnabled = True
        Me.cmbRd_NCEER.Items.AddRange(New Object() {"1 - Robertson & Wride (1998)", "2 - Idriss & Boulanger (IB, 2015)", "3 - Youd et al. (2001)", "4 - Liao & Whitman (1986)", "5 - Other"})
        Me.cmbRd_NCEER.Location = New System.Drawing.Point(13, 35)
        Me.cmbRd_NCEER.Name = "cmbRd_NCEER"
        Me.cmbRd_NCEER.Size = New System.Drawing.Size(184, 21)
        Me.cmbRd_NCEER.TabIndex = 2
        'frmOptions
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(579, 353)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Location = New System.Drawing.Point(10, 10)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Additional Program Options"
        Me.tabMain.ResumeLayout(False)
        Me.tabRanges.ResumeLayout(False)
        Me.tabRanges.PerformLayout()
        Me.tabDef.ResumeLayout(False)
        Me.tabDef.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabUnits.ResumeLayout(False)
        Me.tabUnits.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabUnits As System.Windows.Forms.TabPage

End Class
End Namespace
