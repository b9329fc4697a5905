Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabPlot As System.Windows.Forms.TabPage
    Friend WithEvents lnkGraphSetting3 As System.Windows.Forms.LinkLabel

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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGroundImprovement = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.GiveUsFeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGroundImprovement = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForums = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DrySandSettlementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportGAEA = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportGeoSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImportGAEA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportGeoSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportLogPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTrial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LiquefactionTrigerringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostLiquefactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoilIndexPlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SafetyFactorPlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostLiquefactionPlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tabCompare = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSkin = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSkin = New System.Windows.Forms.ToolStripButton()
        Me.btnCorrections = New System.Windows.Forms.Button()
        Me.grpGroundImprovement = New System.Windows.Forms.GroupBox()
        Me.lnkNewVersion = New System.Windows.Forms.ToolStripLabel()
        Me.mnuCorrections = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPlot = New System.Windows.Forms.TabPage()
        Me.lnkGraphSetting3 = New System.Windows.Forms.LinkLabel()
        Me.tltp = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgFieldTest = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabInput = New System.Windows.Forms.TabPage()
        Me.txtGWT = New System.Windows.Forms.TextBox()
        Me.tlbLIQ = New System.Windows.Forms.ToolStrip()
        Me.btnCalculate = New System.Windows.Forms.ToolStripButton()
        Me.btnInput = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnExport = New System.Windows.Forms.ToolStripButton()
        Me.grpSPT = New System.Windows.Forms.GroupBox()
        Me.chSPT = New C1.Win.C1Chart.C1Chart()
        Me.btnClear1 = New System.Windows.Forms.Button()
        Me.btnClear2 = New System.Windows.Forms.Button()
        Me.cmbCB = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbCS = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtER = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkCorrections = New System.Windows.Forms.CheckBox()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalculate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInput1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOutput1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOutput2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseAgreementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlbHelp = New System.Windows.Forms.ToolStripButton()
        Me.btnDelRowSoil = New System.Windows.Forms.Button()
        Me.btnDelRowSPT = New System.Windows.Forms.Button()
        Me.btnImportSPT = New System.Windows.Forms.Button()
        Me.btnImportSoil = New System.Windows.Forms.Button()
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAllGraphs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraph_InputInsitu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraph_Test = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTdelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTclear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsMSExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOptions = New System.Windows.Forms.ToolStripButton()
        Me.mnuGraph_Dr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuProjectInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbBPT = New System.Windows.Forms.RadioButton()
        Me.rbSPT = New System.Windows.Forms.RadioButton()
        Me.rbVs = New System.Windows.Forms.RadioButton()
        Me.cmbCn = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGIfrom = New System.Windows.Forms.TextBox()
        Me.lblGIfrom = New System.Windows.Forms.Label()
        Me.txtGIto = New System.Windows.Forms.TextBox()
        Me.lblGIto = New System.Windows.Forms.Label()
        Me.picSoil = New System.Windows.Forms.PictureBox()
        Me.chSigmaV = New C1.Win.C1Chart.C1Chart()
        Me.chSafetyFactor = New C1.Win.C1Chart.C1Chart()
        Me.chCRR = New C1.Win.C1Chart.C1Chart()
        Me.chkGI = New System.Windows.Forms.CheckBox()
        Me.chFieldTests = New C1.Win.C1Chart.C1Chart()
        Me.chGammaMax = New C1.Win.C1Chart.C1Chart()
        Me.chVD = New C1.Win.C1Chart.C1Chart()
        Me.chSr = New C1.Win.C1Chart.C1Chart()
        Me.chLDI = New C1.Win.C1Chart.C1Chart()
        Me.grpBDT = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbBDT_Method = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbBDT_Sy = New System.Windows.Forms.RadioButton()
        Me.rbBDT_HarderSeed = New System.Windows.Forms.RadioButton()
        Me.chkBDT_ApplyDepthCorrection = New System.Windows.Forms.CheckBox()
        Me.cmbBDT_DepthCorrectionMethod = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grpVs = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MaximumCyclicShearStrainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverburdenPressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CyclicResistanceRatioallSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SafetyFactorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerticalSettlementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LateralDisplacementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResidualShearStrengthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chPL = New C1.Win.C1Chart.C1Chart()
        Me.ProbabilityOfLiquefactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabTabular = New System.Windows.Forms.TabControl()
        Me.tabOutputTabular1 = New System.Windows.Forms.TabPage()
        Me.tabOutputTabular2 = New System.Windows.Forms.TabPage()
        Me.dgPost = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.lnkHelp5 = New System.Windows.Forms.Label()
        Me.mnuLicenseManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dgMovements = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tabOutputs = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnSmartSync = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnImport_gINT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportAccess = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSmartSync = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportgINT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportAccess = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlbCRR = New System.Windows.Forms.ToolStrip()
        Me.btnCRR1 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR2 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR3 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR4 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR5 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR6 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR7 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR8 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR9 = New System.Windows.Forms.ToolStripButton()
        Me.btnCRR10 = New System.Windows.Forms.ToolStripButton()
        Me.stLIQ = New System.Windows.Forms.StatusStrip()
        Me.lblFilename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUnits = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnResults2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.TabularDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chVerticalStrain = New C1.Win.C1Chart.C1Chart()
        Me.chRd = New C1.Win.C1Chart.C1Chart()
        Me.dgKsigma = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chKsigma = New C1.Win.C1Chart.C1Chart()
        Me.mnuFileHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResults = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.chDr = New C1.Win.C1Chart.C1Chart()
        Me.chCompare = New C1.Win.C1Chart.C1Chart()
        Me.lnkFieldTest = New System.Windows.Forms.LinkLabel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.btnLoading = New System.Windows.Forms.Button()
        Me.mnuLoadingData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobInfo = New System.Windows.Forms.ToolStripButton()
        Me.btn_Loading = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lnkSaveLayering = New System.Windows.Forms.LinkLabel()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.SaveAsTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkGWT = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAddSettings = New System.Windows.Forms.Button()
        Me.lnkCorrectionDetails = New System.Windows.Forms.LinkLabel()
        Me.grCorrectionDetails = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.mnuSPTcorrections = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCr = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgCRR = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblRsNote = New System.Windows.Forms.Label()
        Me.mnuGettingStarted = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeismicInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSeismicInfo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkShowPointLables = New System.Windows.Forms.CheckBox()
        Me.lnk_dz = New System.Windows.Forms.LinkLabel()
        Me.txtLSI = New System.Windows.Forms.TextBox()
        Me.mnuExample = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUserCSR = New System.Windows.Forms.Label()
        Me.lblUserCSR2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnStatus = New System.Windows.Forms.ToolStripLabel()
        Me.mnuViewLicenseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.dgDrySand = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chDrySand = New C1.Win.C1Chart.C1Chart()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MetricExampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USCustomaryExampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tabSettings = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSiteSpecificData = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.lnkResults1 = New System.Windows.Forms.LinkLabel()
        Me.lnkTabular = New System.Windows.Forms.LinkLabel()
        Me.lblResultsReady = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnStep2 = New System.Windows.Forms.Button()
        Me.btnStep1 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnProjectInfo = New System.Windows.Forms.Button()
        Me.dgSoil = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lblPleaseWait = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroundImprovementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lnkGroundImprovement = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lnkCPTuData = New System.Windows.Forms.LinkLabel()
        Me.lnkJaldetiaSPT = New System.Windows.Forms.LinkLabel()
        Me.lnkLSI = New System.Windows.Forms.LinkLabel()
        Me.lnk_dz2 = New System.Windows.Forms.LinkLabel()
        CType(Me.dgFieldTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSigmaV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSafetyFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chCRR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chFieldTests, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chGammaMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chVD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMovements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chVerticalStrain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chRd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgKsigma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chKsigma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chDr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chCompare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCorrectionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCRR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDrySand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chDrySand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSoil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.tabCompare.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.grpGroundImprovement.SuspendLayout()
        Me.tabPlot.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabInput.SuspendLayout()
        Me.tlbLIQ.SuspendLayout()
        Me.grpSPT.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.grpBDT.SuspendLayout()
        Me.grpVs.SuspendLayout()
        Me.tabTabular.SuspendLayout()
        Me.tabOutputTabular1.SuspendLayout()
        Me.tabOutputTabular2.SuspendLayout()
        Me.tabOutputs.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tlbCRR.SuspendLayout()
        Me.stLIQ.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.mnuTools, Me.HelpToolStripMenuItem})
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator4, Me.mnuProjectInfo, Me.ToolStripSeparator5, Me.mnuSmartSync, Me.ExportToolStripMenuItem, Me.ReportToolStripMenuItem, Me.ToolStripMenuItem11, Me.mnuFileHistory, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Text = "&New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Text = "&Open..."
        '
        'mnuSave
        '
        Me.mnuSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Text = "Save &As..."
        '
        'mnuProjectInfo
        '
        Me.mnuProjectInfo.Text = "Project Info..."
        '
        'mnuSmartSync
        '
        Me.mnuSmartSync.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportgINT, Me.mnuImportGAEA, Me.mnuImportGeoSystem, Me.mnuImportAccess, Me.ToolStripMenuItem12, Me.mnuImportExcel})
        Me.mnuSmartSync.Text = "SmartSync"
        '
        'mnuImportgINT
        '
        Me.mnuImportgINT.Text = "gINT..."
        '
        'mnuImportGAEA
        '
        Me.mnuImportGAEA.Text = "GAEA..."
        '
        'mnuImportGeoSystem
        '
        Me.mnuImportGeoSystem.Text = "GeoSystem..."
        '
        'mnuImportAccess
        '
        Me.mnuImportAccess.Text = "Access..."
        '
        'mnuImportExcel
        '
        Me.mnuImportExcel.Text = "Excel..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Text = "Export..."
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Text = "Report..."
        '
        'mnuFileHistory
        '
        Me.mnuFileHistory.Text = "File History"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInput1, Me.mnuResults, Me.mnuAllGraphs, Me.ToolStripMenuItem4, Me.mnuTables})
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'mnuInput1
        '
        Me.mnuInput1.Text = "Input"
        '
        'mnuResults
        '
        Me.mnuResults.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOutput1, Me.mnuOutput2})
        Me.mnuResults.Text = "Results"
        Me.mnuResults.Enabled = False
        '
        'mnuOutput1
        '
        Me.mnuOutput1.Text = "Output 1"
        '
        'mnuOutput2
        '
        Me.mnuOutput2.Text = "Output 2"
        '
        'mnuAllGraphs
        '
        Me.mnuAllGraphs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraph_InputInsitu, Me.mnuGraph_Test, Me.mnuGraph_Dr, Me.ToolStripMenuItem3, Me.OverburdenPressureToolStripMenuItem, Me.CyclicResistanceRatioallSelectedToolStripMenuItem, Me.SafetyFactorToolStripMenuItem, Me.ProbabilityOfLiquefactionToolStripMenuItem, Me.ToolStripMenuItem6, Me.MaximumCyclicShearStrainToolStripMenuItem, Me.VerticalSettlementToolStripMenuItem, Me.LateralDisplacementToolStripMenuItem, Me.ResidualShearStrengthToolStripMenuItem})
        Me.mnuAllGraphs.Text = "All Graphs"
        Me.mnuAllGraphs.Enabled = False
        '
        'mnuGraph_InputInsitu
        '
        Me.mnuGraph_InputInsitu.Text = "Input In Situ"
        '
        'mnuGraph_Test
        '
        Me.mnuGraph_Test.Text = "Test"
        '
        'mnuGraph_Dr
        '
        Me.mnuGraph_Dr.Text = "Dr"
        '
        'OverburdenPressureToolStripMenuItem
        '
        Me.OverburdenPressureToolStripMenuItem.Text = "Overburden Pressure"
        '
        'CyclicResistanceRatioallSelectedToolStripMenuItem
        '
        Me.CyclicResistanceRatioallSelectedToolStripMenuItem.Text = "Cyclic Resistance Ratio (all selected)"
        '
        'SafetyFactorToolStripMenuItem
        '
        Me.SafetyFactorToolStripMenuItem.Text = "Safety Factor"
        '
        'ProbabilityOfLiquefactionToolStripMenuItem
        '
        Me.ProbabilityOfLiquefactionToolStripMenuItem.Text = "Probability Of Liquefaction"
        '
        'MaximumCyclicShearStrainToolStripMenuItem
        '
        Me.MaximumCyclicShearStrainToolStripMenuItem.Text = "Maximum Cyclic Shear Strain"
        '
        'VerticalSettlementToolStripMenuItem
        '
        Me.VerticalSettlementToolStripMenuItem.Text = "Vertical Settlement"
        '
        'LateralDisplacementToolStripMenuItem
        '
        Me.LateralDisplacementToolStripMenuItem.Text = "Lateral Displacement"
        '
        'ResidualShearStrengthToolStripMenuItem
        '
        Me.ResidualShearStrengthToolStripMenuItem.Text = "Residual Shear Strength"
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTimport, Me.ToolStripMenuItem9, Me.mnuTdelete, Me.mnuTclear, Me.ToolStripMenuItem10, Me.SaveAsMSExcelToolStripMenuItem, Me.SaveAsTextFileToolStripMenuItem, Me.ToolStripSeparator7, Me.PrintDataToolStripMenuItem})
        Me.mnuTables.Text = "Tables"
        Me.mnuTables.Enabled = False
        '
        'mnuTimport
        '
        Me.mnuTimport.Text = "Import..."
        '
        'mnuTdelete
        '
        Me.mnuTdelete.Text = "Delete"
        '
        'mnuTclear
        '
        Me.mnuTclear.Text = "Clear"
        '
        'SaveAsMSExcelToolStripMenuItem
        '
        Me.SaveAsMSExcelToolStripMenuItem.Text = "Save As MS Excel..."
        '
        'SaveAsTextFileToolStripMenuItem
        '
        Me.SaveAsTextFileToolStripMenuItem.Text = "Save As Text File..."
        '
        'PrintDataToolStripMenuItem
        '
        Me.PrintDataToolStripMenuItem.Text = "Print Data"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalculate, Me.ToolStripSeparator12, Me.mnuSeismicInfo, Me.mnuGroundImprovement, Me.mnuLoadingData, Me.mnuCorrections, Me.mnuSPTcorrections, Me.mnuExample, Me.ToolStripMenuItem5, Me.mnuPreferences, Me.mnuSkin, Me.ToolStripMenuItem7})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuCalculate
        '
        Me.mnuCalculate.Text = "Calculate"
        '
        'mnuSeismicInfo
        '
        Me.mnuSeismicInfo.Text = "Seismic Info..."
        '
        'mnuGroundImprovement
        '
        Me.mnuGroundImprovement.Text = "Ground Improvement..."
        '
        'mnuLoadingData
        '
        Me.mnuLoadingData.Text = "Loading Data..."
        '
        'mnuCorrections
        '
        Me.mnuCorrections.Text = "Corrections..."
        '
        'mnuSPTcorrections
        '
        Me.mnuSPTcorrections.Text = "SPT Corrections..."
        '
        'mnuExample
        '
        Me.mnuExample.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MetricExampleToolStripMenuItem, Me.USCustomaryExampleToolStripMenuItem})
        Me.mnuExample.Text = "Example"
        '
        'MetricExampleToolStripMenuItem
        '
        Me.MetricExampleToolStripMenuItem.Text = "Metric Example"
        '
        'USCustomaryExampleToolStripMenuItem
        '
        Me.USCustomaryExampleToolStripMenuItem.Text = "US Customary Example"
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Text = "Preferences..."
        '
        'mnuSkin
        '
        Me.mnuSkin.Text = "Skin..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.SpanishToolStripMenuItem})
        Me.ToolStripMenuItem7.Text = "Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Text = "Spanish"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserManualToolStripMenuItem, Me.mnuGettingStarted, Me.ReferencesToolStripMenuItem, Me.GroundImprovementToolStripMenuItem, Me.ToolStripSeparator9, Me.ToolStripMenuItem8, Me.mnuForums, Me.GiveUsFeedbackToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripSeparator10, Me.LicenseAgreementToolStripMenuItem, Me.mnuLicenseManager, Me.mnuViewLicenseInfo, Me.ToolStripMenuItem2, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Text = "User Manual"
        '
        'mnuGettingStarted
        '
        Me.mnuGettingStarted.Text = "Getting Started"
        '
        'ReferencesToolStripMenuItem
        '
        Me.ReferencesToolStripMenuItem.Text = "References"
        '
        'GroundImprovementToolStripMenuItem
        '
        Me.GroundImprovementToolStripMenuItem.Text = "Ground Improvement"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SsToolStripMenuItem, Me.ProgramHomePageToolStripMenuItem, Me.TutorialVideosToolStripMenuItem, Me.SupportContactToolStripMenuItem, Me.ToolStripSeparator13, Me.WindowsToolStripMenuItem, Me.WebToolStripMenuItem, Me.AppleToolStripMenuItem})
        Me.ToolStripMenuItem8.Text = "On the Web"
        '
        'SsToolStripMenuItem
        '
        Me.SsToolStripMenuItem.Text = "Ss"
        '
        'ProgramHomePageToolStripMenuItem
        '
        Me.ProgramHomePageToolStripMenuItem.Text = "Program Home Page"
        '
        'TutorialVideosToolStripMenuItem
        '
        Me.TutorialVideosToolStripMenuItem.Text = "Tutorial Videos"
        '
        'SupportContactToolStripMenuItem
        '
        Me.SupportContactToolStripMenuItem.Text = "Support Contact"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.Text = "Windows"
        '
        'WebToolStripMenuItem
        '
        Me.WebToolStripMenuItem.Text = "Web"
        '
        'AppleToolStripMenuItem
        '
        Me.AppleToolStripMenuItem.Text = "Apple"
        '
        'mnuForums
        '
        Me.mnuForums.Text = "Forums"
        '
        'GiveUsFeedbackToolStripMenuItem
        '
        Me.GiveUsFeedbackToolStripMenuItem.Text = "Give Us Feedback"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check For Updates"
        '
        'LicenseAgreementToolStripMenuItem
        '
        Me.LicenseAgreementToolStripMenuItem.Text = "License Agreement"
        '
        'mnuLicenseManager
        '
        Me.mnuLicenseManager.Text = "License Manager..."
        '
        'mnuViewLicenseInfo
        '
        Me.mnuViewLicenseInfo.Text = "View License Info"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'tlbLIQ
        '
        Me.tlbLIQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.mnuJobInfo, Me.btn_Loading, Me.btnSeismicInfo, Me.btnGroundImprovement, Me.ToolStripSeparator3, Me.btnCalculate, Me.btnInput, Me.btnResults2, Me.ToolStripSeparator8, Me.btnPrint, Me.btnExport, Me.btnSmartSync, Me.ToolStripSeparator2, Me.btnOptions, Me.btnSkin, Me.ToolStripSeparator11, Me.tlbHelp, Me.btnStatus, Me.lnkNewVersion})
        '
        'btnNew
        '
        Me.btnNew.Text = "New"
        '
        'btnOpen
        '
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.Text = "Save"
        '
        'mnuJobInfo
        '
        Me.mnuJobInfo.Text = "Job Info"
        '
        'btn_Loading
        '
        Me.btn_Loading.Text = "Loading"
        '
        'btnSeismicInfo
        '
        Me.btnSeismicInfo.Text = "Seismic Info"
        '
        'btnGroundImprovement
        '
        Me.btnGroundImprovement.Text = "Ground Improvement"
        '
        'btnCalculate
        '
        Me.btnCalculate.Text = "Calculate"
        '
        'btnInput
        '
        Me.btnInput.Text = "Input"
        Me.btnInput.Checked = True
        Me.btnInput.CheckOnClick = True
        '
        'btnResults2
        '
        Me.btnResults2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabularDataToolStripMenuItem, Me.ChartsToolStripMenuItem})
        Me.btnResults2.Text = "Results"
        Me.btnResults2.Enabled = False
        '
        'TabularDataToolStripMenuItem
        '
        Me.TabularDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiquefactionTrigerringToolStripMenuItem, Me.PostLiquefactionToolStripMenuItem})
        Me.TabularDataToolStripMenuItem.Text = "Tabular Data"
        '
        'LiquefactionTrigerringToolStripMenuItem
        '
        Me.LiquefactionTrigerringToolStripMenuItem.Text = "Liquefaction Triggering"
        '
        'PostLiquefactionToolStripMenuItem
        '
        Me.PostLiquefactionToolStripMenuItem.Text = "Post-Liquefaction"
        '
        'ChartsToolStripMenuItem
        '
        Me.ChartsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoilIndexPlotsToolStripMenuItem, Me.SafetyFactorPlotsToolStripMenuItem, Me.PostLiquefactionPlotsToolStripMenuItem, Me.DrySandSettlementToolStripMenuItem})
        Me.ChartsToolStripMenuItem.Text = "Charts"
        '
        'SoilIndexPlotsToolStripMenuItem
        '
        Me.SoilIndexPlotsToolStripMenuItem.Text = "Soil Index Plots"
        '
        'SafetyFactorPlotsToolStripMenuItem
        '
        Me.SafetyFactorPlotsToolStripMenuItem.Text = "Safety Factor Plots"
        '
        'PostLiquefactionPlotsToolStripMenuItem
        '
        Me.PostLiquefactionPlotsToolStripMenuItem.Text = "Post-Liquefaction Plots"
        '
        'DrySandSettlementToolStripMenuItem
        '
        Me.DrySandSettlementToolStripMenuItem.Text = "Dry Sand Settlement"
        '
        'btnPrint
        '
        Me.btnPrint.Text = "Print"
        '
        'btnExport
        '
        Me.btnExport.Text = "Export"
        '
        'btnSmartSync
        '
        Me.btnSmartSync.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnImport_gINT, Me.btnImportGAEA, Me.btnImportGeoSystem, Me.btnImportAccess, Me.ToolStripSeparator6, Me.btnImportExcel, Me.btnImportLogPlot})
        Me.btnSmartSync.Text = "SmartSync"
        '
        'btnImport_gINT
        '
        Me.btnImport_gINT.Text = "gINT..."
        '
        'btnImportGAEA
        '
        Me.btnImportGAEA.Text = "GAEA..."
        '
        'btnImportGeoSystem
        '
        Me.btnImportGeoSystem.Text = "GeoSystem..."
        '
        'btnImportAccess
        '
        Me.btnImportAccess.Text = "Access..."
        '
        'btnImportExcel
        '
        Me.btnImportExcel.Text = "Excel..."
        '
        'btnImportLogPlot
        '
        Me.btnImportLogPlot.Text = "LogPlot..."
        '
        'btnOptions
        '
        Me.btnOptions.Text = "Options"
        '
        'btnSkin
        '
        Me.btnSkin.Text = "Skin"
        '
        'tlbHelp
        '
        Me.tlbHelp.Text = "Help"
        '
        'btnStatus
        '
        Me.btnStatus.Text = "Status"
        Me.btnStatus.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        '
        'lnkNewVersion
        '
        Me.lnkNewVersion.Text = "New Version"
        Me.lnkNewVersion.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lnkNewVersion.IsLink = True
        '
        'stLIQ
        '
        Me.stLIQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilename, Me.lblUnits, Me.lblPleaseWait, Me.lblTrial})
        '
        'lblFilename
        '
        Me.lblFilename.Text = "Filename"
        Me.lblFilename.Spring = True
        Me.lblFilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnits
        '
        Me.lblUnits.Text = "Units"
        '
        'lblPleaseWait
        '
        Me.lblPleaseWait.Text = "Please Wait"
        Me.lblPleaseWait.Visible = False
        '
        'lblTrial
        '
        Me.lblTrial.Text = "Trial"
        Me.lblTrial.IsLink = True
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabInput)
        Me.tabMain.Controls.Add(Me.TabPage4)
        Me.tabMain.Controls.Add(Me.TabPage5)
        Me.tabMain.Controls.Add(Me.tabSettings)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 49)
        Me.tabMain.Size = New System.Drawing.Size(1200, 689)
        '
        'tabInput
        '
        Me.tabInput.Location = New System.Drawing.Point(4, 22)
        Me.tabInput.Size = New System.Drawing.Size(1192, 663)
        Me.tabInput.Text = "Input"
        Me.tabInput.Controls.Add(Me.GroupBox1)
        Me.tabInput.Controls.Add(Me.GroupBox3)
        Me.tabInput.Controls.Add(Me.GroupBox4)
        Me.tabInput.Controls.Add(Me.lblCopyRight)
        Me.tabInput.Controls.Add(Me.picSoil)
        Me.tabInput.Controls.Add(Me.chkShowPointLables)
        Me.tabInput.Controls.Add(Me.lnkSaveLayering)
        Me.tabInput.Controls.Add(Me.grpSPT)
        Me.tabInput.Controls.Add(Me.grpBDT)
        Me.tabInput.Controls.Add(Me.grpVs)
        Me.tabInput.Controls.Add(Me.grpGroundImprovement)
        Me.tabInput.Controls.Add(Me.chSPT)
        Me.tabInput.Controls.Add(Me.tlbCRR)
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Size = New System.Drawing.Size(1192, 663)
        Me.TabPage4.Text = "Results"
        Me.TabPage4.Controls.Add(Me.tabOutputs)
        Me.TabPage4.Controls.Add(Me.Label31)
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Size = New System.Drawing.Size(1192, 663)
        Me.TabPage5.Text = "Movements"
        Me.TabPage5.Controls.Add(Me.tabCompare)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.txtLSI)
        Me.TabPage5.Controls.Add(Me.Label24)
        '
        'tabSettings
        '
        Me.tabSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabSettings.Size = New System.Drawing.Size(1192, 663)
        Me.tabSettings.Text = "Settings"
        Me.tabSettings.Controls.Add(Me.GroupBox6)
        Me.tabSettings.Controls.Add(Me.GroupBox2)
        Me.tabSettings.Controls.Add(Me.GroupBox5)
        Me.tabSettings.Controls.Add(Me.GroupBox7)
        '
        'tlbCRR
        '
        Me.tlbCRR.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCRR1, Me.btnCRR2, Me.btnCRR3, Me.btnCRR4, Me.btnCRR5, Me.btnCRR6, Me.btnCRR7, Me.btnCRR8, Me.btnCRR9, Me.btnCRR10})
        Me.tlbCRR.Dock = System.Windows.Forms.DockStyle.Left
        '
        'btnCRR1
        '
        Me.btnCRR1.Checked = True
        Me.btnCRR1.CheckOnClick = True
        Me.btnCRR1.Text = "NCEER 1997"
        '
        'btnCRR2
        '
        Me.btnCRR2.Checked = True
        Me.btnCRR2.CheckOnClick = True
        Me.btnCRR2.Text = "Boulanger & Idriss 2004"
        '
        'btnCRR3
        '
        Me.btnCRR3.Checked = True
        Me.btnCRR3.CheckOnClick = True
        Me.btnCRR3.Text = "Vancouver Task Force 2007"
        '
        'btnCRR4
        '
        Me.btnCRR4.Checked = True
        Me.btnCRR4.CheckOnClick = True
        Me.btnCRR4.Text = "Cetin & Seed 2004"
        '
        'btnCRR5
        '
        Me.btnCRR5.Checked = True
        Me.btnCRR5.CheckOnClick = True
        Me.btnCRR5.Text = "Chinese code"
        '
        'btnCRR6
        '
        Me.btnCRR6.Checked = True
        Me.btnCRR6.CheckOnClick = True
        Me.btnCRR6.Text = "Seed 1993"
        '
        'btnCRR7
        '
        Me.btnCRR7.Checked = True
        Me.btnCRR7.CheckOnClick = True
        Me.btnCRR7.Text = "Japan bridge code"
        '
        'btnCRR8
        '
        Me.btnCRR8.Checked = True
        Me.btnCRR8.CheckOnClick = True
        Me.btnCRR8.Text = "Tokimatsu & Yoshimi 1983"
        '
        'btnCRR9
        '
        Me.btnCRR9.Checked = True
        Me.btnCRR9.CheckOnClick = True
        Me.btnCRR9.Text = "Shibata 1981"
        '
        'btnCRR10
        '
        Me.btnCRR10.Checked = True
        Me.btnCRR10.CheckOnClick = True
        Me.btnCRR10.Text = "Kokusho 1983"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgSoil)
        Me.GroupBox1.Controls.Add(Me.btnImportSoil)
        Me.GroupBox1.Controls.Add(Me.btnDelRowSoil)
        Me.GroupBox1.Controls.Add(Me.btnClear1)
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(212, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(430, 500)
        Me.GroupBox1.Text = "Soil Layers"
        '
        'dgSoil
        '
        Me.dgSoil.AllowAddNew = True
        Me.dgSoil.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgSoil.Cols.Count = 7
        Me.dgSoil.Cols.Fixed = 0
        Me.dgSoil.Cols(0).Name = StringTable.GetText(13758)
        Me.dgSoil.Cols(0).Caption = "Thickness"
        Me.dgSoil.Cols(0).Width = 60
        Me.dgSoil.Cols(1).Name = StringTable.GetText(15244)
        Me.dgSoil.Cols(1).Caption = "Soil type"
        Me.dgSoil.Cols(1).Width = 70
        Me.dgSoil.Cols(1).DataMap = New System.Collections.Specialized.ListDictionary From {{StringTable.GetText(15252), "Clay"}, {StringTable.GetText(15264), "Silt"}, {StringTable.GetText(15276), "Sand"}, {StringTable.GetText(15288), "Gravel"}}
        Me.dgSoil.Cols(2).Name = StringTable.GetText(15236)
        Me.dgSoil.Cols(2).Caption = "Unit weight"
        Me.dgSoil.Cols(2).Width = 70
        Me.dgSoil.Cols(3).Name = StringTable.GetText(13978)
        Me.dgSoil.Cols(3).Caption = "Fines %"
        Me.dgSoil.Cols(3).Width = 55
        Me.dgSoil.Cols(4).Name = StringTable.GetText(15312)
        Me.dgSoil.Cols(4).Caption = "D50"
        Me.dgSoil.Cols(4).Width = 55
        Me.dgSoil.Cols(5).Name = StringTable.GetText(14306)
        Me.dgSoil.Cols(5).Caption = "Check"
        Me.dgSoil.Cols(5).Width = 45
        Me.dgSoil.Cols(5).DataType = GetType(Boolean)
        Me.dgSoil.Cols(6).Name = StringTable.GetText(15304)
        Me.dgSoil.Cols(6).Caption = "Su"
        Me.dgSoil.Cols(6).Width = 55
        Me.dgSoil.Rows.Count = 1
        Me.dgSoil.Rows.Fixed = 1
        Me.dgSoil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSoil.Location = New System.Drawing.Point(6, 19)
        Me.dgSoil.Size = New System.Drawing.Size(418, 442)
        Me.dgSoil.ExtendLastCol = True
        '
        'btnImportSoil
        '
        Me.btnImportSoil.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportSoil.Location = New System.Drawing.Point(6, 467)
        Me.btnImportSoil.Size = New System.Drawing.Size(100, 25)
        Me.btnImportSoil.Text = "Import Soil..."
        '
        'btnDelRowSoil
        '
        Me.btnDelRowSoil.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelRowSoil.Location = New System.Drawing.Point(112, 467)
        Me.btnDelRowSoil.Size = New System.Drawing.Size(100, 25)
        Me.btnDelRowSoil.Text = "Delete Row"
        '
        'btnClear1
        '
        Me.btnClear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear1.Location = New System.Drawing.Point(218, 467)
        Me.btnClear1.Size = New System.Drawing.Size(75, 25)
        Me.btnClear1.Text = "Clear"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbSPT)
        Me.GroupBox3.Controls.Add(Me.rbBPT)
        Me.GroupBox3.Controls.Add(Me.rbVs)
        Me.GroupBox3.Controls.Add(Me.lnkFieldTest)
        Me.GroupBox3.Controls.Add(Me.dgFieldTest)
        Me.GroupBox3.Controls.Add(Me.btnImportSPT)
        Me.GroupBox3.Controls.Add(Me.btnDelRowSPT)
        Me.GroupBox3.Controls.Add(Me.btnClear2)
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(648, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(236, 500)
        Me.GroupBox3.Text = "Field Tests"
        '
        'dgFieldTest
        '
        Me.dgFieldTest.AllowAddNew = True
        Me.dgFieldTest.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgFieldTest.Cols.Count = 2
        Me.dgFieldTest.Cols.Fixed = 0
        Me.dgFieldTest.Cols(0).Name = StringTable.GetText(13758)
        Me.dgFieldTest.Cols(0).Caption = "Depth"
        Me.dgFieldTest.Cols(0).Width = 100
        Me.dgFieldTest.Cols(1).Name = StringTable.GetText(14862)
        Me.dgFieldTest.Cols(1).Caption = "N"
        Me.dgFieldTest.Cols(1).Width = 100
        Me.dgFieldTest.Rows.Count = 1
        Me.dgFieldTest.Rows.Fixed = 1
        Me.dgFieldTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFieldTest.Location = New System.Drawing.Point(6, 42)
        Me.dgFieldTest.Size = New System.Drawing.Size(224, 419)
        Me.dgFieldTest.ExtendLastCol = True
        '
        'btnImportSPT
        '
        Me.btnImportSPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportSPT.Location = New System.Drawing.Point(6, 467)
        Me.btnImportSPT.Size = New System.Drawing.Size(80, 25)
        Me.btnImportSPT.Text = "Import SPT..."
        '
        'btnDelRowSPT
        '
        Me.btnDelRowSPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelRowSPT.Location = New System.Drawing.Point(89, 467)
        Me.btnDelRowSPT.Size = New System.Drawing.Size(80, 25)
        Me.btnDelRowSPT.Text = "Delete Row"
        '
        'btnClear2
        '
        Me.btnClear2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear2.Location = New System.Drawing.Point(172, 467)
        Me.btnClear2.Size = New System.Drawing.Size(58, 25)
        Me.btnClear2.Text = "Clear"
        '
        'lnkFieldTest
        '
        Me.lnkFieldTest.AutoSize = True
        Me.lnkFieldTest.Location = New System.Drawing.Point(164, 21)
        Me.lnkFieldTest.Text = "Field Test"
        '
        'rbSPT
        '
        Me.rbSPT.Location = New System.Drawing.Point(8, 18)
        Me.rbSPT.Size = New System.Drawing.Size(50, 20)
        Me.rbSPT.Text = "SPT"
        Me.rbSPT.Checked = True
        '
        'rbBPT
        '
        Me.rbBPT.Location = New System.Drawing.Point(60, 18)
        Me.rbBPT.Size = New System.Drawing.Size(50, 20)
        Me.rbBPT.Text = "BPT"
        '
        'rbVs
        '
        Me.rbVs.Location = New System.Drawing.Point(112, 18)
        Me.rbVs.Size = New System.Drawing.Size(45, 20)
        Me.rbVs.Text = "Vs"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkGWT)
        Me.GroupBox4.Controls.Add(Me.txtGWT)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.btnCorrections)
        Me.GroupBox4.Controls.Add(Me.btnAddSettings)
        Me.GroupBox4.Controls.Add(Me.btnLoading)
        Me.GroupBox4.Controls.Add(Me.lblLoading)
        Me.GroupBox4.Controls.Add(Me.lnk_dz)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(212, 512)
        Me.GroupBox4.Size = New System.Drawing.Size(672, 110)
        Me.GroupBox4.Text = "Analysis"
        '
        'chkGWT
        '
        Me.chkGWT.AutoSize = True
        Me.chkGWT.Location = New System.Drawing.Point(8, 22)
        Me.chkGWT.Text = "GWT (m)"
        '
        'txtGWT
        '
        Me.txtGWT.Location = New System.Drawing.Point(90, 19)
        Me.txtGWT.Size = New System.Drawing.Size(60, 20)
        Me.txtGWT.Name = "txtGWT"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(156, 22)
        Me.Label38.Text = "Label38"
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'btnCorrections
        '
        Me.btnCorrections.Location = New System.Drawing.Point(260, 17)
        Me.btnCorrections.Size = New System.Drawing.Size(110, 25)
        Me.btnCorrections.Text = "Corrections..."
        '
        'btnAddSettings
        '
        Me.btnAddSettings.Location = New System.Drawing.Point(376, 17)
        Me.btnAddSettings.Size = New System.Drawing.Size(110, 25)
        Me.btnAddSettings.Text = "Add Settings..."
        '
        'btnLoading
        '
        Me.btnLoading.Location = New System.Drawing.Point(492, 17)
        Me.btnLoading.Size = New System.Drawing.Size(110, 25)
        Me.btnLoading.Text = "Loading..."
        '
        'lblLoading
        '
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(8, 52)
        Me.lblLoading.Text = "Loading"
        '
        'lnk_dz
        '
        Me.lnk_dz.AutoSize = True
        Me.lnk_dz.Location = New System.Drawing.Point(8, 80)
        Me.lnk_dz.Text = "dz"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 80)
        Me.Label8.Text = "Label8"
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 80)
        Me.Label3.Text = "Label3"
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(240, 80)
        Me.Label39.Text = "Label39"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(320, 80)
        Me.Label37.Text = "Label37"
        '
        'lblCopyRight
        '
        Me.lblCopyRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyRight.AutoSize = True
        Me.lblCopyRight.Location = New System.Drawing.Point(896, 544)
        Me.lblCopyRight.Text = "Copyright"
        Me.lblCopyRight.BackColor = System.Drawing.Color.White
        Me.lblCopyRight.Visible = False
        '
        'picSoil
        '
        Me.picSoil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSoil.Location = New System.Drawing.Point(890, 6)
        Me.picSoil.Size = New System.Drawing.Size(296, 560)
        Me.picSoil.BackColor = System.Drawing.Color.White
        Me.picSoil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'chkShowPointLables
        '
        Me.chkShowPointLables.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowPointLables.AutoSize = True
        Me.chkShowPointLables.Location = New System.Drawing.Point(890, 572)
        Me.chkShowPointLables.Text = "Show Point Labels"
        '
        'lnkSaveLayering
        '
        Me.lnkSaveLayering.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkSaveLayering.AutoSize = True
        Me.lnkSaveLayering.Location = New System.Drawing.Point(890, 596)
        Me.lnkSaveLayering.Text = "Save Layering"
        '
        'grpSPT
        '
        Me.grpSPT.Controls.Add(Me.chkCorrections)
        Me.grpSPT.Controls.Add(Me.Label16)
        Me.grpSPT.Controls.Add(Me.txtER)
        Me.grpSPT.Controls.Add(Me.Label13)
        Me.grpSPT.Controls.Add(Me.cmbCB)
        Me.grpSPT.Controls.Add(Me.Label14)
        Me.grpSPT.Controls.Add(Me.cmbCS)
        Me.grpSPT.Controls.Add(Me.Label1)
        Me.grpSPT.Controls.Add(Me.cmbCn)
        Me.grpSPT.Controls.Add(Me.Label5)
        Me.grpSPT.Controls.Add(Me.cmbCr)
        Me.grpSPT.Location = New System.Drawing.Point(500, 437)
        Me.grpSPT.Size = New System.Drawing.Size(340, 190)
        Me.grpSPT.Text = "SPT"
        Me.grpSPT.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 46)
        Me.Label16.Text = "ER"
        '
        'txtER
        '
        Me.txtER.Location = New System.Drawing.Point(120, 43)
        Me.txtER.Size = New System.Drawing.Size(60, 20)
        Me.txtER.Text = "60"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 72)
        Me.Label13.Text = "CB"
        '
        'cmbCB
        '
        Me.cmbCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCB.Items.AddRange(New Object() {"65 - 115 mm (1.00)", "150 mm (1.05)", "200 mm (1.15)"})
        Me.cmbCB.Location = New System.Drawing.Point(120, 69)
        Me.cmbCB.Size = New System.Drawing.Size(210, 21)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 99)
        Me.Label14.Text = "CS"
        '
        'cmbCS
        '
        Me.cmbCS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCS.Items.AddRange(New Object() {"Standard sampler (1.00)", "Sampler without liners (1.20)"})
        Me.cmbCS.Location = New System.Drawing.Point(120, 96)
        Me.cmbCS.Size = New System.Drawing.Size(210, 21)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 126)
        Me.Label1.Text = "Cn"
        '
        'cmbCn
        '
        Me.cmbCn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCn.Items.AddRange(New Object() {"Liao & Whitman (1986)", "Kayen et al. (1992)", "Idriss & Boulanger (2008)", "No correction"})
        Me.cmbCn.Location = New System.Drawing.Point(120, 123)
        Me.cmbCn.Size = New System.Drawing.Size(210, 21)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 153)
        Me.Label5.Text = "Cr"
        '
        'cmbCr
        '
        Me.cmbCr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCr.Items.AddRange(New Object() {"< 3 m (0.75)", "3 - 4 m (0.80)", "4 - 6 m (0.85)", "6 - 10 m (0.95)", "10 - 30 m (1.00)"})
        Me.cmbCr.Location = New System.Drawing.Point(120, 150)
        Me.cmbCr.Size = New System.Drawing.Size(210, 21)
        '
        'chkCorrections
        '
        Me.chkCorrections.AutoSize = True
        Me.chkCorrections.Location = New System.Drawing.Point(10, 18)
        Me.chkCorrections.Text = "Corrections"
        Me.chkCorrections.Checked = True
        '
        'grpBDT
        '
        Me.grpBDT.Controls.Add(Me.rbBDT_Sy)
        Me.grpBDT.Controls.Add(Me.rbBDT_HarderSeed)
        Me.grpBDT.Controls.Add(Me.Label25)
        Me.grpBDT.Controls.Add(Me.cmbBDT_Method)
        Me.grpBDT.Controls.Add(Me.lblRsNote)
        Me.grpBDT.Controls.Add(Me.chkBDT_ApplyDepthCorrection)
        Me.grpBDT.Controls.Add(Me.Label26)
        Me.grpBDT.Controls.Add(Me.cmbBDT_DepthCorrectionMethod)
        Me.grpBDT.Controls.Add(Me.Label6)
        Me.grpBDT.Location = New System.Drawing.Point(500, 437)
        Me.grpBDT.Size = New System.Drawing.Size(340, 190)
        Me.grpBDT.Text = "BDT"
        Me.grpBDT.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 46)
        Me.Label25.Text = "BDT Method"
        '
        'cmbBDT_Method
        '
        Me.cmbBDT_Method.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBDT_Method.Items.AddRange(New Object() {"Sy & Campanella (1994)", "Sy, Campanella & Stewart (1995)", "Harder & Seed (1986)"})
        Me.cmbBDT_Method.Location = New System.Drawing.Point(120, 43)
        Me.cmbBDT_Method.Size = New System.Drawing.Size(210, 21)
        Me.cmbBDT_Method.Enabled = False
        '
        'lblRsNote
        '
        Me.lblRsNote.AutoSize = True
        Me.lblRsNote.Location = New System.Drawing.Point(120, 68)
        Me.lblRsNote.Text = "Rs Note"
        '
        'chkBDT_ApplyDepthCorrection
        '
        Me.chkBDT_ApplyDepthCorrection.AutoSize = True
        Me.chkBDT_ApplyDepthCorrection.Location = New System.Drawing.Point(10, 90)
        Me.chkBDT_ApplyDepthCorrection.Text = "Apply Depth Correction"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 118)
        Me.Label26.Text = "Depth Correction"
        '
        'cmbBDT_DepthCorrectionMethod
        '
        Me.cmbBDT_DepthCorrectionMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBDT_DepthCorrectionMethod.Items.AddRange(New Object() {"Harder (1997)", "Sy & Campanella (1994)", "Liao & Whitman (1986)", "None"})
        Me.cmbBDT_DepthCorrectionMethod.Location = New System.Drawing.Point(120, 115)
        Me.cmbBDT_DepthCorrectionMethod.Size = New System.Drawing.Size(210, 21)
        Me.cmbBDT_DepthCorrectionMethod.Enabled = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 146)
        Me.Label6.Text = "Label6"
        '
        'rbBDT_Sy
        '
        Me.rbBDT_Sy.Location = New System.Drawing.Point(10, 18)
        Me.rbBDT_Sy.Size = New System.Drawing.Size(100, 20)
        Me.rbBDT_Sy.Text = "Sy"
        '
        'rbBDT_HarderSeed
        '
        Me.rbBDT_HarderSeed.Location = New System.Drawing.Point(120, 18)
        Me.rbBDT_HarderSeed.Size = New System.Drawing.Size(120, 20)
        Me.rbBDT_HarderSeed.Text = "Harder Seed"
        Me.rbBDT_HarderSeed.Checked = True
        '
        'grpVs
        '
        Me.grpVs.Controls.Add(Me.Label29)
        Me.grpVs.Controls.Add(Me.Label11)
        Me.grpVs.Controls.Add(Me.Label22)
        Me.grpVs.Location = New System.Drawing.Point(500, 437)
        Me.grpVs.Size = New System.Drawing.Size(340, 190)
        Me.grpVs.Text = "Vs"
        Me.grpVs.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 22)
        Me.Label29.Text = "Label29"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 46)
        Me.Label11.Text = "Label11"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 70)
        Me.Label22.Text = "Label22"
        '
        'grpGroundImprovement
        '
        Me.grpGroundImprovement.Controls.Add(Me.chkGI)
        Me.grpGroundImprovement.Controls.Add(Me.lblGIfrom)
        Me.grpGroundImprovement.Controls.Add(Me.txtGIfrom)
        Me.grpGroundImprovement.Controls.Add(Me.lblGIto)
        Me.grpGroundImprovement.Controls.Add(Me.txtGIto)
        Me.grpGroundImprovement.Location = New System.Drawing.Point(500, 437)
        Me.grpGroundImprovement.Size = New System.Drawing.Size(355, 170)
        Me.grpGroundImprovement.Text = "Ground Improvement"
        Me.grpGroundImprovement.Visible = False
        '
        'chkGI
        '
        Me.chkGI.AutoSize = True
        Me.chkGI.Location = New System.Drawing.Point(10, 20)
        Me.chkGI.Text = "Ground Improvement"
        '
        'lblGIfrom
        '
        Me.lblGIfrom.AutoSize = True
        Me.lblGIfrom.Location = New System.Drawing.Point(10, 50)
        Me.lblGIfrom.Text = "Start (m)"
        '
        'txtGIfrom
        '
        Me.txtGIfrom.Location = New System.Drawing.Point(90, 47)
        Me.txtGIfrom.Size = New System.Drawing.Size(80, 20)
        Me.txtGIfrom.Enabled = False
        '
        'lblGIto
        '
        Me.lblGIto.AutoSize = True
        Me.lblGIto.Location = New System.Drawing.Point(10, 78)
        Me.lblGIto.Text = "End (m)"
        '
        'txtGIto
        '
        Me.txtGIto.Location = New System.Drawing.Point(90, 75)
        Me.txtGIto.Size = New System.Drawing.Size(80, 20)
        Me.txtGIto.Enabled = False
        '
        'chSPT
        '
        Me.chSPT.Location = New System.Drawing.Point(500, 437)
        Me.chSPT.Size = New System.Drawing.Size(300, 150)
        Me.chSPT.Visible = False
        '
        'Label31
        '
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label31.Size = New System.Drawing.Size(1184, 22)
        Me.Label31.Text = "Label31"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabOutputs
        '
        Me.tabOutputs.Controls.Add(Me.tabPlot)
        Me.tabOutputs.Controls.Add(Me.TabPage1)
        Me.tabOutputs.Controls.Add(Me.TabPage2)
        Me.tabOutputs.Controls.Add(Me.TabPage3)
        Me.tabOutputs.Controls.Add(Me.TabPage8)
        Me.tabOutputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOutputs.Location = New System.Drawing.Point(0, 22)
        Me.tabOutputs.Size = New System.Drawing.Size(1192, 641)
        '
        'tabPlot
        '
        Me.tabPlot.Location = New System.Drawing.Point(4, 22)
        Me.tabPlot.Size = New System.Drawing.Size(1184, 615)
        Me.tabPlot.Text = "Soil Index Plots"
        Me.tabPlot.Controls.Add(Me.lnkGraphSetting3)
        Me.tabPlot.Controls.Add(Me.chFieldTests)
        Me.tabPlot.Controls.Add(Me.chRd)
        Me.tabPlot.Controls.Add(Me.chSigmaV)
        Me.tabPlot.Controls.Add(Me.chDr)
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(1184, 615)
        Me.TabPage1.Text = "Safety Factor Plots"
        Me.TabPage1.Controls.Add(Me.chCRR)
        Me.TabPage1.Controls.Add(Me.chKsigma)
        Me.TabPage1.Controls.Add(Me.chSafetyFactor)
        Me.TabPage1.Controls.Add(Me.chPL)
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(1184, 615)
        Me.TabPage2.Text = "Post-Liquefaction Plots"
        Me.TabPage2.Controls.Add(Me.chGammaMax)
        Me.TabPage2.Controls.Add(Me.chVerticalStrain)
        Me.TabPage2.Controls.Add(Me.chVD)
        Me.TabPage2.Controls.Add(Me.chLDI)
        Me.TabPage2.Controls.Add(Me.chSr)
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Size = New System.Drawing.Size(1184, 615)
        Me.TabPage3.Text = "Tabular Data"
        Me.TabPage3.Controls.Add(Me.tabTabular)
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Size = New System.Drawing.Size(1184, 615)
        Me.TabPage8.Text = "Dry Sand Settlement"
        Me.TabPage8.Controls.Add(Me.dgDrySand)
        Me.TabPage8.Controls.Add(Me.chDrySand)
        '
        'chFieldTests
        '
        Me.chFieldTests.Location = New System.Drawing.Point(0, 0)
        Me.chFieldTests.Size = New System.Drawing.Size(295, 585)
        '
        'chRd
        '
        Me.chRd.Location = New System.Drawing.Point(295, 0)
        Me.chRd.Size = New System.Drawing.Size(295, 585)
        '
        'chSigmaV
        '
        Me.chSigmaV.Location = New System.Drawing.Point(590, 0)
        Me.chSigmaV.Size = New System.Drawing.Size(295, 585)
        '
        'chDr
        '
        Me.chDr.Location = New System.Drawing.Point(885, 0)
        Me.chDr.Size = New System.Drawing.Size(295, 585)
        '
        'lnkGraphSetting3
        '
        Me.lnkGraphSetting3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkGraphSetting3.AutoSize = True
        Me.lnkGraphSetting3.Location = New System.Drawing.Point(6, 592)
        Me.lnkGraphSetting3.Text = "Graph Settings"
        '
        'chCRR
        '
        Me.chCRR.Location = New System.Drawing.Point(0, 0)
        Me.chCRR.Size = New System.Drawing.Size(295, 605)
        '
        'chKsigma
        '
        Me.chKsigma.Location = New System.Drawing.Point(295, 0)
        Me.chKsigma.Size = New System.Drawing.Size(295, 605)
        '
        'chSafetyFactor
        '
        Me.chSafetyFactor.Location = New System.Drawing.Point(590, 0)
        Me.chSafetyFactor.Size = New System.Drawing.Size(295, 605)
        '
        'chPL
        '
        Me.chPL.Location = New System.Drawing.Point(885, 0)
        Me.chPL.Size = New System.Drawing.Size(295, 605)
        '
        'chGammaMax
        '
        Me.chGammaMax.Location = New System.Drawing.Point(0, 0)
        Me.chGammaMax.Size = New System.Drawing.Size(236, 605)
        '
        'chVerticalStrain
        '
        Me.chVerticalStrain.Location = New System.Drawing.Point(236, 0)
        Me.chVerticalStrain.Size = New System.Drawing.Size(236, 605)
        '
        'chVD
        '
        Me.chVD.Location = New System.Drawing.Point(472, 0)
        Me.chVD.Size = New System.Drawing.Size(236, 605)
        '
        'chLDI
        '
        Me.chLDI.Location = New System.Drawing.Point(708, 0)
        Me.chLDI.Size = New System.Drawing.Size(236, 605)
        '
        'chSr
        '
        Me.chSr.Location = New System.Drawing.Point(944, 0)
        Me.chSr.Size = New System.Drawing.Size(236, 605)
        '
        'tabTabular
        '
        Me.tabTabular.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTabular.Location = New System.Drawing.Point(0, 0)
        Me.tabTabular.Size = New System.Drawing.Size(1184, 615)
        Me.tabTabular.Controls.Add(Me.tabOutputTabular1)
        Me.tabTabular.Controls.Add(Me.tabOutputTabular2)
        '
        'tabOutputTabular1
        '
        Me.tabOutputTabular1.Location = New System.Drawing.Point(4, 22)
        Me.tabOutputTabular1.Size = New System.Drawing.Size(1176, 589)
        Me.tabOutputTabular1.Text = "Liquefaction Triggering"
        Me.tabOutputTabular1.Controls.Add(Me.lnkCorrectionDetails)
        Me.tabOutputTabular1.Controls.Add(Me.lblUserCSR)
        Me.tabOutputTabular1.Controls.Add(Me.lblUserCSR2)
        Me.tabOutputTabular1.Controls.Add(Me.Label36)
        Me.tabOutputTabular1.Controls.Add(Me.dgCRR)
        Me.tabOutputTabular1.Controls.Add(Me.dgKsigma)
        Me.tabOutputTabular1.Controls.Add(Me.grCorrectionDetails)
        '
        'tabOutputTabular2
        '
        Me.tabOutputTabular2.Location = New System.Drawing.Point(4, 22)
        Me.tabOutputTabular2.Size = New System.Drawing.Size(1176, 589)
        Me.tabOutputTabular2.Text = "Post-Liquefaction"
        Me.tabOutputTabular2.Controls.Add(Me.Label32)
        Me.tabOutputTabular2.Controls.Add(Me.lnkHelp5)
        Me.tabOutputTabular2.Controls.Add(Me.dgPost)
        '
        'lnkCorrectionDetails
        '
        Me.lnkCorrectionDetails.AutoSize = True
        Me.lnkCorrectionDetails.Location = New System.Drawing.Point(6, 6)
        Me.lnkCorrectionDetails.Text = "Correction Details"
        '
        'lblUserCSR
        '
        Me.lblUserCSR.AutoSize = True
        Me.lblUserCSR.Location = New System.Drawing.Point(160, 6)
        Me.lblUserCSR.Text = "User CSR"
        Me.lblUserCSR.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'lblUserCSR2
        '
        Me.lblUserCSR2.AutoSize = True
        Me.lblUserCSR2.Location = New System.Drawing.Point(300, 6)
        Me.lblUserCSR2.Text = "User CSR 2"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(440, 6)
        Me.Label36.Text = "Label36"
        '
        'dgCRR
        '
        Me.dgCRR.AllowEditing = False
        Me.dgCRR.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgCRR.Cols.Count = 37
        Me.dgCRR.Cols.Fixed = 0
        Me.dgCRR.Cols(0).Name = StringTable.GetText(13758)
        Me.dgCRR.Cols(0).Caption = StringTable.GetText(13758)
        Me.dgCRR.Cols(1).Name = StringTable.GetText(15322)
        Me.dgCRR.Cols(1).Caption = StringTable.GetText(15322)
        Me.dgCRR.Cols(2).Name = StringTable.GetText(15330)
        Me.dgCRR.Cols(2).Caption = StringTable.GetText(15330)
        Me.dgCRR.Cols(3).Name = StringTable.GetText(13788)
        Me.dgCRR.Cols(3).Caption = StringTable.GetText(13788)
        Me.dgCRR.Cols(4).Name = StringTable.GetText(13764)
        Me.dgCRR.Cols(4).Caption = StringTable.GetText(13764)
        Me.dgCRR.Cols(5).Name = StringTable.GetText(13928)
        Me.dgCRR.Cols(5).Caption = StringTable.GetText(13928)
        Me.dgCRR.Cols(6).Name = StringTable.GetText(13960)
        Me.dgCRR.Cols(6).Caption = StringTable.GetText(13960)
        Me.dgCRR.Cols(7).Name = StringTable.GetText(15228)
        Me.dgCRR.Cols(7).Caption = StringTable.GetText(15228)
        Me.dgCRR.Cols(8).Name = StringTable.GetText(14032)
        Me.dgCRR.Cols(8).Caption = StringTable.GetText(14032)
        Me.dgCRR.Cols(9).Name = StringTable.GetText(14024)
        Me.dgCRR.Cols(9).Caption = StringTable.GetText(14024)
        Me.dgCRR.Cols(10).Name = StringTable.GetText(13978)
        Me.dgCRR.Cols(10).Caption = StringTable.GetText(13978)
        Me.dgCRR.Cols(11).Name = StringTable.GetText(15358)
        Me.dgCRR.Cols(11).Caption = StringTable.GetText(15358)
        Me.dgCRR.Cols(12).Name = StringTable.GetText(15368)
        Me.dgCRR.Cols(12).Caption = StringTable.GetText(15368)
        Me.dgCRR.Cols(13).Name = StringTable.GetText(15422)
        Me.dgCRR.Cols(13).Caption = StringTable.GetText(15422)
        Me.dgCRR.Cols(14).Name = StringTable.GetText(15434)
        Me.dgCRR.Cols(14).Caption = StringTable.GetText(15434)
        Me.dgCRR.Cols(15).Name = StringTable.GetText(15446)
        Me.dgCRR.Cols(15).Caption = StringTable.GetText(15446)
        Me.dgCRR.Cols(16).Name = StringTable.GetText(15458)
        Me.dgCRR.Cols(16).Caption = StringTable.GetText(15458)
        Me.dgCRR.Cols(17).Name = StringTable.GetText(15470)
        Me.dgCRR.Cols(17).Caption = StringTable.GetText(15470)
        Me.dgCRR.Cols(18).Name = StringTable.GetText(15482)
        Me.dgCRR.Cols(18).Caption = StringTable.GetText(15482)
        Me.dgCRR.Cols(19).Name = StringTable.GetText(15494)
        Me.dgCRR.Cols(19).Caption = StringTable.GetText(15494)
        Me.dgCRR.Cols(20).Name = StringTable.GetText(15506)
        Me.dgCRR.Cols(20).Caption = StringTable.GetText(15506)
        Me.dgCRR.Cols(21).Name = StringTable.GetText(15518)
        Me.dgCRR.Cols(21).Caption = StringTable.GetText(15518)
        Me.dgCRR.Cols(22).Name = StringTable.GetText(15530)
        Me.dgCRR.Cols(22).Caption = StringTable.GetText(15530)
        Me.dgCRR.Cols(23).Name = StringTable.GetText(15544)
        Me.dgCRR.Cols(23).Caption = StringTable.GetText(15544)
        Me.dgCRR.Cols(24).Name = StringTable.GetText(15554)
        Me.dgCRR.Cols(24).Caption = StringTable.GetText(15554)
        Me.dgCRR.Cols(25).Name = StringTable.GetText(15564)
        Me.dgCRR.Cols(25).Caption = StringTable.GetText(15564)
        Me.dgCRR.Cols(26).Name = StringTable.GetText(15574)
        Me.dgCRR.Cols(26).Caption = StringTable.GetText(15574)
        Me.dgCRR.Cols(27).Name = StringTable.GetText(15584)
        Me.dgCRR.Cols(27).Caption = StringTable.GetText(15584)
        Me.dgCRR.Cols(28).Name = StringTable.GetText(15594)
        Me.dgCRR.Cols(28).Caption = StringTable.GetText(15594)
        Me.dgCRR.Cols(29).Name = StringTable.GetText(15604)
        Me.dgCRR.Cols(29).Caption = StringTable.GetText(15604)
        Me.dgCRR.Cols(30).Name = StringTable.GetText(15614)
        Me.dgCRR.Cols(30).Caption = StringTable.GetText(15614)
        Me.dgCRR.Cols(31).Name = StringTable.GetText(15624)
        Me.dgCRR.Cols(31).Caption = StringTable.GetText(15624)
        Me.dgCRR.Cols(32).Name = StringTable.GetText(15634)
        Me.dgCRR.Cols(32).Caption = StringTable.GetText(15634)
        Me.dgCRR.Cols(33).Name = StringTable.GetText(15644)
        Me.dgCRR.Cols(33).Caption = StringTable.GetText(15644)
        Me.dgCRR.Cols(34).Name = StringTable.GetText(15656)
        Me.dgCRR.Cols(34).Caption = StringTable.GetText(15656)
        Me.dgCRR.Cols(35).Name = StringTable.GetText(13826)
        Me.dgCRR.Cols(35).Caption = StringTable.GetText(13826)
        Me.dgCRR.Cols(36).Name = StringTable.GetText(13862)
        Me.dgCRR.Cols(36).Caption = StringTable.GetText(13862)
        Me.dgCRR.Rows.Count = 2
        Me.dgCRR.Rows.Fixed = 2
        Me.dgCRR(1, 0) = StringTable.GetText(13758)
        Me.dgCRR(1, 1) = StringTable.GetText(15322)
        Me.dgCRR(1, 2) = StringTable.GetText(15330)
        Me.dgCRR(1, 3) = StringTable.GetText(13788)
        Me.dgCRR(1, 4) = StringTable.GetText(13764)
        Me.dgCRR(1, 5) = StringTable.GetText(13928)
        Me.dgCRR(1, 6) = StringTable.GetText(13960)
        Me.dgCRR(1, 7) = StringTable.GetText(15228)
        Me.dgCRR(1, 8) = StringTable.GetText(14032)
        Me.dgCRR(1, 9) = StringTable.GetText(14024)
        Me.dgCRR(1, 10) = StringTable.GetText(13978)
        Me.dgCRR(1, 11) = StringTable.GetText(15358)
        Me.dgCRR(1, 12) = StringTable.GetText(15368)
        Me.dgCRR(1, 13) = StringTable.GetText(15422)
        Me.dgCRR(1, 14) = StringTable.GetText(15434)
        Me.dgCRR(1, 15) = StringTable.GetText(15446)
        Me.dgCRR(1, 16) = StringTable.GetText(15458)
        Me.dgCRR(1, 17) = StringTable.GetText(15470)
        Me.dgCRR(1, 18) = StringTable.GetText(15482)
        Me.dgCRR(1, 19) = StringTable.GetText(15494)
        Me.dgCRR(1, 20) = StringTable.GetText(15506)
        Me.dgCRR(1, 21) = StringTable.GetText(15518)
        Me.dgCRR(1, 22) = StringTable.GetText(15530)
        Me.dgCRR(1, 23) = StringTable.GetText(15544)
        Me.dgCRR(1, 24) = StringTable.GetText(15554)
        Me.dgCRR(1, 25) = StringTable.GetText(15564)
        Me.dgCRR(1, 26) = StringTable.GetText(15574)
        Me.dgCRR(1, 27) = StringTable.GetText(15584)
        Me.dgCRR(1, 28) = StringTable.GetText(15594)
        Me.dgCRR(1, 29) = StringTable.GetText(15604)
        Me.dgCRR(1, 30) = StringTable.GetText(15614)
        Me.dgCRR(1, 31) = StringTable.GetText(15624)
        Me.dgCRR(1, 32) = StringTable.GetText(15634)
        Me.dgCRR(1, 33) = StringTable.GetText(15644)
        Me.dgCRR(1, 34) = StringTable.GetText(15656)
        Me.dgCRR(1, 35) = StringTable.GetText(13826)
        Me.dgCRR(1, 36) = StringTable.GetText(13862)
        Me.dgCRR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCRR.Location = New System.Drawing.Point(3, 26)
        Me.dgCRR.Size = New System.Drawing.Size(1170, 420)
        '
        'dgKsigma
        '
        Me.dgKsigma.AllowEditing = False
        Me.dgKsigma.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgKsigma.Cols.Count = 5
        Me.dgKsigma.Cols.Fixed = 0
        Me.dgKsigma.Cols(0).Name = StringTable.GetText(13758)
        Me.dgKsigma.Cols(0).Caption = StringTable.GetText(13758)
        Me.dgKsigma.Cols(1).Name = StringTable.GetText(14778)
        Me.dgKsigma.Cols(1).Caption = StringTable.GetText(14778)
        Me.dgKsigma.Cols(2).Name = StringTable.GetText(14840)
        Me.dgKsigma.Cols(2).Caption = StringTable.GetText(14840)
        Me.dgKsigma.Cols(3).Name = StringTable.GetText(14826)
        Me.dgKsigma.Cols(3).Caption = StringTable.GetText(14826)
        Me.dgKsigma.Cols(4).Name = StringTable.GetText(14792)
        Me.dgKsigma.Cols(4).Caption = StringTable.GetText(14792)
        Me.dgKsigma.Rows.Count = 2
        Me.dgKsigma.Rows.Fixed = 2
        Me.dgKsigma(1, 0) = StringTable.GetText(13758)
        Me.dgKsigma(1, 1) = StringTable.GetText(14778)
        Me.dgKsigma(1, 2) = StringTable.GetText(14840)
        Me.dgKsigma(1, 3) = StringTable.GetText(14826)
        Me.dgKsigma(1, 4) = StringTable.GetText(14792)
        Me.dgKsigma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgKsigma.Location = New System.Drawing.Point(3, 452)
        Me.dgKsigma.Size = New System.Drawing.Size(560, 134)
        '
        'grCorrectionDetails
        '
        Me.grCorrectionDetails.AllowAddNew = True
        Me.grCorrectionDetails.AllowEditing = False
        Me.grCorrectionDetails.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grCorrectionDetails.Cols.Count = 6
        Me.grCorrectionDetails.Cols.Fixed = 0
        Me.grCorrectionDetails.Cols(0).Name = StringTable.GetText(13758)
        Me.grCorrectionDetails.Cols(0).Caption = StringTable.GetText(13758)
        Me.grCorrectionDetails.Cols(1).Name = StringTable.GetText(15384)
        Me.grCorrectionDetails.Cols(1).Caption = StringTable.GetText(15384)
        Me.grCorrectionDetails.Cols(2).Name = StringTable.GetText(15392)
        Me.grCorrectionDetails.Cols(2).Caption = StringTable.GetText(15392)
        Me.grCorrectionDetails.Cols(3).Name = StringTable.GetText(15400)
        Me.grCorrectionDetails.Cols(3).Caption = StringTable.GetText(15400)
        Me.grCorrectionDetails.Cols(4).Name = StringTable.GetText(15408)
        Me.grCorrectionDetails.Cols(4).Caption = StringTable.GetText(15408)
        Me.grCorrectionDetails.Cols(5).Name = StringTable.GetText(14024)
        Me.grCorrectionDetails.Cols(5).Caption = StringTable.GetText(14024)
        Me.grCorrectionDetails.Rows.Count = 1
        Me.grCorrectionDetails.Rows.Fixed = 1
        Me.grCorrectionDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grCorrectionDetails.Location = New System.Drawing.Point(570, 452)
        Me.grCorrectionDetails.Size = New System.Drawing.Size(420, 134)
        Me.grCorrectionDetails.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 6)
        Me.Label32.Text = "Label32"
        '
        'lnkHelp5
        '
        Me.lnkHelp5.AutoSize = True
        Me.lnkHelp5.Location = New System.Drawing.Point(200, 6)
        Me.lnkHelp5.Text = "Help"
        Me.lnkHelp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelp5.ForeColor = System.Drawing.Color.Blue
        '
        'dgPost
        '
        Me.dgPost.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgPost.Cols.Count = 13
        Me.dgPost.Cols.Fixed = 0
        Me.dgPost.Cols(0).Name = StringTable.GetText(13758)
        Me.dgPost.Cols(0).Caption = StringTable.GetText(13758)
        Me.dgPost.Cols(0).AllowEditing = False
        Me.dgPost.Cols(1).Name = StringTable.GetText(14262)
        Me.dgPost.Cols(1).Caption = StringTable.GetText(14262)
        Me.dgPost.Cols(1).AllowEditing = False
        Me.dgPost.Cols(2).Name = StringTable.GetText(14284)
        Me.dgPost.Cols(2).Caption = StringTable.GetText(14284)
        Me.dgPost.Cols(2).AllowEditing = False
        Me.dgPost.Cols(3).Name = StringTable.GetText(14220)
        Me.dgPost.Cols(3).Caption = StringTable.GetText(14220)
        Me.dgPost.Cols(3).AllowEditing = False
        Me.dgPost.Cols(4).Name = StringTable.GetText(14306)
        Me.dgPost.Cols(4).Caption = StringTable.GetText(14306)
        Me.dgPost.Cols(4).DataType = GetType(Boolean)
        Me.dgPost.Cols(4).AllowEditing = False
        Me.dgPost.Cols(5).Name = StringTable.GetText(14388)
        Me.dgPost.Cols(5).Caption = StringTable.GetText(14388)
        Me.dgPost.Cols(5).AllowEditing = False
        Me.dgPost.Cols(6).Name = StringTable.GetText(14664)
        Me.dgPost.Cols(6).Caption = StringTable.GetText(14664)
        Me.dgPost.Cols(6).AllowEditing = False
        Me.dgPost.Cols(7).Name = StringTable.GetText(14558)
        Me.dgPost.Cols(7).Caption = StringTable.GetText(14558)
        Me.dgPost.Cols(7).AllowEditing = False
        Me.dgPost.Cols(8).Name = StringTable.GetText(14656)
        Me.dgPost.Cols(8).Caption = StringTable.GetText(14656)
        Me.dgPost.Cols(8).AllowEditing = False
        Me.dgPost.Cols(9).Name = StringTable.GetText(14546)
        Me.dgPost.Cols(9).Caption = StringTable.GetText(14546)
        Me.dgPost.Cols(9).AllowEditing = False
        Me.dgPost.Cols(10).Name = StringTable.GetText(14536)
        Me.dgPost.Cols(10).Caption = StringTable.GetText(14536)
        Me.dgPost.Cols(10).AllowEditing = False
        Me.dgPost.Cols(11).Name = StringTable.GetText(14316)
        Me.dgPost.Cols(11).Caption = StringTable.GetText(14316)
        Me.dgPost.Cols(11).AllowEditing = False
        Me.dgPost.Cols(12).Name = StringTable.GetText(14352)
        Me.dgPost.Cols(12).Caption = StringTable.GetText(14352)
        Me.dgPost.Cols(12).AllowEditing = False
        Me.dgPost.Rows.Count = 2
        Me.dgPost.Rows.Fixed = 2
        Me.dgPost(1, 0) = StringTable.GetText(13758)
        Me.dgPost(1, 1) = StringTable.GetText(14262)
        Me.dgPost(1, 2) = StringTable.GetText(14284)
        Me.dgPost(1, 3) = StringTable.GetText(14220)
        Me.dgPost(1, 4) = StringTable.GetText(14306)
        Me.dgPost(1, 5) = StringTable.GetText(14388)
        Me.dgPost(1, 6) = StringTable.GetText(14664)
        Me.dgPost(1, 7) = StringTable.GetText(14558)
        Me.dgPost(1, 8) = StringTable.GetText(14656)
        Me.dgPost(1, 9) = StringTable.GetText(14546)
        Me.dgPost(1, 10) = StringTable.GetText(14536)
        Me.dgPost(1, 11) = StringTable.GetText(14316)
        Me.dgPost(1, 12) = StringTable.GetText(14352)
        Me.dgPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPost.Location = New System.Drawing.Point(3, 26)
        Me.dgPost.Size = New System.Drawing.Size(1170, 560)
        '
        'dgDrySand
        '
        Me.dgDrySand.AllowAddNew = True
        Me.dgDrySand.AllowEditing = False
        Me.dgDrySand.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgDrySand.Cols.Count = 15
        Me.dgDrySand.Cols.Fixed = 0
        Me.dgDrySand.Cols(0).Name = StringTable.GetText(13758)
        Me.dgDrySand.Cols(0).Caption = StringTable.GetText(13758)
        Me.dgDrySand.Cols(1).Name = StringTable.GetText(14262)
        Me.dgDrySand.Cols(1).Caption = StringTable.GetText(14262)
        Me.dgDrySand.Cols(2).Name = StringTable.GetText(14284)
        Me.dgDrySand.Cols(2).Caption = StringTable.GetText(14284)
        Me.dgDrySand.Cols(3).Name = StringTable.GetText(14220)
        Me.dgDrySand.Cols(3).Caption = StringTable.GetText(14220)
        Me.dgDrySand.Cols(4).Name = StringTable.GetText(15036)
        Me.dgDrySand.Cols(4).Caption = StringTable.GetText(15036)
        Me.dgDrySand.Cols(5).Name = StringTable.GetText(15056)
        Me.dgDrySand.Cols(5).Caption = StringTable.GetText(15056)
        Me.dgDrySand.Cols(6).Name = StringTable.GetText(15146)
        Me.dgDrySand.Cols(6).Caption = StringTable.GetText(15146)
        Me.dgDrySand.Cols(7).Name = StringTable.GetText(15664)
        Me.dgDrySand.Cols(7).Caption = StringTable.GetText(15664)
        Me.dgDrySand.Cols(8).Name = StringTable.GetText(15674)
        Me.dgDrySand.Cols(8).Caption = StringTable.GetText(15674)
        Me.dgDrySand.Cols(9).Name = StringTable.GetText(15684)
        Me.dgDrySand.Cols(9).Caption = StringTable.GetText(15684)
        Me.dgDrySand.Cols(10).Name = StringTable.GetText(15698)
        Me.dgDrySand.Cols(10).Caption = StringTable.GetText(15698)
        Me.dgDrySand.Cols(11).Name = StringTable.GetText(15712)
        Me.dgDrySand.Cols(11).Caption = StringTable.GetText(15712)
        Me.dgDrySand.Cols(12).Name = StringTable.GetText(15106)
        Me.dgDrySand.Cols(12).Caption = StringTable.GetText(15106)
        Me.dgDrySand.Cols(13).Name = StringTable.GetText(15720)
        Me.dgDrySand.Cols(13).Caption = StringTable.GetText(15720)
        Me.dgDrySand.Cols(14).Name = StringTable.GetText(15726)
        Me.dgDrySand.Cols(14).Caption = StringTable.GetText(15726)
        Me.dgDrySand.Rows.Count = 2
        Me.dgDrySand.Rows.Fixed = 2
        Me.dgDrySand(1, 0) = StringTable.GetText(13758)
        Me.dgDrySand(1, 1) = StringTable.GetText(14262)
        Me.dgDrySand(1, 2) = StringTable.GetText(14284)
        Me.dgDrySand(1, 3) = StringTable.GetText(14220)
        Me.dgDrySand(1, 4) = StringTable.GetText(15036)
        Me.dgDrySand(1, 5) = StringTable.GetText(15056)
        Me.dgDrySand(1, 6) = StringTable.GetText(15146)
        Me.dgDrySand(1, 7) = StringTable.GetText(15664)
        Me.dgDrySand(1, 8) = StringTable.GetText(15674)
        Me.dgDrySand(1, 9) = StringTable.GetText(15684)
        Me.dgDrySand(1, 10) = StringTable.GetText(15698)
        Me.dgDrySand(1, 11) = StringTable.GetText(15712)
        Me.dgDrySand(1, 12) = StringTable.GetText(15106)
        Me.dgDrySand(1, 13) = StringTable.GetText(15720)
        Me.dgDrySand(1, 14) = StringTable.GetText(15726)
        Me.dgDrySand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDrySand.Location = New System.Drawing.Point(3, 3)
        Me.dgDrySand.Size = New System.Drawing.Size(760, 602)
        '
        'chDrySand
        '
        Me.chDrySand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chDrySand.Location = New System.Drawing.Point(769, 3)
        Me.chDrySand.Size = New System.Drawing.Size(412, 602)
        '
        'tabCompare
        '
        Me.tabCompare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabCompare.Location = New System.Drawing.Point(6, 6)
        Me.tabCompare.Size = New System.Drawing.Size(700, 650)
        Me.tabCompare.Controls.Add(Me.TabPage6)
        Me.tabCompare.Controls.Add(Me.TabPage7)
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Size = New System.Drawing.Size(692, 624)
        Me.TabPage6.Text = "Table"
        Me.TabPage6.Controls.Add(Me.dgMovements)
        Me.TabPage6.Controls.Add(Me.Label12)
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Size = New System.Drawing.Size(692, 624)
        Me.TabPage7.Text = "Chart"
        Me.TabPage7.Controls.Add(Me.chCompare)
        Me.TabPage7.Controls.Add(Me.Label35)
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Size = New System.Drawing.Size(692, 20)
        Me.Label12.Text = "Label12"
        '
        'dgMovements
        '
        Me.dgMovements.AllowEditing = False
        Me.dgMovements.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgMovements.Cols.Count = 4
        Me.dgMovements.Cols.Fixed = 0
        Me.dgMovements.Cols(0).Width = 150
        Me.dgMovements.Cols(1).Width = 280
        Me.dgMovements.Cols(2).Name = StringTable.GetText(14862)
        Me.dgMovements.Cols(2).Caption = StringTable.GetText(14862)
        Me.dgMovements.Cols(2).Width = 90
        Me.dgMovements.Cols(3).Name = "Mgw"
        Me.dgMovements.Cols(3).Caption = "Mgw"
        Me.dgMovements.Cols(3).Width = 90
        Me.dgMovements.Rows.Count = 1
        Me.dgMovements.Rows.Fixed = 1
        Me.dgMovements.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Label35
        '
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label35.Size = New System.Drawing.Size(692, 20)
        Me.Label35.Text = "Label35"
        '
        'chCompare
        '
        Me.chCompare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chCompare.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        Me.chCompare.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        Me.chCompare.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        Me.chCompare.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        Me.chCompare.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        Me.chCompare.ChartGroups(0).ChartData(0).X(0) = 0
        Me.chCompare.ChartGroups(0).ChartData(0).Y(0) = 1
        Me.chCompare.ChartGroups(0).ChartData(1).X(0) = 0
        Me.chCompare.ChartGroups(0).ChartData(1).Y(0) = 2
        Me.chCompare.ChartGroups(0).ChartData(2).X(0) = 0
        Me.chCompare.ChartGroups(0).ChartData(2).Y(0) = 3
        Me.chCompare.ChartGroups(0).ChartData(3).X(0) = 0
        Me.chCompare.ChartGroups(0).ChartData(3).Y(0) = 4
        Me.chCompare.ChartGroups(0).ChartData(4).X(0) = 0
        Me.chCompare.ChartGroups(0).ChartData(4).Y(0) = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(712, 6)
        Me.Label17.Text = "Label17"
        '
        'txtLSI
        '
        Me.txtLSI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLSI.Location = New System.Drawing.Point(712, 26)
        Me.txtLSI.Size = New System.Drawing.Size(474, 400)
        Me.txtLSI.Multiline = True
        Me.txtLSI.ReadOnly = True
        Me.txtLSI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(712, 432)
        Me.Label24.Text = "Label24"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnProjectInfo)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Size = New System.Drawing.Size(360, 110)
        Me.GroupBox6.Text = "Project"
        '
        'btnProjectInfo
        '
        Me.btnProjectInfo.Location = New System.Drawing.Point(10, 22)
        Me.btnProjectInfo.Size = New System.Drawing.Size(150, 25)
        Me.btnProjectInfo.Text = "Project Info..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 60)
        Me.Label2.Text = "Label2"
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSiteSpecificData)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox2.Size = New System.Drawing.Size(360, 150)
        Me.GroupBox2.Text = "Site"
        '
        'btnSiteSpecificData
        '
        Me.btnSiteSpecificData.Location = New System.Drawing.Point(10, 22)
        Me.btnSiteSpecificData.Size = New System.Drawing.Size(150, 25)
        Me.btnSiteSpecificData.Text = "Site Specific Data..."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 58)
        Me.Label19.Text = "Label19"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 80)
        Me.Label9.Text = "Label9"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 102)
        Me.Label10.Text = "Label10"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 124)
        Me.Label15.Text = "Label15"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnStart)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.btnStep1)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.btnStep2)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.lblResultsReady)
        Me.GroupBox5.Controls.Add(Me.lnkResults1)
        Me.GroupBox5.Controls.Add(Me.lnkTabular)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Location = New System.Drawing.Point(372, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(400, 266)
        Me.GroupBox5.Text = "Analysis Steps"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(10, 22)
        Me.btnStart.Size = New System.Drawing.Size(110, 25)
        Me.btnStart.Text = "Start"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(130, 27)
        Me.Label20.Text = "Label20"
        '
        'btnStep1
        '
        Me.btnStep1.Location = New System.Drawing.Point(10, 56)
        Me.btnStep1.Size = New System.Drawing.Size(110, 25)
        Me.btnStep1.Text = "Step 1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(130, 61)
        Me.Label7.Text = "Label7"
        '
        'btnStep2
        '
        Me.btnStep2.Location = New System.Drawing.Point(10, 90)
        Me.btnStep2.Size = New System.Drawing.Size(110, 25)
        Me.btnStep2.Text = "Step 2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(130, 95)
        Me.Label21.Text = "Label21"
        '
        'lblResultsReady
        '
        Me.lblResultsReady.AutoSize = True
        Me.lblResultsReady.Location = New System.Drawing.Point(10, 130)
        Me.lblResultsReady.Text = "Results Ready"
        '
        'lnkResults1
        '
        Me.lnkResults1.AutoSize = True
        Me.lnkResults1.Location = New System.Drawing.Point(10, 156)
        Me.lnkResults1.Text = "Results"
        '
        'lnkTabular
        '
        Me.lnkTabular.AutoSize = True
        Me.lnkTabular.Location = New System.Drawing.Point(110, 156)
        Me.lnkTabular.Text = "Tabular"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 190)
        Me.Label23.Text = "Label23"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lnkGroundImprovement)
        Me.GroupBox7.Controls.Add(Me.lnkCPTuData)
        Me.GroupBox7.Controls.Add(Me.lnkJaldetiaSPT)
        Me.GroupBox7.Controls.Add(Me.lnkLSI)
        Me.GroupBox7.Controls.Add(Me.lnk_dz2)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Location = New System.Drawing.Point(778, 6)
        Me.GroupBox7.Size = New System.Drawing.Size(400, 266)
        Me.GroupBox7.Text = "Links"
        '
        'lnkGroundImprovement
        '
        Me.lnkGroundImprovement.AutoSize = True
        Me.lnkGroundImprovement.Location = New System.Drawing.Point(10, 24)
        Me.lnkGroundImprovement.Text = "Ground Improvement"
        '
        'lnkCPTuData
        '
        Me.lnkCPTuData.AutoSize = True
        Me.lnkCPTuData.Location = New System.Drawing.Point(10, 48)
        Me.lnkCPTuData.Text = "CPTu Data"
        '
        'lnkJaldetiaSPT
        '
        Me.lnkJaldetiaSPT.AutoSize = True
        Me.lnkJaldetiaSPT.Location = New System.Drawing.Point(10, 72)
        Me.lnkJaldetiaSPT.Text = "Jaldetia SPT"
        '
        'lnkLSI
        '
        Me.lnkLSI.AutoSize = True
        Me.lnkLSI.Location = New System.Drawing.Point(10, 96)
        Me.lnkLSI.Text = "LSI"
        '
        'lnk_dz2
        '
        Me.lnk_dz2.AutoSize = True
        Me.lnk_dz2.Location = New System.Drawing.Point(10, 120)
        Me.lnk_dz2.Text = "dz 2"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 144)
        Me.Label18.Text = "Label18"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 168)
        Me.Label4.Text = "Label4"
        '
        'frmLiquefaction
        '
        Me.ClientSize = New System.Drawing.Size(1200, 760)
        Me.MainMenuStrip = Me.mnuMain
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.tlbLIQ)
        Me.Controls.Add(Me.stLIQ)
        Me.Controls.Add(Me.mnuMain)
        CType(Me.dgFieldTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSigmaV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSafetyFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chCRR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chFieldTests, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chGammaMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chVD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMovements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chVerticalStrain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chRd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgKsigma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chKsigma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chDr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chCompare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCorrectionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCRR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDrySand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chDrySand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSoil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.tabCompare.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.grpGroundImprovement.ResumeLayout(False)
        Me.tabPlot.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabInput.ResumeLayout(False)
        Me.tlbLIQ.ResumeLayout(False)
        Me.tlbLIQ.PerformLayout()
        Me.grpSPT.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.grpBDT.ResumeLayout(False)
        Me.grpVs.ResumeLayout(False)
        Me.tabTabular.ResumeLayout(False)
        Me.tabOutputTabular1.ResumeLayout(False)
        Me.tabOutputTabular2.ResumeLayout(False)
        Me.tabOutputs.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.tlbCRR.ResumeLayout(False)
        Me.tlbCRR.PerformLayout()
        Me.stLIQ.ResumeLayout(False)
        Me.stLIQ.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
