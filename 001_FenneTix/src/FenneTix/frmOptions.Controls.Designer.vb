Namespace FenneTix
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

#If False Then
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
#End If

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#If False Then ' frmOptions.Designer.vb builds the window
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Me.tabMain = New System.Windows.Forms.TabControl()
Me.tabRanges = New System.Windows.Forms.TabPage()
Me.Label1 = New System.Windows.Forms.Label()
Me.chkDr = New System.Windows.Forms.CheckBox()
Me.chkCn = New System.Windows.Forms.CheckBox()
Me.chkCSR = New System.Windows.Forms.CheckBox()
Me.btnCancel = New System.Windows.Forms.Button()
Me.btnSave = New System.Windows.Forms.Button()
Me.Label2 = New System.Windows.Forms.Label()
Me.Label5 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.chkAutoBPT = New System.Windows.Forms.CheckBox()
Me.cmbDr = New System.Windows.Forms.ComboBox()
Me.Label23 = New System.Windows.Forms.Label()
Me.tabDef = New System.Windows.Forms.TabPage()
Me.Label3 = New System.Windows.Forms.Label()
Me.cmbMSF = New System.Windows.Forms.ComboBox()
Me.Label7 = New System.Windows.Forms.Label()
Me.rbImperial = New System.Windows.Forms.RadioButton()
Me.rbMetric = New System.Windows.Forms.RadioButton()
Me.Label8 = New System.Windows.Forms.Label()
Me.cmbLanguage = New System.Windows.Forms.ComboBox()
Me.Label9 = New System.Windows.Forms.Label()
Me.chkM8 = New System.Windows.Forms.CheckBox()
Me.lnkHelp1 = New System.Windows.Forms.Label()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.Label12 = New System.Windows.Forms.Label()
Me.cmbFC_Cetin = New System.Windows.Forms.ComboBox()
Me.Label11 = New System.Windows.Forms.Label()
Me.cmbFC_NCEER = New System.Windows.Forms.ComboBox()
Me.Label13 = New System.Windows.Forms.Label()
Me.cmbFC_Boulanger = New System.Windows.Forms.ComboBox()
Me.Label14 = New System.Windows.Forms.Label()
Me.cmbFC_Others = New System.Windows.Forms.ComboBox()
Me.lnkHelp2 = New System.Windows.Forms.Label()
Me.GroupBox2 = New System.Windows.Forms.GroupBox()
Me.Label6 = New System.Windows.Forms.Label()
Me.cmbRd_Others = New System.Windows.Forms.ComboBox()
Me.Label15 = New System.Windows.Forms.Label()
Me.cmbRd_Boulanger = New System.Windows.Forms.ComboBox()
Me.Label16 = New System.Windows.Forms.Label()
Me.cmbRd_Cetin = New System.Windows.Forms.ComboBox()
Me.Label17 = New System.Windows.Forms.Label()
Me.cmbRd_NCEER = New System.Windows.Forms.ComboBox()
Me.Label10 = New System.Windows.Forms.Label()
Me.cmbRd = New System.Windows.Forms.ComboBox()
Me.cmbLateralSpreading = New System.Windows.Forms.ComboBox()
Me.Label18 = New System.Windows.Forms.Label()
Me.lnkSeismicInfo = New System.Windows.Forms.LinkLabel()
Me.cmbPaperSize = New System.Windows.Forms.ComboBox()
Me.Label19 = New System.Windows.Forms.Label()
Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
Me.GroupBox3 = New System.Windows.Forms.GroupBox()
Me.Label20 = New System.Windows.Forms.Label()
Me.tabMain.SuspendLayout()
Me.tabRanges.SuspendLayout()
Me.tabDef.SuspendLayout()
Me.GroupBox1.SuspendLayout()
Me.GroupBox2.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.SuspendLayout()
'
'tabMain
'
Me.tabMain.Controls.Add(Me.tabRanges)
Me.tabMain.Controls.Add(Me.tabDef)
Me.tabMain.Location = New System.Drawing.Point(5, 2)
Me.tabMain.Name = "tabMain"
Me.tabMain.SelectedIndex = 0
Me.tabMain.Size = New System.Drawing.Size(579, 549)
Me.tabMain.TabIndex = 0
'
'tabRanges
'
Me.tabRanges.Controls.Add(Me.Label1)
Me.tabRanges.Controls.Add(Me.chkDr)
Me.tabRanges.Controls.Add(Me.chkCn)
Me.tabRanges.Controls.Add(Me.chkCSR)
Me.tabRanges.Controls.Add(Me.btnCancel)
Me.tabRanges.Controls.Add(Me.btnSave)
Me.tabRanges.Controls.Add(Me.Label2)
Me.tabRanges.Controls.Add(Me.Label5)
Me.tabRanges.Controls.Add(Me.Label4)
Me.tabRanges.Controls.Add(Me.chkAutoBPT)
Me.tabRanges.Controls.Add(Me.cmbDr)
Me.tabRanges.Controls.Add(Me.Label23)
Me.tabRanges.Location = New System.Drawing.Point(4, 22)
Me.tabRanges.Name = "tabRanges"
Me.tabRanges.Padding = New System.Windows.Forms.Padding(3)
Me.tabRanges.Size = New System.Drawing.Size(571, 523)
Me.tabRanges.TabIndex = 0
Me.tabRanges.Text = "Default Output Settings"
Me.tabRanges.UseVisualStyleBackColor = True
'
'Label1
'
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.Location = New System.Drawing.Point(11, 253)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(277, 37)
Me.Label1.TabIndex = 2
Me.Label1.Text = "Enable/Disable the availability of various soil properties in the Output Setup di" &
"alog."
'
'chkDr
'
Me.chkDr.Location = New System.Drawing.Point(34, 304)
Me.chkDr.Name = "chkDr"
Me.chkDr.Size = New System.Drawing.Size(251, 24)
Me.chkDr.TabIndex = 4
Me.chkDr.Text = "Relative Density"
Me.chkDr.UseVisualStyleBackColor = True
'
'chkCn
'
Me.chkCn.Location = New System.Drawing.Point(34, 334)
Me.chkCn.Name = "chkCn"
Me.chkCn.Size = New System.Drawing.Size(251, 24)
Me.chkCn.TabIndex = 5
Me.chkCn.Text = "Overburden Correction Factor"
Me.chkCn.UseVisualStyleBackColor = True
'
'chkCSR
'
Me.chkCSR.Location = New System.Drawing.Point(34, 364)
Me.chkCSR.Name = "chkCSR"
Me.chkCSR.Size = New System.Drawing.Size(251, 24)
Me.chkCSR.TabIndex = 6
Me.chkCSR.Text = "Cyclic Stress/Strain Ratios"
Me.chkCSR.UseVisualStyleBackColor = True
'
'btnCancel
'
Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnCancel.Image = Global.My.Resources.Resources.close_x
Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnCancel.Location = New System.Drawing.Point(62, 460)
Me.btnCancel.Name = "btnCancel"
Me.btnCancel.Size = New System.Drawing.Size(100, 34)
Me.btnCancel.TabIndex = 13
Me.btnCancel.Text = "   Cancel"
Me.btnCancel.UseVisualStyleBackColor = True
'
'btnSave
'
Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnSave.Image = Global.My.Resources.Resources.Save_icon
Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnSave.Location = New System.Drawing.Point(177, 460)
Me.btnSave.Name = "btnSave"
Me.btnSave.Size = New System.Drawing.Size(134, 34)
Me.btnSave.TabIndex = 14
Me.btnSave.Text = "   Save settings"
Me.btnSave.UseVisualStyleBackColor = True
'
'Label2
'
Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.Location = New System.Drawing.Point(11, 126)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(277, 37)
Me.Label2.TabIndex = 28
Me.Label2.Text = "This sets the depth increment to compute output soil properties."
'
'Label5
'
Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.Location = New System.Drawing.Point(11, 184)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(277, 37)
Me.Label5.TabIndex = 30
Me.Label5.Text = "Outputs selected report card parameters by default in the Output Setup dialog."
'
'Label4
'
Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.Location = New System.Drawing.Point(14, 89)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(277, 37)
Me.Label4.TabIndex = 36
Me.Label4.Text = "Turn this on to automatically transform the test results (SPT, CPT or DMT) to the" &
" corresponding software format. "
'
'chkAutoBPT
'
Me.chkAutoBPT.Location = New System.Drawing.Point(34, 54)
Me.chkAutoBPT.Name = "chkAutoBPT"
Me.chkAutoBPT.Size = New System.Drawing.Size(251, 24)
Me.chkAutoBPT.TabIndex = 0
Me.chkAutoBPT.Text = "Automatically transform soil tests"
Me.chkAutoBPT.UseVisualStyleBackColor = True
'
'cmbDr
'
Me.cmbDr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbDr.DropDownWidth = 106
Me.cmbDr.Items.AddRange(New Object() {"100%", "90% ", "80%", "70%", "60%", "50%", "40%"})
Me.cmbDr.Location = New System.Drawing.Point(34, 151)
Me.cmbDr.Name = "cmbDr"
Me.cmbDr.Size = New System.Drawing.Size(100, 21)
Me.cmbDr.TabIndex = 1
'
'Label23
'
Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label23.Location = New System.Drawing.Point(11, 221)
Me.Label23.Name = "Label23"
Me.Label23.Size = New System.Drawing.Size(279, 75)
Me.Label23.TabIndex = 25
Me.Label23.Text = "Enable/Disable the availability of various soil properties in the Output Setup di" &
"alog."
'
'tabDef
'
Me.tabDef.BackColor = System.Drawing.Color.Transparent
Me.tabDef.Controls.Add(Me.Label3)
Me.tabDef.Controls.Add(Me.cmbMSF)
Me.tabDef.Controls.Add(Me.Label7)
Me.tabDef.Controls.Add(Me.rbImperial)
Me.tabDef.Controls.Add(Me.rbMetric)
Me.tabDef.Controls.Add(Me.Label8)
Me.tabDef.Controls.Add(Me.cmbLanguage)
Me.tabDef.Controls.Add(Me.Label9)
Me.tabDef.Controls.Add(Me.chkM8)
Me.tabDef.Controls.Add(Me.lnkHelp1)
Me.tabDef.Controls.Add(Me.GroupBox1)
Me.tabDef.Controls.Add(Me.lnkHelp2)
Me.tabDef.Controls.Add(Me.GroupBox2)
Me.tabDef.Location = New System.Drawing.Point(4, 22)
Me.tabDef.Name = "tabDef"
Me.tabDef.Padding = New System.Windows.Forms.Padding(3)
Me.tabDef.Size = New System.Drawing.Size(571, 523)
Me.tabDef.TabIndex = 2
Me.tabDef.Text = "Default Settings"
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.Location = New System.Drawing.Point(15, 232)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(103, 13)
Me.Label3.TabIndex = 27
Me.Label3.Text = "Moisture susceptible"
'
'cmbMSF
'
Me.cmbMSF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbMSF.Items.AddRange(New Object() {"Low", "Medium", "High"})
Me.cmbMSF.Location = New System.Drawing.Point(146, 232)
Me.cmbMSF.Name = "cmbMSF"
Me.cmbMSF.Size = New System.Drawing.Size(85, 21)
Me.cmbMSF.TabIndex = 28
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.Location = New System.Drawing.Point(14, 266)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(74, 13)
Me.Label7.TabIndex = 25
Me.Label7.Text = "Unit System:"
'
'rbImperial
'
Me.rbImperial.AutoSize = True
Me.rbImperial.Location = New System.Drawing.Point(175, 265)
Me.rbImperial.Name = "rbImperial"
Me.rbImperial.Size = New System.Drawing.Size(58, 17)
Me.rbImperial.TabIndex = 24
Me.rbImperial.TabStop = True
Me.rbImperial.Text = "Imperial"
Me.rbImperial.UseVisualStyleBackColor = True
'
'rbMetric
'
Me.rbMetric.AutoSize = True
Me.rbMetric.Location = New System.Drawing.Point(104, 265)
Me.rbMetric.Name = "rbMetric"
Me.rbMetric.Size = New System.Drawing.Size(57, 17)
Me.rbMetric.TabIndex = 23
Me.rbMetric.TabStop = True
Me.rbMetric.Text = "Metric "
Me.rbMetric.UseVisualStyleBackColor = True
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.Location = New System.Drawing.Point(14, 298)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(55, 13)
Me.Label8.TabIndex = 29
Me.Label8.Text = "Language"
'
'cmbLanguage
'
Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbLanguage.Items.AddRange(New Object() {"English", "Français"})
Me.cmbLanguage.Location = New System.Drawing.Point(105, 295)
Me.cmbLanguage.Name = "cmbLanguage"
Me.cmbLanguage.Size = New System.Drawing.Size(126, 21)
Me.cmbLanguage.TabIndex = 30
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.Location = New System.Drawing.Point(18, 381)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(348, 13)
Me.Label9.TabIndex = 35
Me.Label9.Text = "Note: Your M8 output settings will be set to the same values used in this form."
'
'chkM8
'
Me.chkM8.AutoSize = True
Me.chkM8.Location = New System.Drawing.Point(13, 357)
Me.chkM8.Name = "chkM8"
Me.chkM8.Size = New System.Drawing.Size(178, 17)
Me.chkM8.TabIndex = 34
Me.chkM8.Text = "Use the default settings for M8 also"
Me.chkM8.UseVisualStyleBackColor = True
'
'lnkHelp1
'
Me.lnkHelp1.AutoSize = True
Me.lnkHelp1.Location = New System.Drawing.Point(415, 8)
Me.lnkHelp1.Name = "lnkHelp1"
Me.lnkHelp1.Size = New System.Drawing.Size(125, 13)
Me.lnkHelp1.TabIndex = 32
Me.lnkHelp1.Text = "Seismic settings help file"
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.Label12)
Me.GroupBox1.Controls.Add(Me.cmbFC_Cetin)
Me.GroupBox1.Controls.Add(Me.Label11)
Me.GroupBox1.Controls.Add(Me.cmbFC_NCEER)
Me.GroupBox1.Controls.Add(Me.Label13)
Me.GroupBox1.Controls.Add(Me.cmbFC_Boulanger)
Me.GroupBox1.Controls.Add(Me.Label14)
Me.GroupBox1.Controls.Add(Me.cmbFC_Others)
Me.GroupBox1.Location = New System.Drawing.Point(6, 16)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(321, 204)
Me.GroupBox1.TabIndex = 15
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "FC"
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.Location = New System.Drawing.Point(78, 118)
Me.Label12.Name = "Label12"
Me.Label12.Size = New System.Drawing.Size(28, 13)
Me.Label12.TabIndex = 17
Me.Label12.Text = "Cetin"
'
'cmbFC_Cetin
'
Me.cmbFC_Cetin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFC_Cetin.Items.AddRange(New Object() {"Exclude FC correction", "35"})
Me.cmbFC_Cetin.Location = New System.Drawing.Point(177, 115)
Me.cmbFC_Cetin.Name = "cmbFC_Cetin"
Me.cmbFC_Cetin.Size = New System.Drawing.Size(118, 21)
Me.cmbFC_Cetin.TabIndex = 16
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.Location = New System.Drawing.Point(78, 91)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(41, 13)
Me.Label11.TabIndex = 15
Me.Label11.Text = "NCEER"
'
'cmbFC_NCEER
'
Me.cmbFC_NCEER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFC_NCEER.Items.AddRange(New Object() {"Exclude FC correction", "5"})
Me.cmbFC_NCEER.Location = New System.Drawing.Point(177, 88)
Me.cmbFC_NCEER.Name = "cmbFC_NCEER"
Me.cmbFC_NCEER.Size = New System.Drawing.Size(118, 21)
Me.cmbFC_NCEER.TabIndex = 14
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.Location = New System.Drawing.Point(78, 64)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(54, 13)
Me.Label13.TabIndex = 13
Me.Label13.Text = "Boulanger"
'
'cmbFC_Boulanger
'
Me.cmbFC_Boulanger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFC_Boulanger.Items.AddRange(New Object() {"Exclude FC correction", "20 "})
Me.cmbFC_Boulanger.Location = New System.Drawing.Point(177, 61)
Me.cmbFC_Boulanger.Name = "cmbFC_Boulanger"
Me.cmbFC_Boulanger.Size = New System.Drawing.Size(118, 21)
Me.cmbFC_Boulanger.TabIndex = 12
'
'Label14
'
Me.Label14.AutoSize = True
Me.Label14.Location = New System.Drawing.Point(78, 37)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(59, 13)
Me.Label14.TabIndex = 11
Me.Label14.Text = "All others"
'
'cmbFC_Others
'
Me.cmbFC_Others.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFC_Others.Items.AddRange(New Object() {"Exclude FC correction", "5", "10", "20", "35"})
Me.cmbFC_Others.Location = New System.Drawing.Point(177, 34)
Me.cmbFC_Others.Name = "cmbFC_Others"
Me.cmbFC_Others.Size = New System.Drawing.Size(118, 21)
Me.cmbFC_Others.TabIndex = 10
'
'lnkHelp2
'
Me.lnkHelp2.AutoSize = True
Me.lnkHelp2.Location = New System.Drawing.Point(416, 150)
Me.lnkHelp2.Name = "lnkHelp2"
Me.lnkHelp2.Size = New System.Drawing.Size(145, 13)
Me.lnkHelp2.TabIndex = 33
Me.lnkHelp2.Text = "Liquefaction settings help file"
'
'GroupBox2
'
Me.GroupBox2.Controls.Add(Me.Label6)
Me.GroupBox2.Controls.Add(Me.cmbRd_Others)
Me.GroupBox2.Controls.Add(Me.Label15)
Me.GroupBox2.Controls.Add(Me.cmbRd_Boulanger)
Me.GroupBox2.Controls.Add(Me.Label16)
Me.GroupBox2.Controls.Add(Me.cmbRd_Cetin)
Me.GroupBox2.Controls.Add(Me.Label17)
Me.GroupBox2.Controls.Add(Me.cmbRd_NCEER)
Me.GroupBox2.Controls.Add(Me.Label10)
Me.GroupBox2.Controls.Add(Me.cmbRd)
Me.GroupBox2.Controls.Add(Me.cmbLateralSpreading)
Me.GroupBox2.Controls.Add(Me.Label18)
Me.GroupBox2.Controls.Add(Me.lnkSeismicInfo)
Me.GroupBox2.Location = New System.Drawing.Point(6, 244)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(555, 107)
Me.GroupBox2.TabIndex = 16
Me.GroupBox2.TabStop = False
Me.GroupBox2.Text = "Seismic and liquefaction settings (NBCC 2020)"
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.Location = New System.Drawing.Point(227, 16)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(59, 13)
Me.Label6.TabIndex = 17
Me.Label6.Text = "All others"
'
'cmbRd_Others
'
Me.cmbRd_Others.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbRd_Others.Items.AddRange(New Object() {"Ignore Rd", "Include Rd"})
Me.cmbRd_Others.Location = New System.Drawing.Point(366, 13)
Me.cmbRd_Others.Name = "cmbRd_Others"
Me.cmbRd_Others.Size = New System.Drawing.Size(80, 21)
Me.cmbRd_Others.TabIndex = 16
'
'Label15
'
Me.Label15.AutoSize = True
Me.Label15.Location = New System.Drawing.Point(227, 45)
Me.Label15.Name = "Label15"
Me.Label15.Size = New System.Drawing.Size(54, 13)
Me.Label15.TabIndex = 15
Me.Label15.Text = "Boulanger"
'
'cmbRd_Boulanger
'
Me.cmbRd_Boulanger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbRd_Boulanger.Items.AddRange(New Object() {"Ignore Rd", "Include Rd"})
Me.cmbRd_Boulanger.Location = New System.Drawing.Point(366, 42)
Me.cmbRd_Boulanger.Name = "cmbRd_Boulanger"
Me.cmbRd_Boulanger.Size = New System.Drawing.Size(80, 21)
Me.cmbRd_Boulanger.TabIndex = 14
'
'Label16
'
Me.Label16.AutoSize = True
Me.Label16.Location = New System.Drawing.Point(227, 74)
Me.Label16.Name = "Label16"
Me.Label16.Size = New System.Drawing.Size(28, 13)
Me.Label16.TabIndex = 13
Me.Label16.Text = "Cetin"
'
'cmbRd_Cetin
'
Me.cmbRd_Cetin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbRd_Cetin.Items.AddRange(New Object() {"Ignore Rd", "Include Rd"})
Me.cmbRd_Cetin.Location = New System.Drawing.Point(366, 71)
Me.cmbRd_Cetin.Name = "cmbRd_Cetin"
Me.cmbRd_Cetin.Size = New System.Drawing.Size(80, 21)
Me.cmbRd_Cetin.TabIndex = 12
'
'Label17
'
Me.Label17.AutoSize = True
Me.Label17.Location = New System.Drawing.Point(227, 101)
Me.Label17.Name = "Label17"
Me.Label17.Size = New System.Drawing.Size(41, 13)
Me.Label17.TabIndex = 11
Me.Label17.Text = "NCEER"
'
'cmbRd_NCEER
'
Me.cmbRd_NCEER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbRd_NCEER.Items.AddRange(New Object() {"Ignore Rd", "Include Rd"})
Me.cmbRd_NCEER.Location = New System.Drawing.Point(366, 99)
Me.cmbRd_NCEER.Name = "cmbRd_NCEER"
Me.cmbRd_NCEER.Size = New System.Drawing.Size(80, 21)
Me.cmbRd_NCEER.TabIndex = 10
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.Location = New System.Drawing.Point(12, 19)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(191, 13)
Me.Label10.TabIndex = 9
Me.Label10.Text = "Apply Rd factor for liquefaction settlements:"
'
'cmbRd
'
Me.cmbRd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbRd.Items.AddRange(New Object() {"Ignore Rd", "Include Rd"})
Me.cmbRd.Location = New System.Drawing.Point(209, 16)
Me.cmbRd.Name = "cmbRd"
Me.cmbRd.Size = New System.Drawing.Size(12, 21)
Me.cmbRd.TabIndex = 9
'
'cmbLateralSpreading
'
Me.cmbLateralSpreading.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbLateralSpreading.Items.AddRange(New Object() {"Bray and Travasarou", "Zhang et al. "})
Me.cmbLateralSpreading.Location = New System.Drawing.Point(209, 43)
Me.cmbLateralSpreading.Name = "cmbLateralSpreading"
Me.cmbLateralSpreading.Size = New System.Drawing.Size(145, 21)
Me.cmbLateralSpreading.TabIndex = 17
'
'Label18
'
Me.Label18.AutoSize = True
Me.Label18.Location = New System.Drawing.Point(12, 46)
Me.Label18.Name = "Label18"
Me.Label18.Size = New System.Drawing.Size(185, 13)
Me.Label18.TabIndex = 33
Me.Label18.Text = "Method for lateral spreading calculation"
'
'lnkSeismicInfo
'
Me.lnkSeismicInfo.AutoSize = True
Me.lnkSeismicInfo.Location = New System.Drawing.Point(214, 128)
Me.lnkSeismicInfo.Name = "lnkSeismicInfo"
Me.lnkSeismicInfo.Size = New System.Drawing.Size(209, 13)
Me.lnkSeismicInfo.TabIndex = 32
Me.lnkSeismicInfo.TabStop = True
Me.lnkSeismicInfo.Text = "Seismic settings information (Click me to view)"
'
'cmbPaperSize
'
Me.cmbPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbPaperSize.Items.AddRange(New Object() {"Letter", "Tabloid"})
Me.cmbPaperSize.Location = New System.Drawing.Point(158, 18)
Me.cmbPaperSize.Name = "cmbPaperSize"
Me.cmbPaperSize.Size = New System.Drawing.Size(126, 21)
Me.cmbPaperSize.TabIndex = 31
'
'Label19
'
Me.Label19.AutoSize = True
Me.Label19.Location = New System.Drawing.Point(10, 18)
Me.Label19.Name = "Label19"
Me.Label19.Size = New System.Drawing.Size(95, 13)
Me.Label19.TabIndex = 32
Me.Label19.Text = "Default paper size:"
'
'ImageList1
'
Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
'
'GroupBox3
'
Me.GroupBox3.Controls.Add(Me.Label20)
Me.GroupBox3.Controls.Add(Me.cmbPaperSize)
Me.GroupBox3.Controls.Add(Me.Label19)
Me.GroupBox3.Location = New System.Drawing.Point(333, 395)
Me.GroupBox3.Name = "GroupBox3"
Me.GroupBox3.Size = New System.Drawing.Size(236, 111)
Me.GroupBox3.TabIndex = 33
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = "Print settings"
'
'Label20
'
Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label20.Location = New System.Drawing.Point(9, 52)
Me.Label20.Name = "Label20"
Me.Label20.Size = New System.Drawing.Size(203, 49)
Me.Label20.TabIndex = 33
Me.Label20.Text = "If your default printer does not support this paper size, Windows will use letter" &
" size instead."
'
'frmOptions
'
Me.ClientSize = New System.Drawing.Size(585, 557)
Me.Controls.Add(Me.GroupBox3)
Me.Controls.Add(Me.tabMain)
Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = Global.My.Resources.Resources.ConeAnalyytica
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmOptions"
Me.ShowIcon = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Options"
Me.tabMain.ResumeLayout(False)
Me.tabRanges.ResumeLayout(False)
Me.tabDef.ResumeLayout(False)
Me.tabDef.PerformLayout()
Me.GroupBox1.ResumeLayout(False)
Me.GroupBox1.PerformLayout()
Me.GroupBox2.ResumeLayout(False)
Me.GroupBox2.PerformLayout()
Me.GroupBox3.ResumeLayout(False)
Me.ResumeLayout(False)

    End Sub
#End If
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabRanges As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDr As System.Windows.Forms.CheckBox
    Friend WithEvents chkCn As System.Windows.Forms.CheckBox
    Friend WithEvents chkCSR As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAutoBPT As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDr As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tabDef As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMSF As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbImperial As System.Windows.Forms.RadioButton
    Friend WithEvents rbMetric As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkM8 As System.Windows.Forms.CheckBox
    Friend WithEvents lnkHelp1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbFC_Cetin As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbFC_NCEER As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbFC_Boulanger As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbFC_Others As System.Windows.Forms.ComboBox
    Friend WithEvents lnkHelp2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbRd_Others As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbRd_Boulanger As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbRd_Cetin As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbRd_NCEER As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbRd As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLateralSpreading As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lnkSeismicInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
End Namespace
